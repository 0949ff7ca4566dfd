''' <summary>
''' The radio jobs that go through the master: relay search and pairing a plug or an accessory.
''' </summary>
Public Class Radio_Tests
    ''' <summary>
    ''' Builds the network on the plug at Port, then adds Prises - 1 more plugs. Before each add the
    ''' group node is selected again, so every plug goes into the first group. With Prises = 3 the
    ''' button is clicked twice; with 1 it is never clicked.
    ''' </summary>
    Private Shared Function Groupe_De(ByVal Port As Integer, ByVal Prises As Integer) As WindowsApplication1.Form1
        Dim F = Download_Job_Tests.Reseau_Sur_Prise(Port)
        For k As Integer = 1 To Prises - 1
            F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0)
            Cliquer(F.But_Add_Priz)
        Next
        Return F
    End Function

    <Fact>
    Public Sub A_Plug_Out_Of_Reach_Is_Found_Behind_A_Relay()
        Executer(Sub() A_Plug_Out_Of_Reach_Is_Found_Behind_A_Relay_Corps())
    End Sub

    Private Sub A_Plug_Out_Of_Reach_Is_Found_Behind_A_Relay_Corps()
        Dim Port As Integer = Download_Job_Tests.Demarrer_Prise()
        Dim F = Groupe_De(Port, 3)
        WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(1).MAC = &HDCAD9E000002UL
        WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(2).MAC = &HDCAD9E000003UL
        ' The master state is keyed by the low 32 bits of a MAC: &HDCAD9E000003 And &HFFFFFFFF =
        ' &H9E000003, which is plug 2. Listing &H9E000002 (plug 1) as its relay means the search
        ' should reach plug 2 through plug 1.
        MasterPlug.MasterPlug.Prises(&H9E000003UI) = New MasterPlug.MasterPlug.Prise
        MasterPlug.MasterPlug.Prises(&H9E000003UI).Relais.Add(&H9E000002UI)
        ' The tree is rebuilt after the MAC edits and before node 2 under the group is selected
        ' from it.
        F.Create_TV_Reseau()
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0).Nodes(2)
        ' The handler for the relay search dialog is registered before the click that opens the
        ' dialog. It waits up to 40 seconds for OK to be enabled. It clicks OK only if OK shows
        ' the localized select label, and otherwise clicks Cancel.
        Repondre("Form_SearchRelais", Sub(D)
                                          Dim S = CType(D, WindowsApplication1.Form_SearchRelais)
                                          Dim Fin As Date = Date.Now.AddSeconds(40)
                                          ' DoEvents keeps the dialog's messages flowing while the
                                          ' test waits, and the 10 ms sleep stops the loop from
                                          ' spinning.
                                          Do While Not S.But_Ok.Enabled And Date.Now < Fin
                                              Application.DoEvents()
                                              Threading.Thread.Sleep(10)
                                          Loop
                                          Cliquer(If(S.But_Ok.Text = WindowsApplication1.Langue.LG_Ok(WindowsApplication1.Langue.LG_Sel), S.But_Ok, S.But_Annuler))
                                      End Sub)
        Cliquer(F.But_SearchRelais)
        Dim Groupe = WindowsApplication1.Variables_Globales.RGZ(0).Groups(0)
        ' Plug 2 is expected to record plug 1 as its first relay, to have no second relay, and to
        ' leave the master flagged for an InfoGZ upload.
        Assert.Equal(1, Groupe.Priz(2).RepeaterRF1_ind)
        Assert.Equal(0, Groupe.Priz(2).RepeaterRF2_ind)
        Assert.True(Groupe.Priz(0).Require_Upload_InfoGZ)
        Dim Recherche() As Byte = Sync_Tests.Trame(&HE, 31)
        ' The 31-byte 0x0E frame is expected to carry 1 and 3 at bytes 7 and 8. The last 0x0C
        ' frame should hold the relay's low word, read little-endian from byte 6.
        Assert.Equal(New Byte() {1, 3}, {Recherche(7), Recherche(8)})
        Assert.Equal(&H9E000002UI, BitConverter.ToUInt32(MasterPlug.MasterPlug.Trames(&HC), 6))
    End Sub

    ''' <summary>
    ''' Opens the pairing dialog on radio, lets it poll the master until a module is found, then
    ''' pairs it.
    ''' </summary>
    Private Shared Sub Appairer(ByVal Accessoire As Boolean)
        ' Clicking Next the first time starts the poll. The test then waits up to 20 seconds for
        ' Next to be enabled again, and the assert fails the test rather than letting it go on.
        ' The answer OK is queued before the second Next so that a message box raised by that
        ' click is answered.
        Dim A = WindowsApplication1.My.MyProject.Forms.Form_AssocierGZ
        A.Is_Accessory = Accessoire
        A.Show()
        Cliquer(A.But_Next)
        Dim Fin As Date = Date.Now.AddSeconds(20)
        Do While Not A.But_Next.Enabled And Date.Now < Fin
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(A.But_Next.Enabled)
        Repondre_Message(DialogResult.OK)
        Cliquer(A.But_Next)
        A.Close()
    End Sub

    <Fact>
    Public Sub A_Slave_Plug_Is_Paired_Over_Radio_Through_The_Master()
        Executer(Sub() A_Slave_Plug_Is_Paired_Over_Radio_Through_The_Master_Corps())
    End Sub

    Private Sub A_Slave_Plug_Is_Paired_Over_Radio_Through_The_Master_Corps()
        Dim Port As Integer = Download_Job_Tests.Demarrer_Prise()
        ' With two plugs in the group, node 1 under the group is the slave that gets paired.
        Dim F = Groupe_De(Port, 2)
        F.Create_TV_Reseau()
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0).Nodes(1)
        Appairer(False)
        Dim Esclave = WindowsApplication1.Variables_Globales.RGZ(0).Groups(0).Priz(1)
        ' Shifting right by 20 keeps the top 28 bits. For example &HDCAD9EA12345 >> 20 =
        ' &HDCAD9EA, so only the low 20 bits can vary.
        Assert.Equal(&HDCAD9EAUL, Esclave.MAC >> 20)
        Assert.Equal(WindowsApplication1.Variables_Globales.TypePriz.Smart_Mono_1000, CType(Esclave.Type, WindowsApplication1.TypePriz))
        Assert.Equal(3, Esclave.Hi_Firmware)
        Assert.True(Esclave.Require_Upload_Cfg)
        Dim Demande() As Byte = Sync_Tests.Trame(&HD, 24)
        ' The 24-byte 0x0D request should name the master by its low word at bytes 2 to 5 and
        ' carry the slave's order number at byte 16. The last 0x0C frame should hold the slave
        ' MAC's low 32 bits from byte 2.
        Assert.Equal(&H9E000001UI, BitConverter.ToUInt32(Demande, 2))
        Assert.Equal(Esclave.Order_Num, Demande(16))
        Assert.Equal(CUInt(Esclave.MAC And &HFFFFFFFFUL), BitConverter.ToUInt32(MasterPlug.MasterPlug.Trames(&HC), 2))
    End Sub

    <Fact>
    Public Sub An_Accessory_Is_Paired_Over_Radio_Through_The_Master()
        Executer(Sub() An_Accessory_Is_Paired_Over_Radio_Through_The_Master_Corps())
    End Sub

    Private Sub An_Accessory_Is_Paired_Over_Radio_Through_The_Master_Corps()
        Dim Port As Integer = Download_Job_Tests.Demarrer_Prise()
        Dim F = Download_Job_Tests.Reseau_Sur_Prise(Port)
        ' The group node itself is selected, not a plug. The test expects one accessory whose top
        ' 28 MAC bits are &HDCAD9E9 and whose type is 1, with byte 16 of the 0x0D frame at 0.
        F.TV_Reseau.SelectedNode = F.TV_Reseau.Nodes(0).Nodes(0)
        Appairer(True)
        Dim Groupe = WindowsApplication1.Variables_Globales.RGZ(0).Groups(0)
        Assert.Equal(1, Groupe.Accessory_Count)
        Assert.Equal(&HDCAD9E9UL, Groupe.Accessory(0).MAC >> 20)
        Assert.Equal(1, Groupe.Accessory(0).Type)
        Assert.Equal(0, MasterPlug.MasterPlug.Trames(&HD)(16))
    End Sub
End Class
