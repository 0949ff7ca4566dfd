''' <summary>
''' Loads and saves the program's binary settings and energy history under Folder_Files\MySelviVik.
''' Load_All_Config_Reseau rebuilds the shared RGZ gateway array by calling Load_New_Config_Reseaux
''' on each network file. That routine appends one gateway, clears ConsosGZ_Count, calls Load_Consos
''' to fill the shared ConsosGZ buffer from the gateway's DlConsos file, and merges those hourly
''' records into the Priz with the same MAC and Type. Save_Consos writes one DlConsos file per
''' gateway in the exact field order that Load_Consos reads back. Every routine reads or writes
''' fields strictly in sequence, so the writing and reading sides must change together.
''' </summary>
Module Fichiers
    ''' <summary>
    ''' Returns True only when the config folder and Preferences.cfg exist and the leading string
    ''' starts with "GZ-V". Any other header, a missing file or a read error leaves the result
    ''' False, and any globals assigned before an error keep their new values.
    ''' </summary>
    Public Function Load_Config_Prefs() As Boolean
        Dim Ferme As System.IO.BinaryReader
        Dim Fichier As System.IO.FileStream

        Dim Chaine As String
        Dim NbF As Integer
        Dim ValDbl As Double
        Dim ValUInt32 As UInt32

        Dim Txt1 As String
        Dim val As Integer

        Load_Config_Prefs = False

        ' A missing folder exits before any preference global is touched.
        If System.IO.Directory.Exists(Folder_Files & "\MySelviVik\Config\") = False Then
            Exit Function
        End If

        If System.IO.File.Exists(Folder_Files & "\MySelviVik\Config\Preferences.cfg") Then
            Try
                ' FileMode.Open throws if the file disappears after the Exists check, and that
                ' error goes to the Catch below.
                Fichier = New System.IO.FileStream(Folder_Files & "\MySelviVik\Config\Preferences.cfg", System.IO.FileMode.Open)
                Ferme = New System.IO.BinaryReader(Fichier)


                ' The leading string is also the format version. A string shorter than four
                ' characters makes Substring throw, which lands in the Catch and leaves the result
                ' False.
                Chaine = Ferme.ReadString
                If Chaine.Substring(0, 4) <> "GZ-V" Then
                    '+++++++++++++++++++++++++++++++++++++++++++++
                    'Version beta release avant publication
                    'Semaine 1 et 2 du 26 nov 2012 et codage perdu
                    'les reads ressemblent donc à ca
                    'Df1, Df2, Df1.Type, Df2.Type, 
                    'Location_Chaine, Location_Index, Calendar ....
                    'Méthode non absolument sur
                Else
                    ' Fields follow the header in a fixed order and each Read advances the stream,
                    ' so every field present in a given version must be read in sequence, or all
                    ' later fields shift.
                    RGZ_params = Ferme.ReadInt32
                    NbF = Ferme.ReadInt32
                    RGZ_Params_Tension_Ind = Ferme.ReadInt32
                    ' Clamps the stored index to the last valid U_res slot; for example, with five
                    ' U_res entries a stored 7 becomes 4. Only the upper bound is checked.
                    If RGZ_Params_Tension_Ind > U_res.Length - 1 Then RGZ_Params_Tension_Ind = U_res.Length - 1
                    ValDbl = Ferme.ReadDouble
                    Txt1 = Ferme.ReadString

                    ' Later versions add fields at the end, and the header is compared as a
                    ' string. For example, "GZ-V1.3" passes the 1.1, 1.2 and 1.3 tests but fails
                    ' the 1.4 test, so reading stops before Prefs_AutoDownloadHeure.
                    If Chaine >= "GZ-V1.1" Then
                        NbF = Ferme.ReadUInt32
                    End If

                    If Chaine >= "GZ-V1.2" Then
                        ValDbl = Ferme.ReadDouble
                    End If
                    If Chaine >= "GZ-V1.3" Then
                        ' Files older than 1.3 leave both auto-download globals at whatever they
                        ' held before the call, and files older than 1.4 do the same for the hour.
                        Prefs_AutoDownload = Ferme.ReadInt32
                        Prefs_AutoDownloadJour = Ferme.ReadInt32
                    End If
                    If Chaine >= "GZ-V1.4" Then
                        Prefs_AutoDownloadHeure = Ferme.ReadInt32
                    End If

                    '----------------------------------------------------
                    'MAJ
                    '----------------------------------------------------
                    Load_Config_Prefs = True

                End If
                Ferme.Close()
                Fichier.Close()
            Catch ex As Exception
                ' On error only the stream is closed, and the result stays False because it was
                ' set at the start.
                If Fichier IsNot Nothing Then Fichier.Close()
            End Try
        End If
    End Function

#Region "Datas Réseau MGZ"

    ''' <summary>
    ''' Sets RGZ_Count to zero, then appends one gateway for each *.cfg entry, in the order
    ''' GetFileSystemEntries returns them. The RGZ array is not shrunk, so earlier slots are
    ''' overwritten as the count grows again. A missing folder leaves RGZ_Count at zero.
    ''' </summary>
    Public Sub Load_All_Config_Reseau()
        Dim val As Integer

        RGZ_Count = 0

        If System.IO.Directory.Exists(Folder_Files & "\MySelviVik\Network") Then
            Dim Contenu() As String
            Contenu = System.IO.Directory.GetFileSystemEntries(Folder_Files & "\MySelviVik\Network\", "*.cfg")
            If Contenu.Length > 0 Then
                For val = 0 To Contenu.Length - 1
                    Load_New_Config_Reseaux(Contenu(val))
                Next
            End If

        End If

    End Sub
    ''' <summary>
    ''' Parses one network file into the next free RGZ slot, then overlays history from that
    ''' gateway's DlConsos file. Only headers that start with "GZrV" and compare at or above
    ''' "GZrV3.01" are parsed; any other file is closed without adding a gateway. RGZ_Count is
    ''' raised only at the very end, so a partly read gateway stays outside the count and the next
    ''' file reuses its slot.
    ''' </summary>
    Public Sub Load_New_Config_Reseaux(ByVal CFGfile As String)

        Dim IsReport As Boolean

        ' The time is captured once, so every expired-mode check in this load compares against the
        ' same instant.
        Dim Time As Date = Date.Now

        Dim Chaine As String

        If System.IO.File.Exists(CFGfile) = False Then Exit Sub

        Dim Fichier As System.IO.FileStream = Nothing
        Try
            Fichier = New System.IO.FileStream(CFGfile, System.IO.FileMode.Open)
            Dim Ferme As New System.IO.BinaryReader(Fichier)
            Dim indexGZ, i, j, v, MemG, val, val2 As Integer
            Dim strFichier As String

            Dim Date1 As Date
            Dim Date2, DAte3 As Date

            Chaine = Ferme.ReadString

            If Chaine.Substring(0, 4) <> "GZrV" Then
            Else
                '----------------------------------------
                'Load réseau
                '-------------------------------
                If Chaine >= "GZrV3.01" Then

                    ' Grows RGZ by one slot at index RGZ_Count and keeps the existing gateways.
                    ReDim Preserve RGZ(RGZ_Count)
                    indexGZ = RGZ_Count

                    ' Name also selects the DlConsos file used for the merge below, which is the
                    ' same path Save_Consos writes to.
                    RGZ(indexGZ).Name = Ferme.ReadString
                    RGZ(indexGZ).IP_Distante = Ferme.ReadString
                    RGZ(indexGZ).Flags = Ferme.ReadInt32
                    RGZ(indexGZ).EnrgeyType1 = Ferme.ReadInt32
                    RGZ(indexGZ).EnrgeyType2 = Ferme.ReadInt32
                    RGZ(indexGZ).Groups_Count = Ferme.ReadInt32

                    'Reset Datas
                    If RGZ(indexGZ).Groups_Count > 0 Then
                        ' Groups, and within each group the Accessory, Priz and Location lists,
                        ' are each preceded by their count in the file. A count of zero or less
                        ' means no entries are read for that list.
                        ReDim Preserve RGZ(indexGZ).Groups(RGZ(indexGZ).Groups_Count - 1)
                        For v = 0 To RGZ(indexGZ).Groups_Count - 1
                            RGZ(indexGZ).Groups(v).Name = Ferme.ReadString
                            RGZ(indexGZ).Groups(v).Date_modification = Ferme.ReadInt64
                            RGZ(indexGZ).Groups(v).IP = Ferme.ReadString
                            RGZ(indexGZ).Groups(v).Port = Ferme.ReadInt32
                            RGZ(indexGZ).Groups(v).RF_Canal = Ferme.ReadInt32
                            RGZ(indexGZ).Groups(v).RF_ID = Ferme.ReadInt32
                            IsReport = Ferme.ReadBoolean
                            RGZ(indexGZ).Groups(v).Priz_Count = Ferme.ReadInt32
                            RGZ(indexGZ).Groups(v).Report1_Index15mn = Ferme.ReadInt32
                            RGZ(indexGZ).Groups(v).Report2_Index15mn = Ferme.ReadInt32
                            RGZ(indexGZ).Groups(v).Param_Flags = Ferme.ReadInt32
                            RGZ(indexGZ).Groups(v).DRA_Site = Ferme.ReadInt32

                            'Smartphone - Télécommande
                            RGZ(indexGZ).Groups(v).Param_Smartphone_EN = Ferme.ReadBoolean
                            RGZ(indexGZ).Groups(v).Param_Smartphone_Password = Ferme.ReadString
                            ' A lone "#" in the file stands for an empty password and is turned
                            ' back into an empty string here. Accessory names below use the same
                            ' marker.
                            If RGZ(indexGZ).Groups(v).Param_Smartphone_Password = "#" Then RGZ(indexGZ).Groups(v).Param_Smartphone_Password = ""

                            'Accessoires
                            RGZ(indexGZ).Groups(v).Accessory_Count = Ferme.ReadInt32
                            If RGZ(indexGZ).Groups(v).Accessory_Count > 0 Then
                                ' Accessory is sized fresh, without Preserve, to exactly
                                ' Accessory_Count entries before they are read.
                                ReDim RGZ(indexGZ).Groups(v).Accessory(RGZ(indexGZ).Groups(v).Accessory_Count - 1)

                                For i = 0 To RGZ(indexGZ).Groups(v).Accessory_Count - 1
                                    RGZ(indexGZ).Groups(v).Accessory(i).MAC = Ferme.ReadUInt64
                                    RGZ(indexGZ).Groups(v).Accessory(i).Type = Ferme.ReadInt32
                                    RGZ(indexGZ).Groups(v).Accessory(i).Hi_Firmware = Ferme.ReadByte
                                    RGZ(indexGZ).Groups(v).Accessory(i).Lo_Firmware = Ferme.ReadByte
                                    RGZ(indexGZ).Groups(v).Accessory(i).ID_Firmware = Ferme.ReadString
                                    RGZ(indexGZ).Groups(v).Accessory(i).Name = Ferme.ReadString
                                    If RGZ(indexGZ).Groups(v).Accessory(i).Name = "#" Then RGZ(indexGZ).Groups(v).Accessory(i).Name = ""
                                Next i
                            End If

                            ' The Priz block, and the location list after it, are read only when
                            ' Priz_Count is above zero. A group with no Priz therefore has no
                            ' location section in the layout this reader expects.
                            If RGZ(indexGZ).Groups(v).Priz_Count > 0 Then
                                ReDim Preserve RGZ(indexGZ).Groups(v).Priz(RGZ(indexGZ).Groups(v).Priz_Count - 1)
                                For i = 0 To RGZ(indexGZ).Groups(v).Priz_Count - 1
                                    ' Each Priz gets 159 calendar flags (indices 0 to 158), which
                                    ' matches the fixed loop that reads them further down.
                                    ReDim Preserve RGZ(indexGZ).Groups(v).Priz(i).Calendar_Update(158)  'Pour 30 min
                                    RGZ(indexGZ).Groups(v).Priz(i).Name = Ferme.ReadString
                                    RGZ(indexGZ).Groups(v).Priz(i).Type = Ferme.ReadInt32
                                    RGZ(indexGZ).Groups(v).Priz(i).MAC = Ferme.ReadUInt64
                                    RGZ(indexGZ).Groups(v).Priz(i).Unic_ID = Ferme.ReadUInt32
                                    RGZ(indexGZ).Groups(v).Priz(i).Calendar_Group = Ferme.ReadString
                                    RGZ(indexGZ).Groups(v).Priz(i).Calendar_Name = Ferme.ReadString
                                    RGZ(indexGZ).Groups(v).Priz(i).Calendar_Params = Ferme.ReadByte
                                    RGZ(indexGZ).Groups(v).Priz(i).Category1 = Ferme.ReadString
                                    RGZ(indexGZ).Groups(v).Priz(i).Category2 = Ferme.ReadString
                                    RGZ(indexGZ).Groups(v).Priz(i).Category3 = Ferme.ReadString
                                    RGZ(indexGZ).Groups(v).Priz(i).Category4 = Ferme.ReadString
                                    RGZ(indexGZ).Groups(v).Priz(i).Param1 = Ferme.ReadInt32

                                    RGZ(indexGZ).Groups(v).Priz(i).GZ_Mode = Ferme.ReadByte
                                    RGZ(indexGZ).Groups(v).Priz(i).Param_Mode = Ferme.ReadInt64

                                    'Test si time derouillage dément
                                    If (RGZ(indexGZ).Groups(v).Priz(i).GZ_Mode = 1 Or RGZ(indexGZ).Groups(v).Priz(i).GZ_Mode = 2) _
                                        AndAlso RGZ(indexGZ).Groups(v).Priz(i).Param_Mode < Time.Ticks Then RGZ(indexGZ).Groups(v).Priz(i).GZ_Mode = 0

                                    RGZ(indexGZ).Groups(v).Priz(i).Default_Status = Ferme.ReadInt32

                                    RGZ(indexGZ).Groups(v).Priz(i).RepeaterRF1_ind = Ferme.ReadInt32
                                    RGZ(indexGZ).Groups(v).Priz(i).RepeaterRF2_ind = Ferme.ReadInt32
                                    RGZ(indexGZ).Groups(v).Priz(i).Report_Time1 = Ferme.ReadInt32
                                    RGZ(indexGZ).Groups(v).Priz(i).Report_Time1_Default = Ferme.ReadBoolean
                                    RGZ(indexGZ).Groups(v).Priz(i).Report_Time2 = Ferme.ReadInt32
                                    RGZ(indexGZ).Groups(v).Priz(i).Report_Time2_Default = Ferme.ReadBoolean
                                    RGZ(indexGZ).Groups(v).Priz(i).Str_Free1 = Ferme.ReadString

                                    RGZ(indexGZ).Groups(v).Priz(i).ID_Firmware = Ferme.ReadString
                                    RGZ(indexGZ).Groups(v).Priz(i).Hi_Firmware = Ferme.ReadByte
                                    RGZ(indexGZ).Groups(v).Priz(i).Lo_Firmware = Ferme.ReadByte


                                    RGZ(indexGZ).Groups(v).Priz(i).Location_Index = Ferme.ReadInt32

                                    RGZ(indexGZ).Groups(v).Priz(i).Require_Upload_Cfg = Ferme.ReadBoolean
                                    ' The calendar flags read below can still force this flag to
                                    ' True, so the stored value only counts when all 159 flags are
                                    ' False.
                                    RGZ(indexGZ).Groups(v).Priz(i).Require_Upload_Calendar = Ferme.ReadBoolean

                                    RGZ(indexGZ).Groups(v).Priz(i).Require_Upload_InfoGZ = Ferme.ReadBoolean
                                    RGZ(indexGZ).Groups(v).Priz(i).Require_Upload_CfgExt = Ferme.ReadBoolean
                                    RGZ(indexGZ).Groups(v).Priz(i).Require_Memory_Clear = Ferme.ReadBoolean

                                    RGZ(indexGZ).Groups(v).Priz(i).Calendar_Start_Date = Ferme.ReadInt64
                                    RGZ(indexGZ).Groups(v).Priz(i).Calendar_LastAction_Date = Ferme.ReadInt64

                                    RGZ(indexGZ).Groups(v).Priz(i).Order_Num = Ferme.ReadByte

                                    ' Any set calendar flag means a pending calendar change, so it
                                    ' raises Require_Upload_Calendar whatever the stored flag was.
                                    For j = 0 To 158
                                        RGZ(indexGZ).Groups(v).Priz(i).Calendar_Update(j) = Ferme.ReadBoolean                                  'Et les lire
                                        If RGZ(indexGZ).Groups(v).Priz(i).Calendar_Update(j) Then RGZ(indexGZ).Groups(v).Priz(i).Require_Upload_Calendar = True
                                    Next

                                    'Load energy values
                                    '---------------------------
                                    RGZ(indexGZ).Groups(v).Priz(i).Conso_Count = Ferme.ReadInt32
                                    ' Conso_Last_GZDate counts 15-minute steps from the fixed
                                    ' epoch that the code builds just below.
                                    RGZ(indexGZ).Groups(v).Priz(i).Conso_Last_GZDate = Ferme.ReadInt32
                                    ' A zero date is replaced by 23:00 today. The tick gap from
                                    ' the epoch is divided by 15*60*10^7, the number of 100-ns
                                    ' ticks in 15 minutes; for example, a gap of exactly one day
                                    ' gives 864000000000 / 9000000000 = 96 steps.
                                    If RGZ(indexGZ).Groups(v).Priz(i).Conso_Last_GZDate = 0 Then
                                        DAte3 = New DateTime(2001, 1, 1)
                                        Date2 = Date.Now
                                        Date1 = New DateTime(Date2.Year, Date2.Month, Date2.Day, 23, 0, 0, 0)
                                        RGZ(indexGZ).Groups(v).Priz(i).Conso_Last_GZDate = (Date1.Ticks - DAte3.Ticks) / (15 * 60 * 10 ^ 7)
                                    End If

                                    ' Conso is sized to Conso_Count without Preserve. A count of 0
                                    ' gives an upper bound of -1, which is an empty array, and the
                                    ' loop below then reads nothing.
                                    ReDim RGZ(indexGZ).Groups(v).Priz(i).Conso(RGZ(indexGZ).Groups(v).Priz(i).Conso_Count - 1)
                                    For val = 0 To RGZ(indexGZ).Groups(v).Priz(i).Conso_Count - 1
                                        RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Flags_Hour = Ferme.ReadByte
                                        ' Each hourly record holds a flag byte and two energy
                                        ' channels, each a type byte plus four Int32 quarter
                                        ' values.
                                        RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy1.Type = Ferme.ReadByte
                                        RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy1.ValueP1_00 = Ferme.ReadInt32
                                        RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy1.ValueP1_15 = Ferme.ReadInt32
                                        RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy1.ValueP1_30 = Ferme.ReadInt32
                                        RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy1.ValueP1_45 = Ferme.ReadInt32
                                        RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy2.Type = Ferme.ReadByte
                                        RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy2.ValueP1_00 = Ferme.ReadInt32
                                        RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy2.ValueP1_15 = Ferme.ReadInt32
                                        RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy2.ValueP1_30 = Ferme.ReadInt32
                                        RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy2.ValueP1_45 = Ferme.ReadInt32
                                        ' Type 10 Priz store two more sets of quarter values per
                                        ' record, for phases 2 and 3, so their records are longer.
                                        ' Save_Consos and Load_Consos branch on the same type, and
                                        ' the three must agree.
                                        If RGZ(indexGZ).Groups(v).Priz(i).Type = 10 Then
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy1.ValueP2_00 = Ferme.ReadInt32
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy1.ValueP2_15 = Ferme.ReadInt32
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy1.ValueP2_30 = Ferme.ReadInt32
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy1.ValueP2_45 = Ferme.ReadInt32
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy2.ValueP2_00 = Ferme.ReadInt32
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy2.ValueP2_15 = Ferme.ReadInt32
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy2.ValueP2_30 = Ferme.ReadInt32
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy2.ValueP2_45 = Ferme.ReadInt32

                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy1.ValueP3_00 = Ferme.ReadInt32
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy1.ValueP3_15 = Ferme.ReadInt32
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy1.ValueP3_30 = Ferme.ReadInt32
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy1.ValueP3_45 = Ferme.ReadInt32
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy2.ValueP3_00 = Ferme.ReadInt32
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy2.ValueP3_15 = Ferme.ReadInt32
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy2.ValueP3_30 = Ferme.ReadInt32
                                            RGZ(indexGZ).Groups(v).Priz(i).Conso(val).Energy2.ValueP3_45 = Ferme.ReadInt32
                                        End If
                                    Next
                                    '------------------------------
                                    'Params alertes et option
                                    RGZ(indexGZ).Groups(v).Priz(i).Conso_Alerte_En = Ferme.ReadBoolean
                                    RGZ(indexGZ).Groups(v).Priz(i).Conso_Alerte_kWh = Ferme.ReadDouble

                                    RGZ(indexGZ).Groups(v).Priz(i).Accessory_Temperature_MAC = Ferme.ReadUInt64
                                    RGZ(indexGZ).Groups(v).Priz(i).Accessory_Temperature_Seuil_Haut = Ferme.ReadInt16

                                    RGZ(indexGZ).Groups(v).Priz(i).Accessory_Temperature_Hysteresis = Ferme.ReadByte
                                    ' Out-of-range bytes from the file are normalised on load: a
                                    ' hysteresis below 1 is raised to 1, and either threshold
                                    ' config above 2 falls back to 0.
                                    If RGZ(indexGZ).Groups(v).Priz(i).Accessory_Temperature_Hysteresis < 1 Then RGZ(indexGZ).Groups(v).Priz(i).Accessory_Temperature_Hysteresis = 1
                                    RGZ(indexGZ).Groups(v).Priz(i).Accessory_Temperature_Config_Seuil_Haut = Ferme.ReadByte
                                    If RGZ(indexGZ).Groups(v).Priz(i).Accessory_Temperature_Config_Seuil_Haut > 2 Then RGZ(indexGZ).Groups(v).Priz(i).Accessory_Temperature_Config_Seuil_Haut = 0

                                    RGZ(indexGZ).Groups(v).Priz(i).Accessory_Temperature_Seuil_Bas = Ferme.ReadInt16
                                    RGZ(indexGZ).Groups(v).Priz(i).Accessory_Temperature_Config_Seuil_Bas = Ferme.ReadByte
                                    If RGZ(indexGZ).Groups(v).Priz(i).Accessory_Temperature_Config_Seuil_Bas > 2 Then RGZ(indexGZ).Groups(v).Priz(i).Accessory_Temperature_Config_Seuil_Bas = 0

                                    RGZ(indexGZ).Groups(v).Priz(i).Accessory_Button_Config = Ferme.ReadByte  'Ses relais
                                    RGZ(indexGZ).Groups(v).Priz(i).Accessory_Button1_MAC = Ferme.ReadUInt64
                                    RGZ(indexGZ).Groups(v).Priz(i).Accessory_Button2_MAC = Ferme.ReadUInt64
                                    RGZ(indexGZ).Groups(v).Priz(i).Accessory_Button3_MAC = Ferme.ReadUInt64
                                    RGZ(indexGZ).Groups(v).Priz(i).Accessory_Button4_MAC = Ferme.ReadUInt64
                                    RGZ(indexGZ).Groups(v).Priz(i).Accessory_Button5_MAC = Ferme.ReadUInt64

                                    RGZ(indexGZ).Groups(v).Priz(i).Triphase_Phase_Mode = Ferme.ReadByte   'Triphasé pas défaut
                                    RGZ(indexGZ).Groups(v).Priz(i).Triphase_Coil_Type = Ferme.ReadByte
                                Next

                                'Lieux
                                RGZ(indexGZ).Groups(v).Nb_Location = Ferme.ReadInt32
                                If RGZ(indexGZ).Groups(v).Nb_Location > 0 Then
                                    ReDim Preserve RGZ(indexGZ).Groups(v).Location(RGZ(indexGZ).Groups(v).Nb_Location - 1)
                                    For i = 0 To RGZ(indexGZ).Groups(v).Nb_Location - 1
                                        RGZ(indexGZ).Groups(v).Location(i).Name = Ferme.ReadString
                                    Next
                                End If
                            End If
                        Next
                    End If

                    ' This gateway's history is stored in DlConsos under the gateway's Name.
                    strFichier = Folder_Files & "\MySelviVik\DlConsos\" & RGZ(indexGZ).Name & ".cfg"
                    'Load des consos de la passerelle
                    ConsosGZ_Count = 0
                    ' ConsosGZ is a shared buffer that Load_Consos appends to, so its count is
                    ' cleared just before the call. A missing history file leaves the count at 0
                    ' and skips the merge.
                    Load_Consos(strFichier)
                    ' Each loaded record set is matched to a Priz of this gateway by both MAC and
                    ' Type. A set with no match, or with no hourly records, changes nothing.
                    If ConsosGZ_Count > 0 Then
                        For val = 0 To ConsosGZ_Count - 1
                            ' Without groups there is nothing to merge into, so the whole loop
                            ' stops.
                            If RGZ(indexGZ).Groups_Count = 0 Then Exit For
                            For MemG = 0 To RGZ(indexGZ).Groups_Count - 1
                                If RGZ(indexGZ).Groups(MemG).Priz_Count > 0 Then
                                    For v = 0 To RGZ(indexGZ).Groups(MemG).Priz_Count - 1

                                        If RGZ(indexGZ).Groups(MemG).Priz(v).MAC = ConsosGZ(val).MAC _
                                            AndAlso RGZ(indexGZ).Groups(MemG).Priz(v).Type = ConsosGZ(val).Type Then
                                            '-----------------------------
                                            'Appliance trouvé
                                            '----------------------------------
                                            If ConsosGZ(val).Conso_Count > 0 Then
                                                ' When the file's last date is newer and the Priz
                                                ' already has history, whole hours are appended. The
                                                ' gap between the dates, in 15-minute steps, is
                                                ' divided by 4; for example, dates 1000 and 1008
                                                ' give NBadd = 2, so a 50-entry history grows to 52.
                                                If ConsosGZ(val).Conso_Last_GZDate > RGZ(indexGZ).Groups(MemG).Priz(v).Conso_Last_GZDate _
                                                    AndAlso RGZ(indexGZ).Groups(MemG).Priz(v).Conso_Count > 0 Then
                                                    Dim NBadd, NbNext As Integer

                                                    ' The division yields a Double, which is rounded to
                                                    ' the nearest value, with halves going to even, when
                                                    ' it is stored. A gap of 6 steps therefore gives 2
                                                    ' hours, and a gap of 10 also gives 2.
                                                    NBadd = (ConsosGZ(val).Conso_Last_GZDate - RGZ(indexGZ).Groups(MemG).Priz(v).Conso_Last_GZDate) / 4
                                                    NbNext = RGZ(indexGZ).Groups(MemG).Priz(v).Conso_Count + NBadd
                                                    ' The history is capped at 87840 hourly entries. At
                                                    ' the cap the array is sized to the cap and every entry
                                                    ' moves toward index 0, which drops the oldest hours
                                                    ' beyond the cap to make room at the end.
                                                    If NbNext > 87840 Then
                                                        ' Worked case: 87830 entries plus an NBadd of 20
                                                        ' gives an NbNext of 87850, so NbDrop is 10. The
                                                        ' array is set to 87840, and entries 10 to 87829
                                                        ' move down to 0 to 87819, which leaves 87820 to
                                                        ' 87839 for the new hours.
                                                        Dim NbDrop As Integer = NbNext - 87840
                                                        NbNext = 87840
                                                        ReDim Preserve RGZ(indexGZ).Groups(MemG).Priz(v).Conso(NbNext - 1)
                                                        For j = 0 To (NbNext - NBadd) - 1
                                                            RGZ(indexGZ).Groups(MemG).Priz(v).Conso(j) = RGZ(indexGZ).Groups(MemG).Priz(v).Conso(j + NbDrop)
                                                        Next
                                                    Else
                                                        ReDim Preserve RGZ(indexGZ).Groups(MemG).Priz(v).Conso(NbNext - 1)
                                                    End If

                                                    ' Only Flags_Hour is cleared in the new slots. Their
                                                    ' other fields keep whatever the slots held until
                                                    ' the copy below overwrites them.
                                                    For j = (NbNext - NBadd) To NbNext - 1                 'Mettre à 0 les nouvelles heures
                                                        RGZ(indexGZ).Groups(MemG).Priz(v).Conso(j).Flags_Hour = 0
                                                    Next
                                                    If ConsosGZ(val).Conso_Count > 0 Then
                                                        Dim indexDest, indexSource As Integer
                                                        ' The file's records are copied newest first onto
                                                        ' the end of the array, so the file's last record
                                                        ' lands at NbNext-1 and older records fill backward.
                                                        ' With 3 file records and an NbNext of 52, they land
                                                        ' at 51, 50 and 49.
                                                        indexSource = ConsosGZ(val).Conso_Count - 1
                                                        For j = 0 To (ConsosGZ(val).Conso_Count - 1)
                                                            indexDest = (NbNext - 1) - j
                                                            RGZ(indexGZ).Groups(MemG).Priz(v).Conso(indexDest) = ConsosGZ(val).Conso(indexSource)
                                                            If indexSource > 0 Then
                                                                indexSource = indexSource - 1
                                                            End If
                                                        Next
                                                    End If


                                                    ' Count, last date and status are taken from the
                                                    ' file only after the array has been filled.
                                                    RGZ(indexGZ).Groups(MemG).Priz(v).Conso_Count = NbNext
                                                    RGZ(indexGZ).Groups(MemG).Priz(v).Conso_Last_GZDate = ConsosGZ(val).Conso_Last_GZDate
                                                    RGZ(indexGZ).Groups(MemG).Priz(v).Conso_Status = ConsosGZ(val).Conso_Status
                                                Else

                                                    ' This branch runs when the file is not newer or the
                                                    ' Priz has no history yet. The array grows only if
                                                    ' the file holds more records, and the file's
                                                    ' records then overwrite the tail with the same end
                                                    ' alignment; for example, 40 stored and 24 in the
                                                    ' file replaces entries 16 to 39.
                                                    If RGZ(indexGZ).Groups(MemG).Priz(v).Conso_Count < ConsosGZ(val).Conso_Count Then
                                                        ReDim Preserve RGZ(indexGZ).Groups(MemG).Priz(v).Conso(ConsosGZ(val).Conso_Count - 1)
                                                        RGZ(indexGZ).Groups(MemG).Priz(v).Conso_Count = ConsosGZ(val).Conso_Count
                                                    End If

                                                    If ConsosGZ(val).Conso_Count > 0 Then
                                                        Dim indexDest, indexSource As Integer
                                                        indexSource = ConsosGZ(val).Conso_Count - 1
                                                        For j = 0 To (ConsosGZ(val).Conso_Count - 1)
                                                            indexDest = (RGZ(indexGZ).Groups(MemG).Priz(v).Conso_Count - 1) - j
                                                            RGZ(indexGZ).Groups(MemG).Priz(v).Conso(indexDest) = ConsosGZ(val).Conso(indexSource)

                                                            If indexSource > 0 Then
                                                                indexSource = indexSource - 1
                                                            End If
                                                        Next
                                                    End If


                                                    ' Date and status follow the file even when the file
                                                    ' is older than the stored history.
                                                    RGZ(indexGZ).Groups(MemG).Priz(v).Conso_Last_GZDate = ConsosGZ(val).Conso_Last_GZDate
                                                    RGZ(indexGZ).Groups(MemG).Priz(v).Conso_Status = ConsosGZ(val).Conso_Status
                                                End If

                                            End If

                                        End If
                                    Next
                                End If
                            Next
                        Next
                    End If
                    RGZ_Count = RGZ_Count + 1

                End If
            End If
            Ferme.Close()
            Fichier.Close()



        Catch ex As Exception
            ' Only the stream is closed here, and the user sees the exception text in a warning
            ' box; the gateway read so far stays uncounted.
            If Fichier IsNot Nothing Then Fichier.Close()
            MsgBox("Module DLCONSO Load_new_config" & ex.Message, MsgBoxStyle.Exclamation)
        End Try


    End Sub

#End Region

#Region "Consos"
    ''' <summary>
    ''' Writes one DlConsos file per gateway, named after the gateway and replaced on each save.
    ''' Returns False if any gateway's file fails, but the remaining gateways are still attempted.
    ''' With RGZ_Count at zero nothing is written and the result stays True.
    ''' </summary>
    Public Function Save_Consos() As Boolean

        Dim Ferme As System.IO.BinaryWriter
        Dim Fichier As System.IO.FileStream

        Save_Consos = True

        ' A failure to create the folder is ignored here. It then appears as a failed FileStream
        ' below, which sets the result to False.
        If System.IO.Directory.Exists(Folder_Files & "\MySelviVik\DlConsos\") = False Then
            Try
                System.IO.Directory.CreateDirectory(Folder_Files & "\MySelviVik\DlConsos\")
            Catch ex As Exception

            End Try
        End If

        If RGZ_Count > 0 Then
            Dim MemI, i, j, indexv As Integer

            For MemI = 0 To RGZ_Count - 1
                Try
                    '-----------------------------------------------------
                    'Adresse
                    '---------------------------------------------
                    Fichier = New System.IO.FileStream(Folder_Files & "\MySelviVik\DlConsos\" & RGZ(MemI).Name & ".cfg", System.IO.FileMode.Create)
                    Ferme = New System.IO.BinaryWriter(Fichier)

                    '----------------------------------------------
                    'Save Consos
                    Ferme.Write("GZconso_V2.0")
                    Ferme.Write(RGZ(MemI).Name)  ' La passerelle concernée
                    Ferme.Write(RGZ(MemI).Groups_Count)
                    If RGZ(MemI).Groups_Count > 0 Then

                        For i = 0 To RGZ(MemI).Groups_Count - 1
                            ' A Priz count is written for every group, including 0, so the reader
                            ' stays aligned group by group.
                            Ferme.Write(RGZ(MemI).Groups(i).Priz_Count)
                            If RGZ(MemI).Groups(i).Priz_Count > 0 Then
                                For j = 0 To RGZ(MemI).Groups(i).Priz_Count - 1
                                    ' For each Priz the order is Type, MAC, Conso_Count,
                                    ' Conso_Last_GZDate, Conso_Status, then the hourly records,
                                    ' which is exactly what Load_Consos reads. Type must come
                                    ' first because it decides the record length.
                                    Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Type)
                                    Ferme.Write(RGZ(MemI).Groups(i).Priz(j).MAC)
                                    Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso_Count)
                                    Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso_Last_GZDate)
                                    Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso_Status)
                                    If RGZ(MemI).Groups(i).Priz(j).Conso_Count > 0 Then
                                        ' Exactly Conso_Count records are written, so the Conso
                                        ' array must hold at least that many entries.
                                        For indexv = 0 To RGZ(MemI).Groups(i).Priz(j).Conso_Count - 1
                                            Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Flags_Hour)
                                            Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy1.Type)
                                            Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy1.ValueP1_00)
                                            Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy1.ValueP1_15)
                                            Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy1.ValueP1_30)
                                            Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy1.ValueP1_45)

                                            Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy2.Type)
                                            Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy2.ValueP1_00)
                                            Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy2.ValueP1_15)
                                            Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy2.ValueP1_30)
                                            Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy2.ValueP1_45)
                                            ' Only type 10 adds the phase 2 and phase 3 values,
                                            ' which mirrors the check in Load_Consos.
                                            If RGZ(MemI).Groups(i).Priz(j).Type = 10 Then
                                                'Write phase 2
                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy1.ValueP2_00)
                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy1.ValueP2_15)
                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy1.ValueP2_30)
                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy1.ValueP2_45)

                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy2.ValueP2_00)
                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy2.ValueP2_15)
                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy2.ValueP2_30)
                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy2.ValueP2_45)

                                                'Write phase 3
                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy1.ValueP3_00)
                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy1.ValueP3_15)
                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy1.ValueP3_30)
                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy1.ValueP3_45)

                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy2.ValueP3_00)
                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy2.ValueP3_15)
                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy2.ValueP3_30)
                                                Ferme.Write(RGZ(MemI).Groups(i).Priz(j).Conso(indexv).Energy2.ValueP3_45)
                                            End If
                                        Next
                                    End If
                                Next
                            End If
                        Next
                    End If
                    Ferme.Close()
                    Fichier.Close()

                Catch ex As Exception
                    ' Marks the overall result as failed but lets the loop continue with the next
                    ' gateway. The nested Try keeps an error from Close from escaping.
                    Save_Consos = False
                    Try
                        If Fichier IsNot Nothing Then Fichier.Close()
                    Catch
                    End Try

                End Try
            Next
        End If
    End Function

    ''' <summary>
    ''' Appends one ConsosGZ entry per Priz found in a DlConsos file and does not clear earlier
    ''' entries, so callers reset ConsosGZ_Count first. The gateway name in the file is skipped and
    ''' group boundaries are dropped; only type, MAC, counts, date, status and records are kept. A
    ''' missing file leaves the buffer untouched.
    ''' </summary>
    Public Sub Load_Consos(ByVal CFGfile As String)

        Dim Time As Date = Date.Now

        If System.IO.File.Exists(CFGfile) = False Then Exit Sub

        Try
            Dim Fichier As New System.IO.FileStream(CFGfile, System.IO.FileMode.Open)
            Dim Ferme As New System.IO.BinaryReader(Fichier)

            Try
                Dim iG, iP, i, iv As Integer
                Dim NbGroups, NbP As Integer
                Dim Chaine As String
                Dim indexConso, Phase1Carac As Int32

                Chaine = Ferme.ReadString
                ' Files whose header does not start with "GZconso_V" are closed without further
                ' reading. A header shorter than nine characters throws, and the inner Catch
                ' swallows it.
                If Chaine.Substring(0, 9) <> "GZconso_V" Then
                Else
                    indexConso = ConsosGZ_Count

                    Chaine = Ferme.ReadString  'GZ Name

                    NbGroups = Ferme.ReadInt32
                    If NbGroups > 0 Then
                        For iG = 0 To NbGroups - 1
                            NbP = Ferme.ReadInt32
                            If NbP > 0 Then
                                For iP = 0 To NbP - 1
                                    '-----------------------------------------
                                    'Sur les Priz trouvés
                                    '----------------------------------------
                                    ReDim Preserve ConsosGZ(ConsosGZ_Count)
                                    ' The array grows by one before the record is read, but
                                    ' ConsosGZ_Count rises only after the record is complete. A
                                    ' record cut short by an error therefore stays outside the
                                    ' count.
                                    ConsosGZ(ConsosGZ_Count).Type = Ferme.ReadInt32
                                    ConsosGZ(ConsosGZ_Count).MAC = Ferme.ReadUInt64
                                    ConsosGZ(ConsosGZ_Count).Conso_Count = Ferme.ReadInt32
                                    ConsosGZ(ConsosGZ_Count).Conso_Last_GZDate = Ferme.ReadInt32
                                    ConsosGZ(ConsosGZ_Count).Conso_Status = Ferme.ReadInt32

                                    ' Sized without Preserve. A count of 0 yields an empty array,
                                    ' and no records are read.
                                    ReDim ConsosGZ(ConsosGZ_Count).Conso(ConsosGZ(ConsosGZ_Count).Conso_Count - 1)
                                    If ConsosGZ(ConsosGZ_Count).Conso_Count > 0 Then
                                        For i = 0 To ConsosGZ(ConsosGZ_Count).Conso_Count - 1
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Flags_Hour = Ferme.ReadByte
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.Type = Ferme.ReadByte
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP1_00 = Ferme.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP1_15 = Ferme.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP1_30 = Ferme.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP1_45 = Ferme.ReadInt32

                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.Type = Ferme.ReadByte
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP1_00 = Ferme.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP1_15 = Ferme.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP1_30 = Ferme.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP1_45 = Ferme.ReadInt32

                                            ' Type 10 records carry the extra phase 2 and phase 3
                                            ' values, in the same order Save_Consos writes them.
                                            If ConsosGZ(ConsosGZ_Count).Type = 10 Then
                                                'Triphasé
                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP2_00 = Ferme.ReadInt32
                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP2_15 = Ferme.ReadInt32
                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP2_30 = Ferme.ReadInt32
                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP2_45 = Ferme.ReadInt32

                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP2_00 = Ferme.ReadInt32
                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP2_15 = Ferme.ReadInt32
                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP2_30 = Ferme.ReadInt32
                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP2_45 = Ferme.ReadInt32

                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP3_00 = Ferme.ReadInt32
                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP3_15 = Ferme.ReadInt32
                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP3_30 = Ferme.ReadInt32
                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP3_45 = Ferme.ReadInt32

                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP3_00 = Ferme.ReadInt32
                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP3_15 = Ferme.ReadInt32
                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP3_30 = Ferme.ReadInt32
                                                ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP3_45 = Ferme.ReadInt32
                                            End If
                                        Next
                                    End If
                                    ConsosGZ_Count = ConsosGZ_Count + 1
                                Next
                            End If
                        Next
                    End If

                    '-------------------------------
                    'End Load MAJ consos
                    '--------------------------------
                End If
            Catch ex As Exception

            End Try
            ' The inner Try swallows read errors so the file is still closed here, and every
            ' record completed before the error stays in ConsosGZ.
            Ferme.Close()
            Fichier.Close()

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Fichier Version"
    ''' <summary>
    ''' Writes Version_Dnl_Conso and the computer name to ID.bin, replacing the file each time. Every error
    ''' is ignored.
    ''' </summary>
    Public Sub Save_Soft_Version()
        Dim Ferme As System.IO.BinaryWriter
        Dim Fichier As System.IO.FileStream
        Dim StrRef As String


        ' Folder creation errors are ignored, as in Save_Consos. A missing folder then makes the
        ' FileStream fail, and the outer Catch swallows that error.
        If System.IO.Directory.Exists(Folder_Files & "\MySelviVik\DlConsos\") = False Then
            Try
                System.IO.Directory.CreateDirectory(Folder_Files & "\MySelviVik\DlConsos\")
            Catch ex As Exception

            End Try
        End If

        StrRef = My.Computer.Name
        ' An empty machine name is stored as "?", so the second string written is never empty.
        If StrRef = "" Then StrRef = "?"

        Try
            Fichier = New System.IO.FileStream(Folder_Files & "\MySelviVik\DlConsos\ID.bin", System.IO.FileMode.Create)
            Ferme = New System.IO.BinaryWriter(Fichier)

            ' Write errors are caught separately so that the writer and stream are still closed
            ' afterwards.
            Try
                Ferme.Write(Version_Dnl_Conso)
                Ferme.Write(StrRef)
            Catch ex As Exception

            End Try
            Ferme.Close()
            Fichier.Close()
        Catch ex As Exception

        End Try
    End Sub
#End Region
End Module
