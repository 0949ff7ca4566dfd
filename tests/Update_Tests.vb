''' <summary>
''' Firmware updates: the list read from the data folder and the tile it sets.
''' </summary>
Public Class Update_Tests
    ''' <summary>
    ''' An updinf naming MASTER_A 3.06 and its .rom, whose trailer holds the version, the index
    ''' letter and the module kind.
    ''' </summary>
    Private Shared Sub Firmware_Dans(ByVal Dossier As String)
        IO.Directory.CreateDirectory(Dossier)
        IO.File.WriteAllLines(IO.Path.Combine(Dossier, "updinf"), {"FIRMWARE:", "-", "1", "-", "V3.06;MASTER_A.rom"})
        IO.File.WriteAllBytes(IO.Path.Combine(Dossier, "MASTER_A.rom"), {&H55, &H55, 3, 6, Asc("A"), Asc("M"), Asc("S"), Asc("T")})
    End Sub

    Private Shared Function Deux_Prises_En_3_05() As WindowsApplication1.Form1
        Dim F = Download_Job_Tests.Reseau_Sur_Prise(1)
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0)
        Cliquer(F.But_Add_Priz)
        WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).ID_Firmware = "A"
        WindowsApplication1.Variables_Globales.Firmware_Update_Status = 0
        Return F
    End Function

    <Fact>
    Public Sub Newer_Firmware_In_The_Data_Folder_Turns_The_Tile_To_Update()
        Executer(Sub() Newer_Firmware_In_The_Data_Folder_Turns_The_Tile_To_Update_Corps())
    End Sub

    Private Sub Newer_Firmware_In_The_Data_Folder_Turns_The_Tile_To_Update_Corps()
        Dim F = Deux_Prises_En_3_05()
        Firmware_Dans(WindowsApplication1.Fichiers.Folder_Files & "/MySelviVik/Firmware")
        Assert.True(F.Control_GZ_Firmware())
        Assert.Equal(1, WindowsApplication1.Variables_Globales.Firmware_Count)
        Assert.Equal("3.06", WindowsApplication1.Variables_Globales.Firmware(0).Version)
        Assert.True(WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).Require_New_Firmware)
        F.Control_Update()
        Assert.Equal(WindowsApplication1.Langue.LG_Update_MAJ3(WindowsApplication1.Langue.LG_Sel), F.L_MAJF.Text)

        ' A master alone in its group is checked too.
        With WindowsApplication1.Variables_Globales.RGZ(0).Groups(0)
            .Priz_Count = 1
            .Priz(0).Require_New_Firmware = False
        End With
        Assert.True(F.Control_GZ_Firmware())
        Assert.True(WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(0).Require_New_Firmware)
    End Sub
End Class
