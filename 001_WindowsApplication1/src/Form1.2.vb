' Holds the per-instance state of the main form: screen coordinates, three-slot bitmap arrays for
' the tab buttons, window-frame metrics, consumption-graph values and a set of mouse-down flags.
' Every field gets its start value from an initializer. Those initializers run before the
' constructor body calls InitializeComponent, so the designer code can already read them. Dispose
' releases the designer's component container and then the base form.
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.ComponentModel
Imports System.Xml.XPath
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim MGZ_Mutex As New System.Threading.Mutex(False, "MyGreenPrizMutex")

    Public Scr_X As Integer = 0
    Public Scr_Y As Integer = 0

    Dim Calendar_Dir As Integer = 0

    '*************************************** Boutons situés en bas à gauche de chaque onglet *************************************************************
    Dim PicTab1_Bitmap(2) As Bitmap
    ''' <summary>
    ''' Each array declared with upper bound 2 holds three Bitmap slots, indices 0 to 2, and each
    ''' slot stays Nothing until it is assigned.
    ''' </summary>
    Dim PicTab2_Bitmap(2) As Bitmap
    Dim PicTab3_Bitmap(2) As Bitmap
    Dim PicTab4_Bitmap(2) As Bitmap
    Dim PicTab5_Bitmap(2) As Bitmap
    Dim PicTab6_Bitmap(2) As Bitmap
    Dim PicTab7_Bitmap(2) As Bitmap
    Dim PicTab8_Bitmap(2) As Bitmap
    Dim PicTab9_Bitmap(2) As Bitmap
    Dim PicAdvancedParams_Bitmap(2) As Bitmap

    '*************************************** Constantes système pour le centrage des fenetres *************************************************************
    Dim BorderWidth As Integer = System.Windows.Forms.SystemInformation.FrameBorderSize.Width
    ''' <summary>
    ''' Depends on BorderWidth being declared above, since field initializers run in declaration
    ''' order; with a caption height of 23 and a border width of 4 this gives 27.
    ''' </summary>
    Dim TitlebarHeight As Integer = (System.Windows.Forms.SystemInformation.CaptionHeight) + Me.BorderWidth

    ''' <summary>
    ''' Both start at -1, which lies outside any real minute or day number, so any real value
    ''' compares as different from the start value.
    ''' </summary>
    Dim Minute_Hold As Integer = -1
    Dim Day_Hold As Integer = -1

    '*************************************** Offset split container affichage consommation ****************************************************************
    Dim SplitConso As Integer = 230

    '*************************************** Date time picker événement ***********************************************************************************
    Dim DTP_Conso_Day_Event As Boolean = True

    ''' <summary>
    ''' Built once when the form is constructed; for an assembly named App the path is the user's
    ''' documents folder followed by App\Themes\logo.png.
    ''' </summary>
    Dim logo_accueil As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Application.Info.AssemblyName & "\Themes\logo.png"
    Dim Conso_Fly_Moy As Double = 0
    Dim Conso_Fly_max As Double = 0
    Dim Conso_Fly_total As Double = 0

    Dim mylostFocus As Boolean = False


    Dim CalEdit_ShowHour As Boolean = False

    Dim VCoef_Graph_Conso As Double = 0.5
    Dim VCoef_Graph_Conso30J As Double = 0.5

    ''' <summary>
    ''' 21 rows of two integers, indexed (0 to 20, 0 to 1); the first column never decreases from
    ''' one row to the next.
    ''' </summary>
    Dim Echelles(,) As Integer = {{10, 10}, {25, 8}, {50, 5}, {50, 8}, {50, 10}, {100, 10}, {250, 8}, {250, 12}, {500, 8}, {500, 10}, {1000, 10}, {1500, 10}, {2000, 10}, {2500, 10}, {5000, 10}, {10000, 10}, {15000, 10}, {20000, 10}, {25000, 10}, {50000, 10}, {100000, 10}}

    Dim lineX_prec As Integer = -1
    Dim Conso_Heure_Y As Integer = -1
    Dim Conso_Heure_X As Integer = -1

    Dim Conso_Heure_NRJ1 As Double = 0
    Dim Conso_Heure_NRJ2 As Double = 0
    Dim Conso_Heure_NRJ1_MoyH As Double = 0
    Dim Conso_Heure_NRJ2_MoyH As Double = 0

    Dim Conso_Heure_P1 As Double = 0
    Dim Conso_Heure_P2 As Double = 0
    Dim Conso_Heure_P3 As Double = 0

    Dim Conso_Heure_P1_2 As Double = 0
    Dim Conso_Heure_P2_2 As Double = 0
    Dim Conso_Heure_P3_2 As Double = 0

    Dim Conso_Offset_Heure As Integer = 0
    Dim Conso_Plage_15mn As String = ""
    Dim Conso_Plage_60mn As String = ""

    Dim TV_Working As Boolean = False

    ''' <summary>
    ''' Every flag starts False.
    ''' </summary>
    Dim mouseDownBoxComparateur As Boolean = False
    Dim mouseDownBoxReleveConso As Boolean = False
    Dim mouseDownBoxDocNotice As Boolean = False
    Dim mouseDownBoxLSiteWeb As Boolean = False
    Dim mouseDownPMAJFIRM As Boolean = False
    Dim mouseDownPMAJLOG As Boolean = False
    Dim mouseDownPATNCAL As Boolean = False
    Dim mouseDownPATNSYNC As Boolean = False
    Dim mouseDownPATNCONS As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, as on the finalizer path, the managed components are left
            ' untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
