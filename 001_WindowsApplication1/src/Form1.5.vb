Imports System.IO.Ports
Imports System.Threading

Imports System.Globalization
Imports System.Math
Imports System.Environment

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "VAR DECLARATIONS"
    '***************************************************************
    '------------------ Main--------------------------
    '***************************************************************

    'CALENDAR
    '****************************************************************************
    '------------------ Calendar--------------------------
    '****************************************************************************


#End Region
End Class
