''' <summary>
''' Declares a form class that has no members of its own here.
''' </summary>
Public Class Form_MAJ_Alert
End Class
