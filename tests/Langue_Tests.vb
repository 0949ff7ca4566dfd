Imports System.Reflection

''' <summary>
''' The language tables: every declared array is filled for the five languages, and the texts the
''' code formats or compares keep the shape the code needs.
''' </summary>
Public Class Langue_Tests
    <Fact>
    Public Sub Every_Declared_Array_Holds_Five_Languages()
        ' The Langue type is looked up by name in the assembly that holds Form1. GetFields with
        ' Public and Static returns its shared fields, so GetValue(Nothing) reads each field
        ' without an instance.
        Dim Module_Langue As Type = GetType(WindowsApplication1.Form1).Assembly.GetType("WindowsApplication1.Langue")
        Dim Nb As Integer = 0
        For Each Champ As FieldInfo In Module_Langue.GetFields(BindingFlags.Public Or BindingFlags.Static)
            ' Only array fields count as language tables. Scalar fields such as LG_Sel are
            ' skipped, and they are not part of the total checked at the end.
            If Not Champ.FieldType.IsArray Then Continue For
            Dim Textes As Array = CType(Champ.GetValue(Nothing), Array)
            Assert.True(Textes IsNot Nothing, Champ.Name & " is not filled")
            ' The first dimension is the language index, so it must be exactly 5. For
            ' multi-dimensional tables only this first dimension is checked.
            Assert.True(Textes.GetLength(0) = 5, Champ.Name & " does not hold 5 languages")
            ' Empty slots are looked for only in one-dimensional tables. Deeper ranks are checked
            ' for length alone.
            If Textes.Rank = 1 Then
                For i As Integer = 0 To 4
                    Assert.True(Textes.GetValue(i) IsNot Nothing, Champ.Name & "(" & i & ") is empty")
                Next
            End If
            Nb += 1
        Next
        ' This is the number of array fields seen. Adding or removing a table in Langue changes
        ' it, and this expected count must follow.
        Assert.Equal(752, Nb)
    End Sub

    <Fact>
    Public Sub Format_Strings_Format_With_The_Arguments_The_Code_Gives()
        For L As Integer = 0 To 4
            ' Replacing spaces with zeros turns width padding into zero padding. For example, a
            ' field such as {0,2} gives " 5", which becomes "05". The check on the next line makes
            ' this valid: the format string itself holds no space, so any space in the result
            ' comes from padding.
            Dim Jour As String = String.Format(WindowsApplication1.Langue.Lg_Format_Date(L), 5, 3, 2024).Replace(" ", "0")
            Assert.Contains("05", Jour)
            Assert.Contains("03", Jour)
            Assert.Contains("2024", Jour)
            Assert.DoesNotContain(" ", WindowsApplication1.Langue.Lg_Format_Date(L))
            ' The same padding rule holds for the time format. Formatting 7 and 5 must give a text
            ' that holds "07".
            Assert.Contains("07", String.Format(WindowsApplication1.Langue.Lg_Format_Time(L), 7, 5).Replace(" ", "0"))
            ' These three calls assert nothing. They only have to run without a FormatException
            ' when given as many arguments as the calling code passes.
            String.Format(WindowsApplication1.Langue.LG_MailMessage1(L), "a", "b", "c")
            String.Format(WindowsApplication1.Langue.LG_MailMessageConso(L), "a", "b")
            String.Format(WindowsApplication1.Langue.LG_LoadingNetworkCount(L), 1, 2)
            For Each Sans_Argument As String In {WindowsApplication1.Langue.LG_StatutGZPairing(L), WindowsApplication1.Langue.LG_StatutGZFirmware(L), WindowsApplication1.Langue.LG_ErreurTransfert(L), WindowsApplication1.Langue.LG_SyncNec(L), WindowsApplication1.Langue.LG_NocalGZ(L), WindowsApplication1.Langue.LG_NocalGZSync(L), WindowsApplication1.Langue.LG_StatutGZOk(L)}
                ' Formatting with no arguments gives back the same text only when the text holds
                ' no placeholder and no brace. A {0} would throw, and a "{{" would shrink to "{".
                Assert.Equal(Sans_Argument, String.Format(Sans_Argument))
            Next
            ' Splitting on ';' and subtracting one counts the separators. Seven separators means
            ' eight header columns.
            Assert.Equal(7, WindowsApplication1.Langue.LG_proprieteCSV_HeaderLine(L).Split(";"c).Length - 1)
            Assert.StartsWith(";;", WindowsApplication1.Langue.LG_ExportConso(L))
            Assert.EndsWith(";", WindowsApplication1.Langue.LG_ExportConso(L))
        Next
    End Sub

    <Fact>
    Public Sub The_Status_Texts_That_Are_Compared_Differ_From_Each_Other()
        For L As Integer = 0 To 4
            Dim Groupes()() As String = {
                New String() {WindowsApplication1.Langue.LG_SyncNec(L), WindowsApplication1.Langue.LG_Nomodule(L), WindowsApplication1.Langue.LG_Sync_Ok(L)},
                New String() {WindowsApplication1.Langue.LG_Cal_Expired(L), WindowsApplication1.Langue.LG_Cal_Nocal(L), WindowsApplication1.Langue.LG_Cal_ExpireCrt(L), WindowsApplication1.Langue.LG_Cal_DateOk(L)},
                New String() {WindowsApplication1.Langue.LG_alerteConsoDate2(L), WindowsApplication1.Langue.LG_Nocons(L), WindowsApplication1.Langue.LG_alerteConsoDate0(L)},
                New String() {WindowsApplication1.Langue.LG_Update_MAJ2(L), WindowsApplication1.Langue.LG_Update_MAJ3(L), WindowsApplication1.Langue.LG_Update_MAJ1(L)},
                New String() {WindowsApplication1.Langue.LG_Update_MAJL2(L), WindowsApplication1.Langue.LG_Nomodule(L), WindowsApplication1.Langue.LG_Update_MAJL1(L)}}
            For Each Groupe As String() In Groupes
                ' Distinct removes duplicates. An equal count therefore means no two texts in a
                ' group are the same, so comparing a label with one of them tells its state apart.
                ' LG_Nomodule sits in two groups and must differ from the texts of both.
                Assert.Equal(Groupe.Length, Groupe.Distinct().Count())
            Next
        Next
    End Sub
End Class
