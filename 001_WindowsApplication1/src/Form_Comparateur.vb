Imports System.Net

''' <summary>
''' Report of the consumption comparator. Form1 hands in the texts, already formatted; they fill
''' the %Name% places of the template Config\Comp\Comparateur.html (the copy in Documents, else the
''' one beside the program), and the page is shown. Up to ten windows are open at once
''' (Compare_Win_Count).
''' </summary>
Public Class Form_Comparateur
    ''' <summary>
    ''' Gives each window's page its own file name, so open comparators do not overwrite each other.
    ''' </summary>
    Public Html_index As Integer
    ''' <summary>
    ''' Str_Categories is inserted as raw HTML. The other strings are HTML-encoded when they are
    ''' placed.
    ''' </summary>
    Public Str_Logo, Str_Module, Str_Reseau, Str_Groupe, Str_Localisation, Str_Categories, Str_Monnaie As String
    Public Str_DateDu1, Str_DateAu1, Str_DateDu2, Str_DateAu2, Str_Conso1, Str_Conso2 As String
    Public Str_Evolution, Str_CO2, Couleur1, Str_ConsoElec, Str_Depense As String
    ''' <summary>
    ''' Path of the page written for this window, deleted on close. It stays empty if no page was
    ''' written.
    ''' </summary>
    Private Page As String = ""

    Private Sub Form_Comparateur_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim Html As String = ""
        Dim Dossier As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\MySelviVik\Config\Comp\"

        Me.Text = LG_Comparateur(LG_Sel)
        But_Quit.Text = LG_Cancel(LG_Sel)
        ' The copy made in Documents at start, else the one shipped beside the program.
        If Not Load_String(Dossier & "Comparateur.html", Html) Then
            ' If neither template can be read, the window stays blank and Page stays empty, so
            ' closing deletes nothing.
            If Not Load_String(My.Application.Info.DirectoryPath & "\Config\Comp\Comparateur.html", Html) Then Exit Sub
            ' With the shipped template, the filled page is written to the temporary folder
            ' instead of beside the program.
            Dossier = IO.Path.GetTempPath()
        End If
        Dim Textes As New Dictionary(Of String, String) From {
            {"LG_Comparateur", LG_Comparateur(LG_Sel)}, {"LG_Comp_Reseau", LG_Comp_Reseau(LG_Sel)}, {"LG_Comp_Groupe", LG_Comp_Groupe(LG_Sel)},
            {"LG_Comp_Localisation", LG_Comp_Localisation(LG_Sel)}, {"LG_Comp_Module", LG_Comp_Module(LG_Sel)}, {"LG_Comp_Categories", LG_Comp_Categories(LG_Sel)},
            {"LG_Comp_Periode", LG_Comp_Periode(LG_Sel)}, {"LG_Comp_du", LG_Comp_du(LG_Sel)}, {"LG_Comp_au", LG_Comp_au(LG_Sel)}, {"LG_Comp_et", LG_Comp_et(LG_Sel)},
            {"LG_Comp_Resume", LG_Comp_Resume(LG_Sel)}, {"LG_Comp_Evol", LG_Comp_Evol(LG_Sel)}, {"LG_Comp_Cons_Elec", LG_Comp_Cons_Elec(LG_Sel)},
            {"LG_Comp_Dep", LG_Comp_Dep(LG_Sel)}, {"LG_Comp_Emis_CO2", LG_Comp_Emis_CO2(LG_Sel)}, {"LG_Comp_Bottom_Text", LG_Comp_Bottom_Text(LG_Sel)},
            {"L_Title", L_Title.Text}, {"Str_Reseau", Str_Reseau}, {"Str_Groupe", Str_Groupe}, {"Str_Localisation", Str_Localisation}, {"Str_Module", Str_Module},
            {"Str_Monnaie", Str_Monnaie}, {"Str_DateDu1", Str_DateDu1}, {"Str_DateAu1", Str_DateAu1}, {"Str_DateDu2", Str_DateDu2}, {"Str_DateAu2", Str_DateAu2},
            {"Str_Conso1", Str_Conso1}, {"Str_Conso2", Str_Conso2}, {"Str_Evolution", Str_Evolution}, {"Str_CO2", Str_CO2}, {"Couleur1", Couleur1},
            {"Str_ConsoElec", Str_ConsoElec}, {"Str_Depense", Str_Depense}}
        ' Each %Key% in the template takes its encoded text. For example, a "<" in a name becomes
        ' "&lt;" and cannot break the markup.
        For Each Texte As KeyValuePair(Of String, String) In Textes
            Html = Html.Replace("%" & Texte.Key & "%", WebUtility.HtmlEncode(Texte.Value))
        Next
        ' Already HTML: the categories are joined with <br>.
        Html = Html.Replace("%Str_Categories%", Str_Categories)
        If Str_Logo <> "" Then
            ' The logo path becomes a file URL, encoded for the attribute.
            Html = Html.Replace("%Logo%", "<img src=""file:///" & WebUtility.HtmlEncode(Str_Logo) & """>")
        Else
            Html = Html.Replace("%Logo%", "")
        End If
        ' For example, an Html_index of 3 gives Comparateur_3.html.
        Page = Dossier & "Comparateur_" & Html_index.ToString & ".html"
        If Save_String(Page, Html) Then WebBrowser1.Navigate(Page)
    End Sub

    Private Sub But_Quit_Click(sender As Object, e As System.EventArgs) Handles But_Quit.Click
        Me.Close()
    End Sub

    Private Sub Form_Comparateur_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Every close releases one of the slots counted by Compare_Win_Count.
        Compare_Win_Count -= 1
        ' A page that cannot be deleted is left in place without an error.
        Try
            If Page <> "" Then IO.File.Delete(Page)
        Catch ex As Exception
        End Try
    End Sub
End Class
