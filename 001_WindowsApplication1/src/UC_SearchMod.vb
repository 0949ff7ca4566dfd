''' <summary>
''' One link of the relay chain shown by Form_SearchRelais: module icon and name, and the waves
''' to the previous and next hop with the link level.
''' </summary>
Public Class UC_SearchMod

End Class
