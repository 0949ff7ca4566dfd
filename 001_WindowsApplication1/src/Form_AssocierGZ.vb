' Holds the state of a Windows Forms dialog, along with its construction and teardown. The state
' is six parallel string arrays, counters, flags and LAN communication fields, none of which are
' set here. The constructor only builds the designer controls, and Dispose frees the component
' container before the base form.
Imports System.IO.Ports


Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_AssocierGZ
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

#Region "Variable"

    ''' <summary>
    ''' An upper bound of 255 gives 256 slots, so one index from 0 to 255 addresses matching entries
    ''' across all six arrays.
    ''' </summary>
    Dim ListPortName(255) As String
    Dim ListPortDeviceMatch(255) As String
    Dim MACDeviceMatch(255) As String
    Dim FirmwareIDDeviceMatch(255) As String
    Dim FirmwareLoMatch(255) As String
    Dim FirmwareHiMatch(255) As String


    Dim Mode_Usine_Cnt As Integer
    Dim form_instancied As Boolean
    Dim AnnulerAssocier As Boolean
    Dim TimeOutSocket As Integer
    Dim Pairing_Reset As Byte

    Dim RF_str_MAC As String
    ''' <summary>
    ''' An upper bound of 101 gives 102 elements, indexed 0 to 101.
    ''' </summary>
    Dim Sel_Mod(101) As Integer
    Dim FirmwareIndix As String = ""
    Dim FirmwareLo As Byte
    Dim FirmwareHi As Byte
    Dim Accessoty_type As Integer

    Public Is_Accessory As Boolean = False


    'Variable Lan
    Dim Comm_Lan As STR_Comm
    Dim Comm_Result As Integer
    Dim Send_Pending As Boolean
    Dim IPType As Integer


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, and only if a container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally, so the base form is disposed even if freeing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
