Imports System.IO
Imports System.Text


Module Fichiers
    ''' <summary>
    ''' Starts as the user's Personal (Documents) folder, as returned by Environment.GetFolderPath
    ''' when the module is first used.
    ''' </summary>
    Public Folder_Import_Export As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    ''' <summary>
    ''' Root of every file path built in this module. Each loader and saver appends the fixed
    ''' application subfolder and then Network, Config, Calendar, DlConsos, Holidays or Firmware.
    ''' Changing this value at run time therefore moves all reads and writes together.
    ''' </summary>
    Public Folder_Files As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    Public New_Folder_Files As String = ""
    ''' <summary>
    ''' Upper bound, in hours, on how far back Save_Conso_Csv_Heures walks each outlet's history.
    ''' 16000 hours is about 666 days, against the 87840-hour bound used by the daily export.
    ''' </summary>
    Const CSV_MAX_HOURS As Integer = 16000

    ''' <summary>
    ''' Id counter for outlets. Load_All_Config_Reseau seeds it, and Load_New_Config_Reseaux gives
    ''' the current value to each outlet that has no stored id and then increments it. Ids handed
    ''' out in one load run are therefore consecutive and distinct from one another.
    ''' </summary>
    Private unicId As UInt32
    ''' <summary>
    ''' Lock stream that Block_Data opens and leaves open for the rest of the session. Unlock_Datas
    ''' closes it and removes the lock file.
    ''' </summary>
    Private fs_Block_Files As FileStream

    '****************************************************************
    '       Lecture Informations du fichier de Configuration
    '****************************************************************
    Public Sub Load_Config_Reseaux()
        If Directory.Exists(Folder_Files & "\MySelviVik\Network\") Then
            Load_All_Config_Reseau()
        Else
            Load_Old_Config_Reseaux()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the in-memory network list from the .cfg entries of the Network folder, appending
    ''' one RGZ entry for each file that parses completely. The progress form appears only when the
    ''' files are large in total.
    ''' </summary>
    Public Sub Load_All_Config_Reseau()
        Dim FichiersRGZ() As String

        ' GetFileSystemEntries returns files and directories that match the pattern, in
        ' file-system order. That order becomes the order of the RGZ entries, because each
        ' successful load appends at RGZ_Count.
        FichiersRGZ = IO.Directory.GetFileSystemEntries(Folder_Files & "\MySelviVik\Network\", "*.cfg")
        ' Resetting the count makes Load_New_Config_Reseaux fill slots again from index 0. The RGZ
        ' array itself is only resized there, with ReDim Preserve, and is never cleared here.
        RGZ_Count = 0
        Dim d_t As DateTime = DateTime.UtcNow
        Dim dt_zero As New DateTime(1970, 1, 1, 0, 0, 0)
        ' Seeds the outlet id counter with the whole seconds elapsed since 1970 in UTC. Ids
        ' assigned in a later session then start above those of an earlier one, as long as the
        ' clock moves forward.
        unicId = CUInt((d_t - dt_zero).TotalSeconds)
        Dim totallength As Long = 0
        Dim fi As System.IO.FileInfo
        ' With no matching entries, nothing is loaded, no form is touched and RGZ_Count stays 0.
        If FichiersRGZ.Length > 0 Then
            For nbr As Integer = 0 To FichiersRGZ.Length - 1
                fi = New System.IO.FileInfo(FichiersRGZ(nbr))
                totallength = totallength + fi.Length
            Next

            ' The progress form is shown only when the total exceeds 1,000,000 bytes. For example,
            ' three files of 400,000 bytes (1,200,000) show it, while two files of 300,000 do not.
            ' The label updates in the next loop and the final Hide run either way.
            If totallength > 1000000 Then
                Form_LoadConfig.Top = Form1.Top + 200
                Form_LoadConfig.Left = Form1.Left + 300
                Form_LoadConfig.Form_LoadConfig_Charg.Text = LG_LoadingNetwork(LG_Sel)
                Form_LoadConfig.Load_FormConfig_Num_Res.Text = ""
                Form_LoadConfig.Pic_FormConfig_LogoMyGreenPriz.Name = ""
                Form_LoadConfig.Show()
                Form_LoadConfig.Pic_FormConfig_LogoMyGreenPriz.Visible = True
                Form_LoadConfig.Pic_FormConfig_LogoMyGreenPriz.Refresh()
                Form_LoadConfig.Form_LoadConfig_Charg.Refresh()
                ' Initial "0 of N" text. The loop below rewrites it after each file as nbr + 1 of
                ' N, so it reads 3 of 5 after the third file.
                Form_LoadConfig.Load_FormConfig_Num_Res.Text = String.Format(LG_LoadingNetworkCount(LG_Sel), 0, FichiersRGZ.Length)
                Form_LoadConfig.Load_FormConfig_Num_Res.Refresh()
            End If
            For nbr As Integer = 0 To FichiersRGZ.Length - 1
                ' Each call appends at most one network. A file that fails its header check or
                ' throws does not advance RGZ_Count, so the next file reuses that slot.
                Load_New_Config_Reseaux(FichiersRGZ(nbr))
                Form_LoadConfig.Load_FormConfig_Num_Res.Text = String.Format(LG_LoadingNetworkCount(LG_Sel), nbr + 1, FichiersRGZ.Length)
                Form_LoadConfig.Load_FormConfig_Num_Res.Refresh()
            Next
            Form_LoadConfig.Hide()
            Form_LoadConfig.Pic_FormConfig_LogoMyGreenPriz.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Parses one per-network binary file into RGZ(RGZ_Count). The layout is a fixed sequence of
    ''' BinaryReader fields; each optional field is guarded by a string comparison against the
    ''' version tag read first, and older files get defaults in place of missing fields. After
    ''' parsing, the pending downloaded consumption file with the same network name is loaded
    ''' through Load_Consos and merged into the outlets' hourly histories. RGZ_Count is incremented
    ''' only when the whole sequence succeeds.
    ''' </summary>
    Public Sub Load_New_Config_Reseaux(ByVal CFGfile As String)
        ' Error code reported after the Try block: 0 means no error, 1 means the tag is not a
        ' network file tag, and 2 means the tag is older than the oldest version accepted.
        Dim Err_config_file As Integer = 0
        ' Taken once, so every outlet in the file is compared with the same instant when expired
        ' timed modes are reset below.
        Dim dt_max As DateTime = DateTime.Now

        ' A missing file is not treated as an error: no message is shown and RGZ_Count is
        ' unchanged.
        If Not (File.Exists(CFGfile)) Then Exit Sub
        Try
            Dim fs As New System.IO.FileStream(CFGfile, IO.FileMode.Open)
            Dim b As New System.IO.BinaryReader(fs)
            ' The tag is a BinaryReader length-prefixed string. Every later version test compares
            ' this string character by character; for example "GZrV3.01" >= "GZrV2.8" holds
            ' because '3' sorts after '2' at the fifth character.
            Dim version As String = b.ReadString
            ' A tag shorter than four characters makes Substring throw. That case reaches the
            ' Catch below and shows the exception message rather than error code 1.
            If version.Substring(0, 4) <> "GZrV" Then
                Err_config_file = 1
            ElseIf version < "GZrV1.3" Then
                Err_config_file = 2
            Else
                ' Grows RGZ by one and fills the new last slot. If a later read throws, the slot
                ' stays allocated but RGZ_Count is not incremented, so the next file that loads
                ' overwrites it.
                ReDim Preserve RGZ(RGZ_Count)
                Dim ResNumGZ As Integer = RGZ_Count
                RGZ(ResNumGZ).Name = b.ReadString
                RGZ(ResNumGZ).IP_Distante = b.ReadString
                ' Network flags exist from "GZrV2.2" on; older files get 0.
                If version >= "GZrV2.2" Then
                    RGZ(ResNumGZ).Flags = b.ReadInt32
                Else
                    RGZ(ResNumGZ).Flags = 0
                End If
                ' The two energy type codes exist from "GZrV3.01" on, the tag Save_Config_Reseaux
                ' writes. Older files get 255 for both.
                If version >= "GZrV3.01" Then
                    RGZ(ResNumGZ).EnrgeyType1 = b.ReadInt32
                    RGZ(ResNumGZ).EnrgeyType2 = b.ReadInt32
                Else
                    RGZ(ResNumGZ).EnrgeyType1 = 255
                    RGZ(ResNumGZ).EnrgeyType2 = 255
                End If
                ' A group count of 0 or less skips the whole group block, so no Groups array is
                ' allocated for this network and the consumption merge below exits early.
                RGZ(ResNumGZ).Groups_Count = b.ReadInt32
                If RGZ(ResNumGZ).Groups_Count > 0 Then
                    ReDim Preserve RGZ(ResNumGZ).Groups(RGZ(ResNumGZ).Groups_Count - 1)
                    For GroupNumGZ As Integer = 0 To RGZ(ResNumGZ).Groups_Count - 1
                        RGZ(ResNumGZ).Groups(GroupNumGZ).Name = b.ReadString
                        RGZ(ResNumGZ).Groups(GroupNumGZ).Date_modification = b.ReadInt64
                        RGZ(ResNumGZ).Groups(GroupNumGZ).IP = b.ReadString
                        RGZ(ResNumGZ).Groups(GroupNumGZ).Port = b.ReadInt32
                        RGZ(ResNumGZ).Groups(GroupNumGZ).RF_Canal = b.ReadInt32
                        RGZ(ResNumGZ).Groups(GroupNumGZ).RF_ID = b.ReadInt32
                        ' One Boolean is read and discarded only to keep the stream position
                        ' aligned; the saver writes False in this position.
                        Dim bidon As Boolean = b.ReadBoolean()
                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz_Count = b.ReadInt32
                        RGZ(ResNumGZ).Groups(GroupNumGZ).Report1_Index15mn = b.ReadInt32
                        RGZ(ResNumGZ).Groups(GroupNumGZ).Report2_Index15mn = b.ReadInt32
                        RGZ(ResNumGZ).Groups(GroupNumGZ).Param_Flags = b.ReadInt32
                        ' The site value exists from "GZrV2.7" on; older files get 0.
                        If version >= "GZrV2.7" Then
                            RGZ(ResNumGZ).Groups(GroupNumGZ).DRA_Site = b.ReadInt32
                        Else
                            RGZ(ResNumGZ).Groups(GroupNumGZ).DRA_Site = 0
                        End If
                        ' Smartphone settings exist from "GZrV1.7" on. For older files, neither
                        ' field is assigned here.
                        If version >= "GZrV1.7" Then
                            RGZ(ResNumGZ).Groups(GroupNumGZ).Param_Smartphone_EN = b.ReadBoolean
                            RGZ(ResNumGZ).Groups(GroupNumGZ).Param_Smartphone_Password = b.ReadString
                            ' The saver stores an empty password as "#", so "#" is turned back
                            ' into "" and an empty value round-trips.
                            If RGZ(ResNumGZ).Groups(GroupNumGZ).Param_Smartphone_Password = "#" Then RGZ(ResNumGZ).Groups(GroupNumGZ).Param_Smartphone_Password = ""
                        End If
                        ' The accessory list exists from "GZrV2.5" on. Older files get a count of
                        ' 0 and no arrays.
                        If version >= "GZrV2.5" Then
                            RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory_Count = b.ReadInt32
                            If RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory_Count > 0 Then
                                ' Besides the accessory records, six parallel index arrays are
                                ' sized to the accessory count. Nothing is read into those six
                                ' arrays here, so every element starts at its default value.
                                ReDim RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory_Count - 1)
                                ReDim RGZ(ResNumGZ).Groups(GroupNumGZ).RF_But1_Index(RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory_Count - 1)
                                ReDim RGZ(ResNumGZ).Groups(GroupNumGZ).RF_But2_Index(RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory_Count - 1)
                                ReDim RGZ(ResNumGZ).Groups(GroupNumGZ).RF_But3_Index(RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory_Count - 1)
                                ReDim RGZ(ResNumGZ).Groups(GroupNumGZ).RF_But4_Index(RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory_Count - 1)
                                ReDim RGZ(ResNumGZ).Groups(GroupNumGZ).RF_But5_Index(RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory_Count - 1)
                                ReDim RGZ(ResNumGZ).Groups(GroupNumGZ).RF_Temperature_Index(RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory_Count - 1)
                                For AccessoryNumGZ As Integer = 0 To RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory_Count - 1
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).MAC = b.ReadUInt64
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).Type = b.ReadInt32
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).Hi_Firmware = b.ReadByte
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).Lo_Firmware = b.ReadByte
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).ID_Firmware = b.ReadString
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).Name = b.ReadString
                                    ' An empty accessory name is stored as "#" and restored to "",
                                    ' the same convention as the password.
                                    If RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).Name = "#" Then RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).Name = ""
                                Next
                            End If
                        Else
                            RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory_Count = 0
                        End If
                        ' Outlet records follow the accessories. When the count is 0, neither
                        ' outlets nor the location list are read; this matches the saver, which
                        ' writes Nb_Location only inside its own Priz_Count > 0 block.
                        If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz_Count > 0 Then
                            ReDim Preserve RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz_Count - 1)
                            For PrizNumGZ As Integer = 0 To RGZ(ResNumGZ).Groups(GroupNumGZ).Priz_Count - 1
                                ' Every outlet gets 159 calendar update flags (indexes 0 to 158)
                                ' whatever the file version. This is the size the calendar loops
                                ' below and in the saver rely on.
                                ReDim Preserve RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Update(158)
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Name = b.ReadString
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Type = b.ReadInt32
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).MAC = b.ReadUInt64
                                ' Outlet ids are stored from "GZrV2.8" on. A stored 0, and every
                                ' outlet in an older file, receives the next unicId value. For
                                ' example, with unicId at S, two such outlets get S and S + 1, and
                                ' the counter ends at S + 2.
                                If version >= "GZrV2.8" Then
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Unic_ID = b.ReadUInt32
                                    If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Unic_ID = 0 Then
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Unic_ID = unicId
                                        unicId = unicId + 1
                                    End If
                                Else
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Unic_ID = unicId
                                    unicId = unicId + 1
                                End If
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Group = b.ReadString
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Name = b.ReadString
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Params = b.ReadByte
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Category1 = b.ReadString
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Category2 = b.ReadString
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Category3 = b.ReadString
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Category4 = b.ReadString
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Param1 = b.ReadInt32
                                ' Tags below "GZrV1.3" are refused earlier, so this branch runs
                                ' only for exactly "GZrV1.3". In that version the mode is a 4-byte
                                ' integer and no mode parameter follows it.
                                If version <= "GZrV1.3" Then
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).GZ_Mode = b.ReadInt32
                                Else
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).GZ_Mode = b.ReadByte
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Param_Mode = b.ReadInt64
                                    ' For modes 1 and 2, Param_Mode is compared as a DateTime tick
                                    ' count. When that moment is earlier than dt_max, the mode
                                    ' drops to 0, while the stored Param_Mode is kept unchanged.
                                    If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).GZ_Mode = 1 Or RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).GZ_Mode = 2 Then
                                        If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Param_Mode < dt_max.Ticks Then RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).GZ_Mode = 0
                                    End If
                                End If
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Default_Status = b.ReadInt32
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).RepeaterRF1_ind = b.ReadInt32
                                ' The second repeater index exists from "GZrV2.0" on; older files
                                ' get 0.
                                If version >= "GZrV2.0" Then
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).RepeaterRF2_ind = b.ReadInt32
                                Else
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).RepeaterRF2_ind = 0
                                End If
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time1 = b.ReadInt32
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time1_Default = b.ReadBoolean
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time2 = b.ReadInt32
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time2_Default = b.ReadBoolean
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Str_Free1 = b.ReadString
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).ID_Firmware = b.ReadString
                                ' The firmware version bytes exist from "GZrV2.4" on. Older files
                                ' get 0 and 0, which also keeps the extended-configuration
                                ' threshold test below from ever firing for them.
                                If version >= "GZrV2.4" Then
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Hi_Firmware = b.ReadByte
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Lo_Firmware = b.ReadByte
                                Else
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Hi_Firmware = 0
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Lo_Firmware = 0
                                End If
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Location_Index = b.ReadInt32
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_Cfg = b.ReadBoolean
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_Calendar = b.ReadBoolean
                                ' Before "GZrV1.6" no InfoGZ byte is stored. In that case the code
                                ' sets the flag to True on entry 0 of this group's outlet list.
                                If version >= "GZrV1.6" Then
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_InfoGZ = b.ReadBoolean
                                Else
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(0).Require_Upload_InfoGZ = True
                                End If
                                ' Files before "GZrV2.5" have no extended-configuration and
                                ' memory-clear bytes, so both start False. The firmware value hi *
                                ' 100 + lo then decides whether entry 0 of the group needs the
                                ' extended upload: at least 209 for outlet 0, or at least 206 for
                                ' any other outlet. For example, outlet 2 with firmware bytes 2
                                ' and 6 gives 206, which sets Priz(0).Require_Upload_CfgExt.
                                If version >= "GZrV2.5" Then
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_CfgExt = b.ReadBoolean
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Memory_Clear = b.ReadBoolean
                                Else
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_CfgExt = False
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Memory_Clear = False
                                    If PrizNumGZ = 0 Then
                                        If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Hi_Firmware * 100 + RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Lo_Firmware >= 209 Then RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(0).Require_Upload_CfgExt = True
                                    Else
                                        If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Hi_Firmware * 100 + RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Lo_Firmware >= 206 Then RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(0).Require_Upload_CfgExt = True
                                    End If
                                End If
                                ' The calendar start and last-action values are read as Int64 and
                                ' the order number as a single byte.
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Start_Date = b.ReadInt64
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_LastAction_Date = b.ReadInt64
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Order_Num = b.ReadByte
                                ' From "GZrV2.0" on, exactly 159 flags are stored. Files before
                                ' "GZrV2.3" have every flag forced True, and any True flag also
                                ' raises Require_Upload_Calendar, so such outlets always need a
                                ' calendar upload after loading.
                                If version >= "GZrV2.0" Then
                                    For i As Integer = 0 To 158
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Update(i) = b.ReadBoolean
                                        If version < "GZrV2.3" Then
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Update(i) = True
                                        End If
                                        If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Update(i) Then
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_Calendar = True
                                        End If
                                    Next
                                Else
                                    ' Files before "GZrV2.0" store 265 flags. All of them are read
                                    ' to keep the stream aligned, but only the first 159 fit the
                                    ' array and are kept.
                                    For i As Integer = 0 To 264
                                        Dim val As Boolean = b.ReadBoolean
                                        If i < 159 Then
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Update(i) = val
                                            If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Update(i) Then
                                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_Calendar = True
                                            End If
                                        End If
                                    Next
                                End If
                                ' History length and the position of the newest entry.
                                ' Conso_Last_GZDate counts 15-minute steps from the Date0 epoch
                                ' used below, and each Conso entry holds one hour as four quarter
                                ' values, one such step apart.
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Count = b.ReadInt32
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Last_GZDate = b.ReadInt32
                                ' A zero position is replaced by today's 23:00 expressed in
                                ' quarter hours from Date0. The tick difference is divided by
                                ' 9,000,000,000 ticks per quarter hour. For example, 23:00 on the
                                ' day after Date0 is 47 hours later, giving 188.
                                If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Last_GZDate = 0 Then
                                    Dim Date0 As DateTime = New DateTime(2001, 1, 1)
                                    Dim now_date As DateTime = DateTime.Now
                                    Dim date1 As DateTime = New DateTime(now_date.Year, now_date.Month, now_date.Day, 23, 0, 0, 0)
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Last_GZDate = (date1.Ticks - Date0.Ticks) / (15 * 60 * 10000000.0)
                                End If
                                ' Tags up to "GZrV1.4" hold a fixed block of 960 Int32 values
                                ' whatever the count, so all 960 are read and the count is clamped
                                ' to 960. Each value is multiplied by a quarter of the U_res entry
                                ' selected by RGZ_Params_Tension_Ind and copied into all four
                                ' quarter slots, with all four quarter flags set (&HF). For
                                ' example, 100 with a U_res entry of 230 becomes 5750 in each
                                ' quarter.
                                If version <= "GZrV1.4" Then
                                    If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Count > 960 Then RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Count = 960
                                    ReDim RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(959)
                                    For i As Integer = 0 To 959
                                        Dim v As Integer = b.ReadInt32
                                        v = v * (U_res(RGZ_Params_Tension_Ind) / 4)
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Flags_Hour = &HF
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.Type = &H4
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_00 = v
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_15 = v
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_30 = v
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_45 = v
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.Type = &HFF
                                    Next
                                ElseIf version <= "GZrV2.8" Then
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Count = RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Count + 1
                                    ReDim RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Count - 1)
                                    Dim i As Integer = 0
                                    For i = 0 To RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Count - 2
                                        Dim v As Integer = b.ReadInt32
                                        ' Values outside 0 to 32767 are kept as entries with flag
                                        ' &H80 and zero energy instead of being scaled.
                                        If v < 32768 AndAlso v >= 0 Then
                                            v = v * (U_res(RGZ_Params_Tension_Ind) / 4)
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Flags_Hour = &HF
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_00 = v
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_15 = v
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_30 = v
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_45 = v
                                        Else
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Flags_Hour = &H80
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_00 = 0
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_15 = 0
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_30 = 0
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_45 = 0
                                        End If
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.Type = &HFF
                                    Next
                                    ' After the loop, i holds the index of the extra last entry.
                                    ' It is also 0 when the stored count was 0 and the loop body
                                    ' never ran. That entry is cleared with no quarter flags set.
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Flags_Hour = 0
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_00 = 0
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_15 = 0
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_30 = 0
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_45 = 0
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.Type = &HFF
                                Else
                                    ReDim RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Count - 1)
                                    For i As Integer = 0 To RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Count - 1
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Flags_Hour = b.ReadByte
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.Type = b.ReadByte
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_00 = b.ReadInt32
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_15 = b.ReadInt32
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_30 = b.ReadInt32
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_45 = b.ReadInt32
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.Type = b.ReadByte
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP1_00 = b.ReadInt32
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP1_15 = b.ReadInt32
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP1_30 = b.ReadInt32
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP1_45 = b.ReadInt32
                                        ' Outlets of type &HA (10) carry sixteen more Int32 values
                                        ' per entry, phase 2 then phase 3 for each energy, so a
                                        ' record takes 99 bytes instead of 35. This test must stay
                                        ' identical in this loader, the saver and Load_Consos, or
                                        ' every later field is misread.
                                        If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Type = &HA Then
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP2_00 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP2_15 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP2_30 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP2_45 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP2_00 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP2_15 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP2_30 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP2_45 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP3_00 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP3_15 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP3_30 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP3_45 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP3_00 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP3_15 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP3_30 = b.ReadInt32
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP3_45 = b.ReadInt32
                                        End If
                                    Next
                                End If
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Alerte_En = b.ReadBoolean
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Alerte_kWh = b.ReadDouble
                                ' Temperature accessory and button bindings exist from "GZrV2.5"
                                ' on. The hysteresis is forced to at least 1, and threshold
                                ' configuration values above 2 are reset to 0.
                                If version >= "GZrV2.5" Then
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_MAC = b.ReadUInt64
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Seuil_Haut = b.ReadInt16
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Hysteresis = b.ReadByte
                                    If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Hysteresis < 1 Then RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Hysteresis = 1
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Config_Seuil_Haut = b.ReadByte
                                    If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Config_Seuil_Haut > 2 Then RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Config_Seuil_Haut = 0
                                    ' The low threshold exists from "GZrV2.6" on. Older files
                                    ' derive it as the high threshold minus 5 (a high threshold of
                                    ' 25 gives 20), with threshold configuration 2 and button
                                    ' configuration 0.
                                    If version >= "GZrV2.6" Then
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Seuil_Bas = b.ReadInt16
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Config_Seuil_Bas = b.ReadByte
                                        If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Config_Seuil_Bas > 2 Then RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Config_Seuil_Bas = 0
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Button_Config = b.ReadByte
                                    Else
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Seuil_Bas = RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Seuil_Haut - 5
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Config_Seuil_Bas = 2
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Button_Config = 0
                                    End If
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Button1_MAC = b.ReadUInt64
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Button2_MAC = b.ReadUInt64
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Button3_MAC = b.ReadUInt64
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Button4_MAC = b.ReadUInt64
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Button5_MAC = b.ReadUInt64
                                    ' Three-phase settings exist from "GZrV2.8" on. For older
                                    ' files these two fields are not assigned here.
                                    If version >= "GZrV2.8" Then
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Triphase_Phase_Mode = b.ReadByte
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Triphase_Coil_Type = b.ReadByte
                                    End If

                                End If
                            Next
                            ' The location list follows the last outlet of the group. Outlets
                            ' refer to it through a 1-based Location_Index, as both CSV exports
                            ' show.
                            RGZ(ResNumGZ).Groups(GroupNumGZ).Nb_Location = b.ReadInt32
                            If RGZ(ResNumGZ).Groups(GroupNumGZ).Nb_Location > 0 Then
                                ReDim Preserve RGZ(ResNumGZ).Groups(GroupNumGZ).Location(RGZ(ResNumGZ).Groups(GroupNumGZ).Nb_Location - 1)
                                For locationGZ As Integer = 0 To RGZ(ResNumGZ).Groups(GroupNumGZ).Nb_Location - 1
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Location(locationGZ).Name = b.ReadString
                                Next
                            End If
                        End If
                    Next
                End If
                'Chargement des consos Energie en local
                Dim consos_Path As String = Folder_Files & "\MySelviVik\DlConsos\" & RGZ(ResNumGZ).Name & ".cfg"
                ' ConsosGZ serves as a scratch list. The count is reset so that Load_Consos
                ' appends this network's pending download from index 0; Load_Consos also deletes
                ' that file after reading it.
                ConsosGZ_Count = 0
                Load_Consos(consos_Path)

                ' Each downloaded record is merged into every outlet of this network with the same
                ' MAC and Type. An outlet matched by several records is merged once per record, in
                ' file order.
                If ConsosGZ_Count > 0 Then
                    For ZZ As Integer = 0 To ConsosGZ_Count - 1
                        If RGZ(ResNumGZ).Groups_Count = 0 Then Exit For
                        For GG As Integer = 0 To RGZ(ResNumGZ).Groups_Count - 1
                            If RGZ(ResNumGZ).Groups(GG).Priz_Count > 0 Then
                                For PP As Integer = 0 To RGZ(ResNumGZ).Groups(GG).Priz_Count - 1
                                    '---------------------------------------------
                                    '           test MAC adress
                                    '---------------------------------------------
                                    If RGZ(ResNumGZ).Groups(GG).Priz(PP).MAC = ConsosGZ(ZZ).MAC AndAlso RGZ(ResNumGZ).Groups(GG).Priz(PP).Type = ConsosGZ(ZZ).Type Then
                                        'on merge les données
                                        If ConsosGZ(ZZ).Conso_Count > 0 Then
                                            ' A newer download over a non-empty history extends
                                            ' the history by the number of hours between the two
                                            ' newest positions. Delta_quarter divides the
                                            ' quarter-hour difference by 60 / 15 = 4; for example,
                                            ' 1040 against 1000 gives 10 hours, so a 500-entry
                                            ' history grows to 510. The Double result is rounded
                                            ' when it is stored in the Integer.
                                            If ConsosGZ(ZZ).Conso_Last_GZDate > RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso_Last_GZDate AndAlso RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso_Count > 0 Then
                                                Dim Delta_quarter As Integer = (ConsosGZ(ZZ).Conso_Last_GZDate - RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso_Last_GZDate) / (60 / 15)
                                                Dim New_Conso_Count As Integer = RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso_Count + Delta_quarter
                                                ' The history is capped at 87840 hourly entries. For
                                                ' example, 87835 entries plus 10 new hours gives
                                                ' 87845, so Drop_Count is 5. The array is resized to
                                                ' 87840, and entries 0 to 87829 take the values from
                                                ' 5 to 87834, which discards the five oldest hours
                                                ' and frees the last 10 entries for the new ones.
                                                If New_Conso_Count > 87840 Then
                                                    Dim Drop_Count As Integer = New_Conso_Count - 87840
                                                    New_Conso_Count = 87840
                                                    ReDim Preserve RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso(New_Conso_Count - 1)
                                                    For X As Integer = 0 To New_Conso_Count - Delta_quarter - 1
                                                        RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso(X) = RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso(X + Drop_Count)
                                                    Next
                                                Else
                                                    ReDim Preserve RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso(New_Conso_Count - 1)
                                                End If
                                                ' The new hours start with no quarter flags set, so
                                                ' any hour the download does not cover stays empty
                                                ' rather than keeping values copied by ReDim
                                                ' Preserve.
                                                For C As Integer = New_Conso_Count - Delta_quarter To New_Conso_Count - 1
                                                    RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso(C).Flags_Hour = 0
                                                Next
                                                ' The download is copied newest first into the tail
                                                ' of the history. Download entry Count - 1 goes to
                                                ' the last history slot, the entry before it to the
                                                ' slot before, and so on backwards.
                                                If ConsosGZ(ZZ).Conso_Count > 0 Then
                                                    Dim Index_Cons As Integer = ConsosGZ(ZZ).Conso_Count - 1
                                                    For C As Integer = 0 To ConsosGZ(ZZ).Conso_Count - 1
                                                        ' Writes that would fall before slot 0 are skipped,
                                                        ' so a download longer than the history only fills
                                                        ' the history.
                                                        If New_Conso_Count - 1 - C >= 0 Then
                                                            RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso(New_Conso_Count - 1 - C) = ConsosGZ(ZZ).Conso(Index_Cons)
                                                            Index_Cons = Index_Cons - 1
                                                            If Index_Cons < 0 Then Index_Cons = 959
                                                        End If
                                                    Next
                                                End If
                                                ' The history now ends at the download's newest
                                                ' position, and the download's status replaces the
                                                ' outlet's.
                                                RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso_Count = New_Conso_Count
                                                RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso_Last_GZDate = ConsosGZ(ZZ).Conso_Last_GZDate
                                                RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso_Status = ConsosGZ(ZZ).Conso_Status
                                            Else
                                                If RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso_Count < ConsosGZ(ZZ).Conso_Count Then
                                                    ReDim Preserve RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso(ConsosGZ(ZZ).Conso_Count - 1)
                                                    RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso_Count = ConsosGZ(ZZ).Conso_Count
                                                End If
                                                If ConsosGZ(ZZ).Conso_Count > 0 Then
                                                    Dim Index_Cons As Integer = ConsosGZ(ZZ).Conso_Count - 1
                                                    For C As Integer = 0 To ConsosGZ(ZZ).Conso_Count - 1
                                                        If RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso_Count - C - 1 >= 0 Then
                                                            RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso(RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso_Count - C - 1) = ConsosGZ(ZZ).Conso(Index_Cons)
                                                            Index_Cons = Index_Cons - 1
                                                            If Index_Cons < 0 Then Index_Cons = 959
                                                        End If
                                                    Next
                                                End If
                                                RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso_Last_GZDate = ConsosGZ(ZZ).Conso_Last_GZDate
                                                RGZ(ResNumGZ).Groups(GG).Priz(PP).Conso_Status = ConsosGZ(ZZ).Conso_Status
                                            End If
                                        End If
                                    End If
                                    '----------------------------------------------------
                                Next
                            End If
                        Next
                    Next
                End If
                ' Only a fully parsed file is counted, which makes the slot filled above part of
                ' the list.
                RGZ_Count += 1
                Err_config_file = 0
            End If
            b.Close()
            fs.Close()
        Catch ex As Exception
            ' Any read error, including a truncated file, shows the exception text and leaves
            ' RGZ_Count unchanged.
            MsgBox("Module MGZ Load new config" & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        ' Codes 1 and 2 are reported only after the Try block, each with its localized message and
        ' the file path.
        If Err_config_file = 1 Then
            MsgBox(String.Format(LG_Res_File_Err1(LG_Sel), CFGfile), MsgBoxStyle.Exclamation)
        ElseIf Err_config_file = 2 Then
            MsgBox(String.Format(LG_Res_File_Err2(LG_Sel), CFGfile), MsgBoxStyle.Exclamation)
        ElseIf Err_config_file = 3 Then
            MsgBox(String.Format(LG_Res_File_Err3(LG_Sel), CFGfile), MsgBoxStyle.Exclamation)
        End If
    End Sub


    '****************************************************************
    '       Lecture Informations du fichier de Configuration
    '****************************************************************

    Public Sub Load_Old_Config_Reseaux()
        ' Legacy layout with every network in one Reseaux.cfg under Config, read only when the
        ' Network folder does not exist.
        If Not (Directory.Exists(Folder_Files & "\MySelviVik\Config\")) Then Exit Sub
        If Not (File.Exists(Folder_Files & "\MySelviVik\Config\Reseaux.cfg")) Then Exit Sub
        Try
            Dim fs As New System.IO.FileStream(Folder_Files & "\MySelviVik\Config\Reseaux.cfg", IO.FileMode.Open)
            Dim b As New System.IO.BinaryReader(fs)
            Try
                Dim version As String = b.ReadString
                ' Only "GZ-V" tags up to "GZ-V1.2" are read; for any other tag the Try is left
                ' early and RGZ stays as it was.
                If version.Substring(0, 4) <> "GZ-V" Then Exit Try
                If version > "GZ-V1.2" Then Exit Try
                ' ReDim without Preserve replaces the whole list, so the legacy file alone defines
                ' the networks. Fields introduced by later layouts, such as flags, energy types,
                ' accessories, outlet ids, firmware bytes and the mode parameter, are not assigned
                ' by this reader.
                RGZ_Count = b.ReadInt32
                If RGZ_Count = 0 Then Exit Try
                ReDim RGZ(RGZ_Count - 1)
                For ResNumGZ As Integer = 0 To RGZ_Count - 1
                    RGZ(ResNumGZ).Name = b.ReadString
                    RGZ(ResNumGZ).IP_Distante = b.ReadString
                    RGZ(ResNumGZ).Groups_Count = b.ReadInt32
                    If RGZ(ResNumGZ).Groups_Count > 0 Then
                        ReDim Preserve RGZ(ResNumGZ).Groups(RGZ(ResNumGZ).Groups_Count - 1)
                        For GroupNumGZ As Integer = 0 To RGZ(ResNumGZ).Groups_Count - 1
                            RGZ(ResNumGZ).Groups(GroupNumGZ).Name = b.ReadString
                            RGZ(ResNumGZ).Groups(GroupNumGZ).Date_modification = b.ReadInt64
                            RGZ(ResNumGZ).Groups(GroupNumGZ).IP = b.ReadString
                            RGZ(ResNumGZ).Groups(GroupNumGZ).Port = b.ReadInt32
                            RGZ(ResNumGZ).Groups(GroupNumGZ).RF_Canal = b.ReadInt32
                            ' The radio id exists from "GZ-V1.2" on; older files get 0.
                            If version >= "GZ-V1.2" Then
                                RGZ(ResNumGZ).Groups(GroupNumGZ).RF_ID = b.ReadInt32
                            Else
                                RGZ(ResNumGZ).Groups(GroupNumGZ).RF_ID = 0
                            End If
                            ' A placeholder Boolean, read and discarded as in the current layout.
                            Dim bidon As Boolean = b.ReadBoolean()
                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz_Count = b.ReadInt32
                            RGZ(ResNumGZ).Groups(GroupNumGZ).Report1_Index15mn = b.ReadInt32
                            RGZ(ResNumGZ).Groups(GroupNumGZ).Report2_Index15mn = b.ReadInt32
                            RGZ(ResNumGZ).Groups(GroupNumGZ).Param_Flags = b.ReadInt32
                            If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz_Count > 0 Then
                                ReDim Preserve RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz_Count - 1)
                                For PrizNumGZ As Integer = 0 To RGZ(ResNumGZ).Groups(GroupNumGZ).Priz_Count - 1
                                    ReDim Preserve RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Update(158)
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Name = b.ReadString
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Type = b.ReadInt32
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).MAC = b.ReadUInt64
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Group = b.ReadString
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Name = b.ReadString
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Params = b.ReadByte
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Category1 = b.ReadString
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Category2 = b.ReadString
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Category3 = b.ReadString
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Category4 = b.ReadString
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Param1 = b.ReadInt32
                                    ' In this layout the mode is a 4-byte integer, and no mode
                                    ' parameter follows it.
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).GZ_Mode = b.ReadInt32
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Default_Status = b.ReadInt32
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).RepeaterRF1_ind = b.ReadInt32
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time1 = b.ReadInt32
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time1_Default = b.ReadBoolean
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time2 = b.ReadInt32
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time2_Default = b.ReadBoolean
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Str_Free1 = b.ReadString
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).ID_Firmware = b.ReadString
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Location_Index = b.ReadInt32
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_Cfg = b.ReadBoolean
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_Calendar = b.ReadBoolean
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Start_Date = b.ReadInt64
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_LastAction_Date = b.ReadInt64
                                    For i As Integer = 0 To 158
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Update(i) = b.ReadBoolean
                                        If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Update(i) Then
                                            RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_Calendar = True
                                        End If
                                    Next
                                    ' The legacy history is a fixed block of 960 Int32 values,
                                    ' read in full whatever Conso_Count says. Each value is
                                    ' multiplied by the whole selected U_res entry (10 with 230
                                    ' gives 2300) and copied into the four quarter slots.
                                    ReDim Preserve RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(959)
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Count = b.ReadInt32
                                    RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Last_GZDate = b.ReadInt32
                                    For i As Integer = 0 To 959
                                        Dim v As Integer = b.ReadInt32
                                        v = v * U_res(RGZ_Params_Tension_Ind)
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Flags_Hour = &HF
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.Type = &H4
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_00 = v
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_15 = v
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_30 = v
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_45 = v
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.Type = &HFF
                                    Next
                                    ' The consumption alert exists from "GZ-V1.1" on. Older files
                                    ' get the alert switched off with a threshold of 1.
                                    If version >= "GZ-V1.1" Then
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Alerte_En = b.ReadBoolean
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Alerte_kWh = b.ReadDouble
                                    Else
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Alerte_En = False
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Alerte_kWh = 1
                                    End If
                                Next
                                RGZ(ResNumGZ).Groups(GroupNumGZ).Nb_Location = b.ReadInt32
                                If RGZ(ResNumGZ).Groups(GroupNumGZ).Nb_Location > 0 Then
                                    ReDim Preserve RGZ(ResNumGZ).Groups(GroupNumGZ).Location(RGZ(ResNumGZ).Groups(GroupNumGZ).Nb_Location - 1)
                                    For locationGZ As Integer = 0 To RGZ(ResNumGZ).Groups(GroupNumGZ).Nb_Location - 1
                                        RGZ(ResNumGZ).Groups(GroupNumGZ).Location(locationGZ).Name = b.ReadString
                                    Next
                                End If
                            End If
                        Next
                    End If
                Next
            Catch ex As Exception
                ' Any read error empties the list by setting the count to 0, even though part of
                ' RGZ was already filled.
                RGZ_Count = 0
            End Try
            b.Close()
            fs.Close()
        Catch ex As Exception
            RGZ_Count = 0
        End Try
    End Sub


    ''' <summary>
    ''' Writes each network in RGZ to Network\&lt;Name&gt;.cfg in the "GZrV3.01" layout, in exactly
    ''' the order Load_New_Config_Reseaux reads that version. It returns False at the first network
    ''' that fails, and later networks are then not written. It returns True otherwise, including
    ''' when there are no networks.
    ''' </summary>
    Public Function Save_Config_Reseaux() As Boolean
        ' Créer le répertoire s'il n'existe pas
        If Not (Directory.Exists(Folder_Files & "\MySelviVik\Network\")) Then
            ' A failure to create the folder is ignored here; the file creation below then fails,
            ' and that failure is reported.
            Try
                IO.Directory.CreateDirectory(Folder_Files & "\MySelviVik\Network\")
            Catch ex As Exception
            End Try
        End If
        ' With no networks, nothing is written and existing files in the folder are left as they
        ' are.
        If RGZ_Count > 0 Then
            Form_LoadConfig.Top = Form1.Top + 200
            Form_LoadConfig.Left = Form1.Left + 300
            Form_LoadConfig.Form_LoadConfig_Charg.Text = LG_SavingNetwork(LG_Sel)
            Form_LoadConfig.Load_FormConfig_Num_Res.Text = ""
            Form_LoadConfig.Pic_FormConfig_LogoMyGreenPriz.Name = ""
            Form_LoadConfig.Show()
            Form_LoadConfig.Pic_FormConfig_LogoMyGreenPriz.Visible = True
            Form_LoadConfig.Pic_FormConfig_LogoMyGreenPriz.Refresh()
            Form_LoadConfig.Form_LoadConfig_Charg.Refresh()
            Form_LoadConfig.Load_FormConfig_Num_Res.Text = String.Format(LG_LoadingNetworkCount(LG_Sel), 0, RGZ_Count)
            Form_LoadConfig.Load_FormConfig_Num_Res.Refresh()

            For ResNumGZ As Integer = 0 To RGZ_Count - 1
                Form_LoadConfig.BringToFront()
                Try
                    ' FileMode.Create truncates an existing file. The network name is used as the
                    ' file name, so two networks with the same name end up in one file holding the
                    ' later network's content.
                    Dim fs As New System.IO.FileStream(Folder_Files & "\MySelviVik\Network\" & RGZ(ResNumGZ).Name & ".cfg", IO.FileMode.Create)
                    Dim b As New System.IO.BinaryWriter(fs)

                    ' The "GZrV3.01" tag makes every version test in the loader take its newest
                    ' branch. Every field written below must therefore be read there in the same
                    ' order and with the same width.
                    b.Write("GZrV3.01")
                    b.Write(RGZ(ResNumGZ).Name)
                    b.Write(RGZ(ResNumGZ).IP_Distante)
                    ' BinaryWriter.Write picks its overload from each field's declared type, so
                    ' those types fix the byte widths. They must stay matched with the loader's
                    ' Read calls, for example ReadInt32 for the flags and both energy types.
                    b.Write(RGZ(ResNumGZ).Flags)
                    b.Write(RGZ(ResNumGZ).EnrgeyType1)
                    b.Write(RGZ(ResNumGZ).EnrgeyType2)
                    b.Write(RGZ(ResNumGZ).Groups_Count)
                    If RGZ(ResNumGZ).Groups_Count > 0 Then
                        For GroupNumGZ As Integer = 0 To RGZ(ResNumGZ).Groups_Count - 1
                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Name)
                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Date_modification)
                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).IP)
                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Port)
                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).RF_Canal)
                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).RF_ID)
                            ' A placeholder Boolean that the loader reads and discards.
                            b.Write(False)
                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz_Count)
                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Report1_Index15mn)
                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Report2_Index15mn)
                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Param_Flags)
                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).DRA_Site)
                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Param_Smartphone_EN)
                            ' An empty password is written as "#", which the loader turns back
                            ' into "".
                            If RGZ(ResNumGZ).Groups(GroupNumGZ).Param_Smartphone_Password = "" Then
                                b.Write("#")
                            Else
                                b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Param_Smartphone_Password)
                            End If
                            ' The accessory count is always written, even when it is 0, because
                            ' the loader reads it for tags from "GZrV2.5" on.
                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory_Count)

                            If RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory_Count > 0 Then
                                For AccessoryNumGZ As Integer = 0 To RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory_Count - 1
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).MAC)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).Type)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).Hi_Firmware)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).Lo_Firmware)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).ID_Firmware)
                                    If RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).Name = "" Then
                                        b.Write("#")
                                    Else
                                        b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Accessory(AccessoryNumGZ).Name)
                                    End If
                                Next
                            End If
                            ' With no outlets, neither outlet records nor the location count are
                            ' written; the loader mirrors this by reading Nb_Location only inside
                            ' its own outlet block.
                            If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz_Count > 0 Then
                                For PrizNumGZ As Integer = 0 To RGZ(ResNumGZ).Groups(GroupNumGZ).Priz_Count - 1
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Name)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Type)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).MAC)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Unic_ID)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Group)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Name)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Params)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Category1)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Category2)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Category3)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Category4)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Param1)
                                    ' GZ_Mode must serialise as one byte and Param_Mode as eight,
                                    ' because for this tag the loader reads them with ReadByte and
                                    ' then ReadInt64.
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).GZ_Mode)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Param_Mode)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Default_Status)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).RepeaterRF1_ind)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).RepeaterRF2_ind)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time1)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time1_Default)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time2)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time2_Default)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Str_Free1)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).ID_Firmware)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Hi_Firmware)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Lo_Firmware)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Location_Index)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_Cfg)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_Calendar)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_InfoGZ)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_CfgExt)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Memory_Clear)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Start_Date)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_LastAction_Date)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Order_Num)
                                    ' Exactly 159 flags are always written, the number the loader
                                    ' expects from "GZrV2.0" on.
                                    For i As Integer = 0 To 158
                                        b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Update(i))
                                    Next
                                    ' The count is written first, then exactly that many hourly
                                    ' records. The loader sizes its array from this count, so
                                    ' Conso must hold at least Conso_Count entries here.
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Count)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Last_GZDate)
                                    For i As Integer = 0 To RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Count - 1
                                        b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Flags_Hour)
                                        b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.Type)
                                        b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_00)
                                        b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_15)
                                        b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_30)
                                        b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP1_45)
                                        b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.Type)
                                        b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP1_00)
                                        b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP1_15)
                                        b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP1_30)
                                        b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP1_45)
                                        ' Type &HA records get the sixteen extra phase values,
                                        ' under the same type test used by the loader and by
                                        ' Load_Consos.
                                        If RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Type = &HA Then
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP2_00)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP2_15)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP2_30)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP2_45)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP2_00)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP2_15)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP2_30)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP2_45)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP3_00)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP3_15)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP3_30)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy1.ValueP3_45)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP3_00)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP3_15)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP3_30)
                                            b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso(i).Energy2.ValueP3_45)
                                        End If

                                    Next
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Alerte_En)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Conso_Alerte_kWh)
                                    ' Accessory and three-phase fields are always written. The
                                    ' loader reads them under its "GZrV2.5", "GZrV2.6" and
                                    ' "GZrV2.8" tests, all of which "GZrV3.01" passes.
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_MAC)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Seuil_Haut)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Hysteresis)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Config_Seuil_Haut)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Seuil_Bas)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Temperature_Config_Seuil_Bas)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Button_Config)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Button1_MAC)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Button2_MAC)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Button3_MAC)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Button4_MAC)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Accessory_Button5_MAC)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Triphase_Phase_Mode)
                                    b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Priz(PrizNumGZ).Triphase_Coil_Type)
                                Next
                                ' Location names are written only here, after the last outlet of
                                ' the group and inside the outlet block.
                                b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Nb_Location)
                                If RGZ(ResNumGZ).Groups(GroupNumGZ).Nb_Location > 0 Then
                                    For locationGZ As Integer = 0 To RGZ(ResNumGZ).Groups(GroupNumGZ).Nb_Location - 1
                                        b.Write(RGZ(ResNumGZ).Groups(GroupNumGZ).Location(locationGZ).Name)
                                    Next
                                End If
                            End If
                        Next
                    End If

                    b.Close()
                    fs.Close()
                Catch ex As Exception
                    ' The first network that fails shows the exception message and ends the save
                    ' with False.
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                    Return False
                End Try
                ' Progress text after each network, as a count of the networks written so far out
                ' of RGZ_Count.
                Form_LoadConfig.Load_FormConfig_Num_Res.Text = String.Format(LG_LoadingNetworkCount(LG_Sel), ResNumGZ + 1, RGZ_Count)
                Form_LoadConfig.Load_FormConfig_Num_Res.Refresh()
            Next
            Form_LoadConfig.Hide()
            Form_LoadConfig.Pic_FormConfig_LogoMyGreenPriz.Visible = False
        End If
        Return True
    End Function
    '****************************************************************
    '       Lecture Informations du fichier Preference
    '****************************************************************

    Public Sub Load_Config_Prefs()
        ' Preferences are optional: a missing folder or file leaves every preference at its
        ' current value.
        If Not (Directory.Exists(Folder_Files & "\MySelviVik\Config\")) Then Exit Sub
        If Not (File.Exists(Folder_Files & "\MySelviVik\Config\Preferences.cfg")) Then Exit Sub
        Try
            Dim fs As New System.IO.FileStream(Folder_Files & "\MySelviVik\Config\Preferences.cfg", IO.FileMode.Open)
            Dim b As New System.IO.BinaryReader(fs)
            Try
                ' Only the "GZ-V" prefix is checked. The remaining fields are read according to
                ' the version suffix, and each newer tag adds fields at the end.
                Dim version As String = b.ReadString
                If version.Substring(0, 4) <> "GZ-V" Then Exit Try
                RGZ_params = b.ReadInt32
                Dim a As Integer = b.ReadInt32
                ' A NumericUpDown throws when given a value outside its Minimum to Maximum range.
                ' Each stored value is therefore applied inside a Try with a fixed fallback; here
                ' an out-of-range warning delay becomes 10.
                Try
                    Form1.Num_CalExpirAvert.Value = a
                Catch ex As Exception
                    Form1.Num_CalExpirAvert.Value = 10
                End Try
                ' The voltage index also selects the U_res entry used when old consumption
                ' histories are converted while loading networks. An index the combo box rejects
                ' falls back to 7, for both the field and the control.
                RGZ_Params_Tension_Ind = b.ReadInt32
                Try
                    Form1.CB_TensionReseau.SelectedIndex = RGZ_Params_Tension_Ind
                Catch ex As Exception
                    RGZ_Params_Tension_Ind = 7
                    Form1.CB_TensionReseau.SelectedIndex = 7
                End Try
                ' An out-of-range tariff falls back to 0.14.
                Dim c As Double = b.ReadDouble
                Try
                    Form1.Num_Tarif_KWh.Value = c
                Catch ex As Exception
                    Form1.Num_Tarif_KWh.Value = 0.14D
                End Try
                ' ComboBox.FindString finds the first item that begins with the stored text,
                ' ignoring case. If nothing matches, no item is selected and the currency falls
                ' back to "€"; if one matches, only the selection is set here.
                Dim s As String = b.ReadString()
                Dim k As Integer = Form1.CB_Monnaie.FindString(s)
                If k < 0 Then
                    Form1.CB_Monnaie.SelectedIndex = -1
                    Prefs_Monnaie = "€"
                Else
                    Form1.CB_Monnaie.SelectedIndex = k
                End If
                ' The acknowledgement date exists from "GZ-V1.1" on; older files reset it to 0.
                If version >= "GZ-V1.1" Then
                    Prefs_AlerteConso_Date_Acq = b.ReadUInt32()
                Else
                    Prefs_AlerteConso_Date_Acq = 0
                End If
                ' The CO2 default exists from "GZ-V1.2" on and falls back to 0.085 when out of
                ' range. Older files only reset the acknowledgement date again.
                If version >= "GZ-V1.2" Then
                    c = b.ReadDouble
                    Try
                        Form1.Num_CO2_Defaut.Value = c
                    Catch ex As Exception
                        Form1.Num_CO2_Defaut.Value = 0.085D
                    End Try
                Else
                    Prefs_AlerteConso_Date_Acq = 0
                End If
                ' Automatic download settings exist from "GZ-V1.3" (mode and day) and "GZ-V1.4"
                ' (hour). Older files leave these fields unchanged.
                If version >= "GZ-V1.3" Then
                    Prefs_AutoDownload = b.ReadInt32
                    Prefs_AutoDownloadJour = b.ReadInt32
                End If
                If version >= "GZ-V1.4" Then
                    Prefs_AutoDownloadHeure = b.ReadInt32
                End If
                ' From "GZ-V1.5" on, the last U_res entry holds a user-set voltage. The value goes
                ' into U_res even when the control rejects it and shows 230 instead.
                If version >= "GZ-V1.5" Then
                    U_res(U_res.Length - 1) = b.ReadInt32
                    Try
                        Form1.Num_U_Res.Value = U_res(U_res.Length - 1)
                    Catch ex As Exception
                        Form1.Num_U_Res.Value = 230
                    End Try
                End If
            Catch ex As Exception
            End Try
            ' An error after the tag check leaves every field read so far at its new value and the
            ' rest unchanged.
            b.Close()
            fs.Close()
        Catch ex As Exception

        End Try
    End Sub
    '****************************************************************
    '       Sauvegarde des Informations du fichier Preference
    '****************************************************************
    Public Function Save_Config_Prefs() As Boolean
        If Not (Directory.Exists(Folder_Files & "\MySelviVik\Config\")) Then
            Try
                IO.Directory.CreateDirectory(Folder_Files & "\MySelviVik\Config\")
            Catch ex As Exception

            End Try
        End If
        ' Writes "GZ-V1.5", the newest tag Load_Config_Prefs handles, so every optional field is
        ' present. The fields must stay in the order the loader reads them.
        Try
            Dim fs As New System.IO.FileStream(Folder_Files & "\MySelviVik\Config\Preferences.cfg", IO.FileMode.Create)
            Dim b As New System.IO.BinaryWriter(fs)

            b.Write("GZ-V1.5")
            b.Write(RGZ_params)
            ' The control values are converted with CInt, which rounds, and with CDbl, so they
            ' match the ReadInt32 and ReadDouble calls used on load.
            b.Write(CInt(Form1.Num_CalExpirAvert.Value))
            b.Write(RGZ_Params_Tension_Ind)
            b.Write(CDbl(Form1.Num_Tarif_KWh.Value))
            ' The currency is stored as text and matched back by prefix when loading.
            b.Write(Prefs_Monnaie)
            b.Write(Prefs_AlerteConso_Date_Acq)
            b.Write(CDbl(Form1.Num_CO2_Defaut.Value))
            b.Write(Prefs_AutoDownload)
            b.Write(Prefs_AutoDownloadJour)
            b.Write(Prefs_AutoDownloadHeure)
            b.Write(U_res(U_res.Length - 1))
            b.Close()
            fs.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return (False)
        End Try
        Return (True)
    End Function

    '****************************************************************
    '               Saving default Calendar information
    '****************************************************************
    Public Function Save_Calendrier(ByVal FileName As String) As Boolean

        ' The result stays True unless one of the two Catch blocks below sets it to False.
        Save_Calendrier = True

        If Not (Directory.Exists(Folder_Files & "\MySelviVik\Calendar\")) Then
            Try
                IO.Directory.CreateDirectory(Folder_Files & "\MySelviVik\Calendar\")
            Catch ex As Exception

            End Try
        End If
        'calcul de la taille actuelle du calendrier défini
        Dim maxi_week As Integer = 0
        ' Finds the last week in use by scanning weeks downward from 158. The first cell with bit
        ' 0 set fixes maxi_week at w + 1, and the GoTo leaves all three loops at once. For
        ' example, if week 3 is the latest week with such a cell, 4 weeks are written.
        For w As Integer = 158 To 0 Step -1
            For d1 As Integer = 6 To 0 Step -1
                For d2 As Integer = 0 To 95
                    If (Calendar(w, d1, d2) And &H1) = &H1 Then
                        maxi_week = w + 1
                        GoTo Fin_Recherche
                    End If
                Next
            Next
        Next
Fin_Recherche:
        ' An empty calendar still writes one week, so the file always holds at least 7 × 96 cell
        ' values.
        If maxi_week = 0 Then maxi_week = 1
        Try
            Dim fs As New System.IO.FileStream(FileName, FileMode.Create)
            Dim bw As New System.IO.BinaryWriter(fs)
            Try
                ' Header order is: tag, start ticks, modification ticks, params, two work-hour
                ' integers, work-week value, week count. Lire_Calendrier and Load_Calendrier_Info
                ' read it back in this order, so Calendar_Params, Calendar_Work_Week and every
                ' Calendar cell must serialise as single bytes.
                bw.Write("GZ-V1.1")
                bw.Write(Calendar_DateDébut.Ticks)
                bw.Write(Calendar_DateModification.Ticks)
                bw.Write(Calendar_Params)
                bw.Write(Calendar_Work_Start)
                bw.Write(Calendar_Work_End)
                bw.Write(Calendar_Work_Week)
                ' Only weeks 0 to maxi_week - 1 are stored, at 7 × 96 = 672 values per week; 4
                ' weeks therefore give 2688 values.
                bw.Write(maxi_week)
                If maxi_week > 0 Then
                    For w As Integer = 0 To maxi_week - 1
                        For d1 As Integer = 0 To 6
                            For d2 As Integer = 0 To 95
                                bw.Write(Calendar(w, d1, d2))
                            Next
                        Next
                    Next
                End If
                ' "#" stands for no holiday file, and Lire_Calendrier turns it back into "".
                If Calendar_Holidays_FileName = "" Then
                    bw.Write("#")
                Else
                    bw.Write(Calendar_Holidays_FileName)
                End If
                ' The modified flag is cleared only after every write has succeeded.
                Calendar_Modified = False
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                Save_Calendrier = False
            End Try
            bw.Close()
            fs.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Save_Calendrier = False
        End Try
    End Function

    '****************************************************************
    '           Loading default Calendar date and week
    '****************************************************************
    Public Function Load_Calendrier_Info(ByVal FileName As String, ByRef date_Deb As Long, ByRef Week_Count As Integer, ByRef Params As Byte) As Boolean
        Dim date_Generation As Long
        Dim Holide_Params As Byte
        Dim tmp_int As Integer
        Dim version As String

        Load_Calendrier_Info = False
        If Not (File.Exists(FileName)) Then Exit Function
        Try
            Dim fs As New System.IO.FileStream(FileName, IO.FileMode.Open)
            Dim b As New System.IO.BinaryReader(fs)
            Try
                version = b.ReadString
                ' A wrong tag leaves the result False.
                If version.Substring(0, 4) <> "GZ-V" Then Exit Try
                date_Deb = b.ReadInt64
                date_Generation = b.ReadInt64
                Params = b.ReadByte
                ' These two integers are the work start and end written by Save_Calendrier, read
                ' here only to move past them.
                tmp_int = b.ReadInt32
                tmp_int = b.ReadInt32
                ' This byte sits where Save_Calendrier writes Calendar_Work_Week.
                Holide_Params = b.ReadByte
                Week_Count = b.ReadInt32
                Load_Calendrier_Info = True
            Catch ex As Exception
                ' Any read failure, including a header cut short, returns False.
                Return (False)
            End Try
            b.Close()
            fs.Close()
        Catch ex As Exception
            Return (False)
        End Try
    End Function

    '****************************************************************
    '       Reading a Calendar back, as Save_Calendrier writes it
    '****************************************************************
    Private Function Lire_Calendrier(ByVal FileName As String, ByVal Cal(,,) As Byte, ByRef Date_Deb As DateTime, ByRef Date_Modif As DateTime, ByRef Params As Byte, ByRef Work_Start As Integer, ByRef Work_End As Integer, ByRef Work_Week As Byte, ByRef Week_Count As Integer, ByRef Holidays As String) As Boolean
        Lire_Calendrier = False
        If Not (File.Exists(FileName)) Then Exit Function
        Try
            Using fs As New System.IO.FileStream(FileName, IO.FileMode.Open, FileAccess.Read), b As New System.IO.BinaryReader(fs)
                If b.ReadString.Substring(0, 4) <> "GZ-V" Then Exit Function
                Date_Deb = New DateTime(b.ReadInt64)
                Date_Modif = New DateTime(b.ReadInt64)
                Params = b.ReadByte
                Work_Start = b.ReadInt32
                Work_End = b.ReadInt32
                Work_Week = b.ReadByte
                Week_Count = b.ReadInt32
                ' The array reference is passed by value, so clearing and filling Cal changes the
                ' caller's array. Clearing first makes every week beyond Week_Count read as 0.
                Array.Clear(Cal, 0, Cal.Length)
                ' Week_Count comes from the file, so Cal needs at least that many weeks in its
                ' first dimension; otherwise the read throws and the function returns False.
                For w As Integer = 0 To Week_Count - 1
                    For d1 As Integer = 0 To 6
                        For d2 As Integer = 0 To 95
                            Cal(w, d1, d2) = b.ReadByte
                        Next
                    Next
                Next
                Holidays = b.ReadString
                If Holidays = "#" Then Holidays = ""
            End Using
            ' True only once the holiday name has been read, that is, once the whole file has
            ' parsed.
            Lire_Calendrier = True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Weeks elapsed from the calendar's first Monday to now, within the 159 weeks it holds.
    ''' </summary>
    Private Function Semaine_En_Cours(ByVal Date_Deb As DateTime) As Integer
        ' Fix truncates toward zero, and the result is then clamped to the range 0 to 158. For
        ' example, a start 20 days ago gives 20 / 7 = 2.86, so week 2, while a start in the future
        ' gives 0.
        Dim w As Integer = CInt(Fix((Date.Now - Date_Deb).TotalDays / 7))
        Return Math.Min(Math.Max(w, 0), 158)
    End Function

    ''' <summary>
    ''' Loads the calendar being edited; Calendar_Name then holds its path, as renaming expects.
    ''' </summary>
    Public Function Load_Calendrier(ByVal FileName As String) As Boolean
        Dim Week_Count As Integer
        Load_Calendrier = Lire_Calendrier(FileName, Calendar, Calendar_DateDébut, Calendar_DateModification, Calendar_Params, Calendar_Work_Start, Calendar_Work_End, Calendar_Work_Week, Week_Count, Calendar_Holidays_FileName)
        If Load_Calendrier Then
            ' Week indexes are 0-based, so the last stored week is Week_Count - 1.
            Calendar_WeekEnd = Week_Count - 1
            ' The last action date is the seventh day of the last stored week. With 4 weeks, that
            ' is start + 7 × 3 + 6 = start + 27 days.
            Calendar_DateLastAction = Calendar_DateDébut.AddDays(7 * Calendar_WeekEnd + 6)
            Calendar_WeekInProgress = Semaine_En_Cours(Calendar_DateDébut)
            ' The current date is the first day of the current week, so it moves in whole 7-day
            ' steps from the start date.
            Calendar_DateNow = Calendar_DateDébut.AddDays(7 * Calendar_WeekInProgress)
            Calendar_Name = FileName
            Calendar_Modified = False
        End If
    End Function

    ''' <summary>
    ''' Loads a calendar into the Calendar_Send globals for a synchronisation.
    ''' </summary>
    Public Function Load_Calendrier_For_Send(ByVal FileName As String) As Boolean
        ' Uses the same reader as Load_Calendrier, but fills the Calendar_Send set. Params, work
        ' hours, work week and holiday name are read into locals and then discarded.
        Dim Week_Count, Work_Start, Work_End As Integer
        Dim Params, Work_Week As Byte
        Dim Holidays As String = ""
        Load_Calendrier_For_Send = Lire_Calendrier(FileName, Calendar_Send, Calendar_Send_DateDébut, Calendar_Send_DateModification, Params, Work_Start, Work_End, Work_Week, Week_Count, Holidays)
        If Load_Calendrier_For_Send Then
            Calendar_Send_WeekEnd = Week_Count - 1
            Calendar_Send_DateLastAction = Calendar_Send_DateDébut.AddDays(7 * Calendar_Send_WeekEnd + 6)
            Calendar_Send_WeekInProgress = Semaine_En_Cours(Calendar_Send_DateDébut)
            Calendar_Send_DateNow = Calendar_Send_DateDébut.AddDays(7 * Calendar_Send_WeekInProgress)
        End If
    End Function

    '****************************************************************
    '       Lecture Informations du fichier Categories
    '               Version 1.0
    '****************************************************************
    Public Sub Load_Catégories()

        ' Categories are optional: a missing folder or file leaves the current tree as it is.
        If Not (Directory.Exists(Folder_Files & "\MySelviVik\Config\")) Then Exit Sub
        If Not (File.Exists(Folder_Files & "\MySelviVik\Config\Categories.cfg")) Then Exit Sub
        Try
            Dim fs As New System.IO.FileStream(Folder_Files & "\MySelviVik\Config\Categories.cfg", IO.FileMode.Open)
            Dim b As New System.IO.BinaryReader(fs)
            Try
                Dim version As String = b.ReadString
                If version.Substring(0, 4) <> "GZ-V" Then Exit Try
                ' The first Boolean sets the form checkbox directly.
                Form1.Check_Conso_Categories.Checked = b.ReadBoolean()
                Categories_NoDef_Checked = b.ReadBoolean()
                ' Three-level tree. The level-1 count is read as Int32 and the level-2 and level-3
                ' counts as UInt32, so Save_Catégories must write those fields with the same
                ' widths.
                Categories_count = b.ReadInt32()
                If Categories_count > 0 Then
                    ' ReDim without Preserve replaces the whole tree with the one in the file.
                    ReDim Categories(Categories_count - 1)
                    For objNumCat1 As Integer = 0 To Categories_count - 1
                        Categories(objNumCat1).Cat1_Name = b.ReadString()
                        Categories(objNumCat1).Cat1_Checked = b.ReadBoolean()
                        Categories(objNumCat1).Cat2_Count = b.ReadUInt32()
                        If Categories(objNumCat1).Cat2_Count > 0 Then
                            ReDim Categories(objNumCat1).Cat2(Categories(objNumCat1).Cat2_Count - 1)
                            For objNumCat2 As Integer = 0 To Categories(objNumCat1).Cat2_Count - 1
                                Categories(objNumCat1).Cat2(objNumCat2).Cat2_Name = b.ReadString()
                                Categories(objNumCat1).Cat2(objNumCat2).Cat2_Checked = b.ReadBoolean()
                                Categories(objNumCat1).Cat2(objNumCat2).Cat3_Count = b.ReadUInt32()
                                If Categories(objNumCat1).Cat2(objNumCat2).Cat3_Count > 0 Then
                                    ReDim Categories(objNumCat1).Cat2(objNumCat2).Cat3(Categories(objNumCat1).Cat2(objNumCat2).Cat3_Count - 1)
                                    For objNumCat3 As Integer = 0 To Categories(objNumCat1).Cat2(objNumCat2).Cat3_Count - 1
                                        Categories(objNumCat1).Cat2(objNumCat2).Cat3(objNumCat3).Cat3_Name = b.ReadString()
                                        Categories(objNumCat1).Cat2(objNumCat2).Cat3(objNumCat3).Cat3_Checked = b.ReadBoolean()
                                    Next
                                End If
                            Next
                        End If
                    Next
                End If
            Catch ex As Exception
                RGZ_Count = 0
            End Try
            b.Close()
            fs.Close()
        Catch ex As Exception
            RGZ_Count = 0
        End Try
    End Sub

    '****************************************************************
    '       Sauvegarde des Informations du fichier Categories
    '****************************************************************
    Public Function Save_Catégories() As Boolean
        If Not (Directory.Exists(Folder_Files & "\MySelviVik\Config\")) Then
            Try
                IO.Directory.CreateDirectory(Folder_Files & "\MySelviVik\Config\")
            Catch ex As Exception
            End Try
        End If
        Try
            Dim fs As New System.IO.FileStream(Folder_Files & "\MySelviVik\Config\Categories.cfg", IO.FileMode.Create)
            Dim b As New System.IO.BinaryWriter(fs)

            ' The loader checks only the "GZ-V" prefix of this tag. Everything after it is written
            ' in exactly the order Load_Catégories reads.
            b.Write("GZ-V1.0")
            b.Write(Form1.Check_Conso_Categories.Checked)
            b.Write(Categories_NoDef_Checked)
            b.Write(Categories_count)
            If Categories_count > 0 Then
                For objNumCat1 As Integer = 0 To Categories_count - 1
                    b.Write(Categories(objNumCat1).Cat1_Name)
                    b.Write(Categories(objNumCat1).Cat1_Checked)
                    ' Cat2_Count and Cat3_Count must keep a four-byte unsigned type, because
                    ' Load_Catégories reads them with ReadUInt32.
                    b.Write(Categories(objNumCat1).Cat2_Count)
                    If Categories(objNumCat1).Cat2_Count > 0 Then
                        For objNumCat2 As Integer = 0 To Categories(objNumCat1).Cat2_Count - 1
                            b.Write(Categories(objNumCat1).Cat2(objNumCat2).Cat2_Name)
                            b.Write(Categories(objNumCat1).Cat2(objNumCat2).Cat2_Checked)
                            b.Write(Categories(objNumCat1).Cat2(objNumCat2).Cat3_Count)
                            If Categories(objNumCat1).Cat2(objNumCat2).Cat3_Count > 0 Then
                                For objNumCat3 As Integer = 0 To Categories(objNumCat1).Cat2(objNumCat2).Cat3_Count - 1
                                    b.Write(Categories(objNumCat1).Cat2(objNumCat2).Cat3(objNumCat3).Cat3_Name)
                                    b.Write(Categories(objNumCat1).Cat2(objNumCat2).Cat3(objNumCat3).Cat3_Checked)
                                Next
                            End If

                        Next
                    End If
                Next
            End If
            b.Close()
            fs.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return (False)
        End Try
        Return (True)
    End Function

    '****************************************************************
    '       Verifie la présence d'une clé USB d'achivage
    '****************************************************************
    Public Function CleUSB_presente(ByVal Folder_Name As String) As String
        ' Returns the first ready removable drive that has Folder_Name at its root, as a path with
        ' a trailing backslash. DriveInfo.Name already ends in a backslash, so "E:\" and "Backup"
        ' give "E:\Backup\". Returns "" when no drive matches.
        Dim lecteurs() As DriveInfo
        lecteurs = DriveInfo.GetDrives()
        For Each lecteur As DriveInfo In lecteurs
            If lecteur.IsReady AndAlso lecteur.DriveType = DriveType.Removable Then
                If Directory.Exists(lecteur.Name & Folder_Name) Then
                    Return (lecteur.Name & Folder_Name & "\")
                End If
            End If
        Next
        Return ""
    End Function
    '****************************************************************
    '       Lecture Informations du fichier Users
    '               Version 1.0
    '****************************************************************
    Public Sub Load_Users()

        ' A missing Config folder leaves Nb_Users untouched, while a missing file resets it to 0.
        If Not (Directory.Exists(Folder_Files & "\MySelviVik\Config\")) Then Exit Sub
        Nb_Users = 0
        If Not (File.Exists(Folder_Files & "\MySelviVik\Config\MGZU.cfg")) Then Exit Sub

        Try
            Dim fs As New System.IO.FileStream(Folder_Files & "\MySelviVik\Config\MGZU.cfg", IO.FileMode.Open)
            Dim b As New System.IO.BinaryReader(fs)
            Try
                Dim version As String = b.ReadString
                ' The tag is checked on its first six characters; a shorter tag throws, and the
                ' Catch resets Nb_Users to 0.
                If version.Substring(0, 6) <> "MGZU-V" Then Exit Try
                Nb_Users = b.ReadInt32()
                If Nb_Users > 0 Then
                    ReDim Users(Nb_Users - 1)
                    For objNumCat1 As Integer = 0 To Nb_Users - 1
                        ' Seven fields per user, in the same order Save_Users writes them.
                        Users(objNumCat1).User_Password = b.ReadString()
                        Users(objNumCat1).login = b.ReadString()
                        Users(objNumCat1).Mail_address = b.ReadString()
                        Users(objNumCat1).Mail_PassWord = b.ReadString()
                        Users(objNumCat1).Mail_smtp = b.ReadString()
                        Users(objNumCat1).Mail_UserName = b.ReadString()
                        Users(objNumCat1).Privilege = b.ReadInt32()
                    Next
                End If
            Catch ex As Exception
                Nb_Users = 0
            End Try
            b.Close()
            fs.Close()
        Catch ex As Exception
            Nb_Users = 0
        End Try
    End Sub

    '****************************************************************
    '       Sauvegarde des Informations du fichier Users
    '****************************************************************
    Public Sub Save_Users()
        If Not (Directory.Exists(Folder_Files & "\MySelviVik\Config\")) Then
            Try
                IO.Directory.CreateDirectory(Folder_Files & "\MySelviVik\Config\")
            Catch ex As Exception
            End Try
        End If
        ' Errors while writing are swallowed, so a failed save is not signalled to the caller.
        Try
            Dim fs As New System.IO.FileStream(Folder_Files & "\MySelviVik\Config\MGZU.cfg", IO.FileMode.Create)
            Dim b As New System.IO.BinaryWriter(fs)

            ' The tag starts with the six characters Load_Users checks, followed by the user count
            ' and then seven fields per user.
            b.Write("MGZU-V1.0")
            b.Write(Nb_Users)
            If Nb_Users > 0 Then
                For objNumCat1 As Integer = 0 To Nb_Users - 1
                    b.Write(Users(objNumCat1).User_Password)
                    b.Write(Users(objNumCat1).login)
                    b.Write(Users(objNumCat1).Mail_address)
                    b.Write(Users(objNumCat1).Mail_PassWord)
                    b.Write(Users(objNumCat1).Mail_smtp)
                    b.Write(Users(objNumCat1).Mail_UserName)
                    b.Write(Users(objNumCat1).Privilege)
                Next
            End If
            b.Close()
            fs.Close()
        Catch ex As Exception
        End Try
    End Sub

    '****************************************************************
    '      Save conso Energie
    '****************************************************************
    Public Sub Save_Conso_Csv(ByVal NomFichier As String)
        ' Date0 is the epoch of the quarter-hour positions stored in Conso_Last_GZDate. date1 is
        ' today at 23:00, the hour the export walks back from.
        Dim Date0 As DateTime = New DateTime(2001, 1, 1)
        Dim now_date As DateTime = DateTime.Now
        Dim date1 As DateTime = New DateTime(now_date.Year, now_date.Month, now_date.Day, 23, 0, 0, 0)
        ' This TimeSpan is one whole day; each output row moves the date back by it.
        Dim demijour As New TimeSpan(1, 0, 0, 0, 0)
        Try
            ' False overwrites any existing file, and Encoding.Default writes in the system's ANSI
            ' code page.
            Dim SW As New StreamWriter(NomFichier, False, System.Text.Encoding.Default)
            Try
                SW.WriteLine("MySelviVik")
                SW.WriteLine(Version1)
                SW.WriteLine(LG_CSV_Header_Kwatt(LG_Sel))
                SW.WriteLine(LG_CSV_Header3(LG_Sel))
                SW.WriteLine("")
                SW.WriteLine("")

                ' The first pass builds the six header rows, with one column per outlet of network
                ' ResGZConso_sel. It also counts how many day rows the longest outlet history
                ' needs.
                Dim nbr_Col = 0
                Dim maxi_conso_count As Integer = 0
                ' Each header row starts with ";;;" so that outlet columns line up behind the row
                ' number, day name and date columns of the data rows.
                Dim TypeStr As String = ";;;"
                Dim MACstr As String = ";;;"
                Dim Loc_str As String = ";;;"
                Dim Cat1_str As String = ";;;"
                Dim Cat2_str As String = ";;;"
                Dim Cat3_str As String = ";;;"
                Dim MACstr_Help As String = LG_ExportConso(LG_Sel)
                For G As Integer = 0 To RGZ(ResGZConso_sel).Groups_Count - 1
                    If RGZ(ResGZConso_sel).Groups(G).Priz_Count > 0 Then
                        For P As Integer = 0 To RGZ(ResGZConso_sel).Groups(G).Priz_Count - 1
                            TypeStr = TypeStr & RGZ(ResGZConso_sel).Groups(G).Name & ";"
                            MACstr = MACstr & RGZ(ResGZConso_sel).Groups(G).Priz(P).Name & ";"
                            ' Location_Index is 1-based, so 0 leaves the location cell empty.
                            If RGZ(ResGZConso_sel).Groups(G).Priz(P).Location_Index > 0 Then
                                Loc_str = Loc_str & RGZ(ResGZConso_sel).Groups(G).Location(RGZ(ResGZConso_sel).Groups(G).Priz(P).Location_Index - 1).Name
                            End If
                            Loc_str = Loc_str & ";"
                            Cat1_str = Cat1_str & RGZ(ResGZConso_sel).Groups(G).Priz(P).Category1 & ";"
                            Cat2_str = Cat2_str & RGZ(ResGZConso_sel).Groups(G).Priz(P).Category2 & ";"
                            Cat3_str = Cat3_str & RGZ(ResGZConso_sel).Groups(G).Priz(P).Category3 & ";"
                            ' The MAC is written in hexadecimal after a "#"; for example, a MAC of
                            ' 255 gives "#FF".
                            MACstr_Help = MACstr_Help & String.Format("#{0:X};", RGZ(ResGZConso_sel).Groups(G).Priz(P).MAC)
                            Dim consoL As Integer = 0
                            nbr_Col = nbr_Col + 1
                            ' The walk steps back one hour per iteration from today's 23:00,
                            ' lowering delta15 by 4 quarters each time. When delta15 reaches
                            ' date_conso, the outlet's newest unread entry belongs to that hour,
                            ' so i and date_conso move back one entry. j counts the 24 hours of a
                            ' day and closes a day row when it goes below 0, while il bounds the
                            ' walk to 87840 hours.
                            Dim date_conso As Integer = RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso_Last_GZDate
                            Dim j As Integer = 23
                            Dim delta15 As Integer = ((date1.Ticks - Date0.Ticks) / (15 * 60 * 10000000.0))
                            Dim i As Integer = RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso_Count - 1
                            Dim il As Integer = 87839
                            Dim fini As Boolean = False
                            While True
                                ' Matching uses exact equality, so entries are consumed only when
                                ' Conso_Last_GZDate equals today's 23:00 position minus a multiple
                                ' of 4.
                                If delta15 = date_conso Then
                                    date_conso = date_conso - 4
                                    i = i - 1
                                    If i < 0 Then fini = True
                                End If
                                delta15 = delta15 - 4
                                il = il - 1
                                j = j - 1
                                ' Running out of entries (fini) also closes the current day row,
                                ' even a partial one. An outlet whose history ends mid-day still
                                ' counts that day.
                                If j < 0 Or fini Then
                                    j = 23
                                    consoL = consoL + 1
                                End If
                                If il < 0 Or fini Then Exit While
                            End While
                            ' maxi_conso_count ends as the largest number of day rows any outlet
                            ' needs; for example, 3 when one outlet needs 2 and another 3.
                            If consoL > maxi_conso_count Then maxi_conso_count = consoL
                        Next
                    End If
                Next
                SW.WriteLine(TypeStr)
                SW.WriteLine(MACstr)
                SW.WriteLine(Loc_str)
                SW.WriteLine(Cat1_str)
                SW.WriteLine(Cat2_str)
                SW.WriteLine(Cat3_str)
                SW.WriteLine(MACstr_Help)

                ' One column per outlet and one row per day. Every used cell starts at -1, which
                ' the writer prints as an empty field, so outlets with shorter histories leave
                ' blanks below their last day.
                Dim TabConso(nbr_Col, maxi_conso_count) As Double
                For jou As Integer = 0 To maxi_conso_count - 1
                    For priz As Integer = 0 To nbr_Col - 1
                        TabConso(priz, jou) = -1
                    Next
                Next
                Dim nbr_Col2 = 0
                Dim Energy As Double
                Dim x As Integer
                ' The second pass repeats the same walk for each outlet. It sums the hourly
                ' energies into the current day and stores the total in TabConso each time a day
                ' row closes.
                For G As Integer = 0 To RGZ(ResGZConso_sel).Groups_Count - 1
                    If RGZ(ResGZConso_sel).Groups(G).Priz_Count > 0 Then
                        For P As Integer = 0 To RGZ(ResGZConso_sel).Groups(G).Priz_Count - 1
                            x = 0
                            Dim date_conso As Integer = RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso_Last_GZDate
                            Dim j As Integer = 23
                            Energy = 0
                            Dim delta15 As Integer = ((date1.Ticks - Date0.Ticks) / (15 * 60 * 10000000.0))
                            Dim i As Integer = RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso_Count - 1
                            ' Outlets with no history keep all their cells at -1 and print as
                            ' empty columns.
                            If i >= 0 Then
                                Dim il As Integer = 87839
                                Dim fini As Boolean = False
                                If i >= 0 Then
                                    While True
                                        If delta15 = date_conso Then

                                            Dim hr As Byte = RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Flags_Hour
                                            Dim energy_j As Double = 0
                                            ' The low four bits of Flags_Hour mark which quarter
                                            ' values are valid, bit 0 for :00 up to bit 3 for :45.
                                            ' Only those quarters are summed, each divided by
                                            ' 1000. For example, flags &H5 with :00 = 2000 and :30
                                            ' = 3000 add 2 + 3 = 5.
                                            If (hr And &HF) > 0 Then
                                                ' Type 10 outlets also add phase 2 when
                                                ' Triphase_Phase_Mode is at least 1, and phase 3
                                                ' when it is at least 2. In both branches only
                                                ' Energy1 values are summed.
                                                If RGZ(ResGZConso_sel).Groups(G).Priz(P).Type <> 10 Then
                                                    If (hr And 1) = 1 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_00 / 1000
                                                    If (hr And 2) = 2 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_15 / 1000
                                                    If (hr And 4) = 4 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_30 / 1000
                                                    If (hr And 8) = 8 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_45 / 1000
                                                Else
                                                    If (hr And 1) = 1 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_00 / 1000
                                                    If (hr And 2) = 2 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_15 / 1000
                                                    If (hr And 4) = 4 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_30 / 1000
                                                    If (hr And 8) = 8 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_45 / 1000
                                                    If RGZ(ResGZConso_sel).Groups(G).Priz(P).Triphase_Phase_Mode >= 1 Then
                                                        If (hr And 1) = 1 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP2_00 / 1000
                                                        If (hr And 2) = 2 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP2_15 / 1000
                                                        If (hr And 4) = 4 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP2_30 / 1000
                                                        If (hr And 8) = 8 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP2_45 / 1000
                                                    End If
                                                    If RGZ(ResGZConso_sel).Groups(G).Priz(P).Triphase_Phase_Mode >= 2 Then
                                                        If (hr And 1) = 1 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP3_00 / 1000
                                                        If (hr And 2) = 2 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP3_15 / 1000
                                                        If (hr And 4) = 4 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP3_30 / 1000
                                                        If (hr And 8) = 8 Then energy_j = energy_j + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP3_45 / 1000
                                                    End If
                                                End If
                                            End If

                                            ' Hours between today's 23:00 and the outlet's newest
                                            ' entry add nothing, so the first day row can hold 0
                                            ' rather than a blank.
                                            Energy = Energy + energy_j
                                            date_conso = date_conso - 4
                                            i = i - 1
                                            If i < 0 Then fini = True
                                        End If
                                        delta15 = delta15 - 4
                                        il = il - 1
                                        j = j - 1
                                        ' The day total lands in row x; rows run from today
                                        ' backwards, one per day.
                                        If j < 0 Or fini Then
                                            j = 23
                                            TabConso(nbr_Col2, x) = Energy
                                            x = x + 1
                                            Energy = 0
                                        End If
                                        If il < 0 Or fini Then Exit While
                                    End While
                                End If
                            End If
                            nbr_Col2 = nbr_Col2 + 1
                        Next
                    End If
                Next

                Dim d As DateTime = now_date
                ' Each data row holds the row number, the localized day name and the formatted
                ' date with spaces turned into zeros, then one value per outlet. Day totals are
                ' divided by 1000 once more and printed with three decimals; four flagged quarters
                ' of 250000 give 1000 in TabConso and "1.000" in the file.
                For x = 0 To maxi_conso_count - 1
                    Dim linestr As String = (x + 1).ToString
                    linestr = linestr & ";" & LG_DayOfWeek(LG_Sel, d.DayOfWeek)
                    linestr = linestr & ";" & String.Format(Lg_Format_Date(LG_Sel), d.Day, d.Month, d.Year).Replace(" ", "0")
                    For P As Integer = 0 To nbr_Col - 1
                        If TabConso(P, x) >= 0 Then
                            linestr = linestr & String.Format(";{0:0.000}", (TabConso(P, x) / 1000))
                        Else
                            linestr = linestr & ";"
                        End If
                    Next
                    SW.WriteLine(linestr)
                    ' The date moves back one day per row, matching the day rows of the walk that
                    ' start from today.
                    d = d.Subtract(demijour)
                Next
            Catch ex As Exception

            End Try
            ' Errors while writing are swallowed by the inner Catch, so the file is closed with
            ' whatever rows were written.
            SW.Close()
        Catch ex As Exception

        End Try
    End Sub

    '****************************************************************
    '      Save conso Energie (Heures)
    '****************************************************************
    Public Sub Save_Conso_Csv_Heures(ByVal NomFichier As String)
        ' Same two-pass layout as Save_Conso_Csv, but with one row per hour: the first pass counts
        ' day rows, and every day becomes 24 rows.
        Dim Date0 As DateTime = New DateTime(2001, 1, 1)
        Dim now_date As DateTime = DateTime.Now
        Dim date1 As DateTime = New DateTime(now_date.Year, now_date.Month, now_date.Day, 23, 0, 0, 0)
        Dim demijour As New TimeSpan(1, 0, 0, 0, 0)
        Try
            Dim SW As New StreamWriter(NomFichier, False, System.Text.Encoding.Default)
            Try
                SW.WriteLine("MySelviVik")
                SW.WriteLine(Version1)
                SW.WriteLine(LG_CSV_Header_Watt(LG_Sel))
                SW.WriteLine(LG_CSV_Header2(LG_Sel))
                SW.WriteLine("")
                SW.WriteLine("")

                Dim nbr_Col = 0
                Dim maxi_conso_count As Integer = 0
                Dim maxi_conso_count2 As Integer = 0
                Dim TypeStr As String = ";;;"
                Dim MACstr As String = ";;;"
                Dim Loc_str As String = ";;;"
                Dim Cat1_str As String = ";;;"
                Dim Cat2_str As String = ";;;"
                Dim Cat3_str As String = ";;;"
                Dim MACstr_Help As String = LG_ExportConso(LG_Sel)
                For G As Integer = 0 To RGZ(ResGZConso_sel).Groups_Count - 1
                    If RGZ(ResGZConso_sel).Groups(G).Priz_Count > 0 Then
                        For P As Integer = 0 To RGZ(ResGZConso_sel).Groups(G).Priz_Count - 1
                            TypeStr = TypeStr & RGZ(ResGZConso_sel).Groups(G).Name & ";"
                            MACstr = MACstr & RGZ(ResGZConso_sel).Groups(G).Priz(P).Name & ";"
                            If RGZ(ResGZConso_sel).Groups(G).Priz(P).Location_Index > 0 Then
                                Loc_str = Loc_str & RGZ(ResGZConso_sel).Groups(G).Location(RGZ(ResGZConso_sel).Groups(G).Priz(P).Location_Index - 1).Name
                            End If
                            Loc_str = Loc_str & ";"
                            Cat1_str = Cat1_str & RGZ(ResGZConso_sel).Groups(G).Priz(P).Category1 & ";"
                            Cat2_str = Cat2_str & RGZ(ResGZConso_sel).Groups(G).Priz(P).Category2 & ";"
                            Cat3_str = Cat3_str & RGZ(ResGZConso_sel).Groups(G).Priz(P).Category3 & ";"
                            MACstr_Help = MACstr_Help & String.Format("#{0:X};", RGZ(ResGZConso_sel).Groups(G).Priz(P).MAC)
                            Dim consoL As Integer = 0
                            nbr_Col = nbr_Col + 1
                            Dim date_conso As Integer = RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso_Last_GZDate
                            Dim j As Integer = 23
                            Dim delta15 As Integer = ((date1.Ticks - Date0.Ticks) / (15 * 60 * 10000000.0))
                            Dim i As Integer = RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso_Count - 1
                            ' This first pass is bounded by CSV_MAX_HOURS instead of 87839 hours,
                            ' so it counts at most about 667 day rows.
                            Dim il As Integer = CSV_MAX_HOURS
                            Dim fini As Boolean = False
                            While True
                                If delta15 = date_conso Then
                                    date_conso = date_conso - 4
                                    i = i - 1
                                    If i < 0 Then fini = True
                                End If
                                delta15 = delta15 - 4
                                il = il - 1
                                j = j - 1
                                If j < 0 Or fini Then
                                    j = 23
                                    consoL = consoL + 1
                                End If
                                If il < 0 Or fini Then Exit While
                            End While
                            If consoL > maxi_conso_count Then maxi_conso_count = consoL
                        Next
                    End If
                Next
                SW.WriteLine(TypeStr)
                SW.WriteLine(MACstr)
                SW.WriteLine(Loc_str)
                SW.WriteLine(Cat1_str)
                SW.WriteLine(Cat2_str)
                SW.WriteLine(Cat3_str)
                SW.WriteLine(MACstr_Help)

                ' The row count is the number of day rows × 24; for example, 3 days give 72 hour
                ' rows.
                maxi_conso_count2 = maxi_conso_count * 24
                Dim TabConso(nbr_Col, maxi_conso_count2) As Double
                For jou As Integer = 0 To maxi_conso_count2 - 1
                    For priz As Integer = 0 To nbr_Col - 1
                        TabConso(priz, jou) = -1
                    Next
                Next
                Dim nbr_Col2 = 0
                Dim Energy As Double
                Dim x As Integer
                For G As Integer = 0 To RGZ(ResGZConso_sel).Groups_Count - 1
                    If RGZ(ResGZConso_sel).Groups(G).Priz_Count > 0 Then
                        For P As Integer = 0 To RGZ(ResGZConso_sel).Groups(G).Priz_Count - 1
                            x = 0
                            Dim date_conso As Integer = RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso_Last_GZDate
                            Dim delta15 As Integer = ((date1.Ticks - Date0.Ticks) / (15 * 60 * 10000000.0))
                            Dim i As Integer = RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso_Count - 1
                            If i >= 0 Then
                                ' The walk is capped at CSV_MAX_HOURS here as well, which keeps it
                                ' within the rows counted by the first pass.
                                Dim il As Integer = 87839
                                If il > CSV_MAX_HOURS Then il = CSV_MAX_HOURS
                                Dim fini As Boolean = False
                                If i >= 0 Then
                                    While True
                                        ' Energy restarts at 0 every hour. An hour without a
                                        ' matching entry is stored as 0, not as a blank.
                                        Energy = 0
                                        If delta15 = date_conso Then
                                            Dim hr As Byte = RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Flags_Hour
                                            If (hr And &HF) > 0 Then
                                                If RGZ(ResGZConso_sel).Groups(G).Priz(P).Type <> 10 Then
                                                    If (hr And 1) = 1 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_00 / 1000
                                                    If (hr And 2) = 2 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_15 / 1000
                                                    If (hr And 4) = 4 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_30 / 1000
                                                    If (hr And 8) = 8 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_45 / 1000
                                                Else
                                                    If (hr And 1) = 1 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_00 / 1000
                                                    If (hr And 2) = 2 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_15 / 1000
                                                    If (hr And 4) = 4 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_30 / 1000
                                                    If (hr And 8) = 8 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP1_45 / 1000
                                                    If RGZ(ResGZConso_sel).Groups(G).Priz(P).Triphase_Phase_Mode >= 1 Then
                                                        If (hr And 1) = 1 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP2_00 / 1000
                                                        If (hr And 2) = 2 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP2_15 / 1000
                                                        If (hr And 4) = 4 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP2_30 / 1000
                                                        If (hr And 8) = 8 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP2_45 / 1000
                                                    End If
                                                    If RGZ(ResGZConso_sel).Groups(G).Priz(P).Triphase_Phase_Mode >= 2 Then
                                                        If (hr And 1) = 1 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP3_00 / 1000
                                                        If (hr And 2) = 2 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP3_15 / 1000
                                                        If (hr And 4) = 4 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP3_30 / 1000
                                                        If (hr And 8) = 8 Then Energy = Energy + RGZ(ResGZConso_sel).Groups(G).Priz(P).Conso(i).Energy1.ValueP3_45 / 1000
                                                    End If
                                                End If
                                            End If
                                            date_conso = date_conso - 4
                                            i = i - 1
                                            If i < 0 Then fini = True
                                        End If
                                        delta15 = delta15 - 4
                                        il = il - 1
                                        Try
                                            ' One cell per hour, in row x. Writing past the last
                                            ' row throws, and the Catch turns that into the end of
                                            ' this outlet's walk.
                                            TabConso(nbr_Col2, x) = Energy
                                        Catch ex As Exception
                                            fini = True
                                        End Try
                                        x = x + 1
                                        If il < 0 Or fini Then Exit While
                                    End While
                                End If
                            End If
                            nbr_Col2 = nbr_Col2 + 1
                        Next
                    End If
                Next

                ' d counts hours from 23 down to 0. The 23 row shows the day name and "23h"; rows
                ' 1 to 22 show only the hour padded to two digits (5 gives "05h"); the 0 row shows
                ' the day name and full date instead of an hour.
                Dim d As Integer = 23
                Dim d2 As DateTime = now_date
                For x = 0 To maxi_conso_count2 - 1
                    Dim linestr As String = (x + 1).ToString
                    If d = 0 Then
                        linestr = linestr & ";" & LG_DayOfWeek(LG_Sel, d2.DayOfWeek)
                        linestr = linestr & ";" & String.Format(Lg_Format_Date(LG_Sel), d2.Day, d2.Month, d2.Year).Replace(" ", "0")
                    Else
                        linestr = linestr & ";"
                        If d = 23 Then
                            linestr = linestr & LG_DayOfWeek(LG_Sel, d2.DayOfWeek)
                        End If
                        linestr = linestr & ";" & String.Format("{0,2}h", d).Replace(" ", "0")
                    End If
                    For P As Integer = 0 To nbr_Col - 1
                        ' Hour values are printed with three decimals, without the extra division
                        ' by 1000 used in the daily export. For example, quarters of 100, 200, 300
                        ' and 400 with flags &HF give "1.000".
                        If TabConso(P, x) >= 0 Then
                            linestr = linestr & String.Format(";{0:0.000}", TabConso(P, x))
                        Else
                            linestr = linestr & ";"
                        End If
                    Next
                    d = d - 1
                    If d < 0 Then
                        d = 23
                        ' After the 0 row, the date moves back one day and d restarts at 23.
                        d2 = d2.Subtract(demijour)
                    End If
                    SW.WriteLine(linestr)
                Next

            Catch ex As Exception

            End Try
            SW.Close()
        Catch ex As Exception

        End Try
    End Sub


    '****************************************************************
    '      Loading jours feries File
    '****************************************************************
    Public Function Load_jours_Fériés(ByVal Nomfichier As String) As Boolean
        ' Reads Holidays\<name>.txt. Accepted lines have exactly 10 characters with "/" at
        ' positions 2 and 5: characters 0-1 become the month, 3-4 the day and 6-9 the year. Each
        ' date is stored as DateTime ticks.
        Dim filefull As String = Folder_Files & "\MySelviVik\Holidays\" & Nomfichier & ".txt"
        If Not (File.Exists(filefull)) Then Return (False)
        Try
            Dim SR As New StreamReader(filefull, System.Text.Encoding.Default)
            Try
                ' The count restarts at 0, and the array is grown by ReDim Preserve each time a
                ' line is accepted.
                Nb_Jours_fériés = 0
                Dim ligne As String = ""
                While Not (SR.EndOfStream)
                    ligne = SR.ReadLine
                    ' A line with the right shape but an impossible date, such as month 13, throws
                    ' inside this Try and is skipped.
                    Try
                        If ligne.Length = 10 AndAlso ligne.Substring(2, 1) = "/" AndAlso ligne.Substring(5, 1) = "/" Then
                            ReDim Preserve Jours_Feriés(Nb_Jours_fériés)
                            Dim tmpdate As DateTime = New DateTime(Convert.ToInt32(ligne.Substring(6, 4)), Convert.ToInt32(ligne.Substring(0, 2)), Convert.ToInt32(ligne.Substring(3, 2)))
                            Jours_Feriés(Nb_Jours_fériés) = tmpdate.Ticks
                            Nb_Jours_fériés = Nb_Jours_fériés + 1
                        End If
                    Catch ex As Exception
                    End Try
                End While
                SR.Close()
                ' Returns True once the whole file has been read, even when no line was accepted.
                Return True
            Catch ex As Exception
            End Try
            SR.Close()
        Catch ex As Exception
        End Try
        Return (False)
    End Function

    '****************************************************************
    '      informations Themes
    '****************************************************************
    Public Function Save_Info_Themes() As Boolean
        ' Writes the localized theme information text into the Themes folder named after the
        ' assembly under the user's Personal folder, not under Folder_Files. The result is True
        ' only when the write succeeded.
        Save_Info_Themes = False
        Try
            Dim SW As New StreamWriter(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Application.Info.AssemblyName & "\Themes\" & ThemeInfoFile(LG_Sel), False, System.Text.Encoding.Default)
            Try
                SW.WriteLine(LG_Info_Theme(LG_Sel))
                Save_Info_Themes = True
            Catch ex As Exception
            End Try
            SW.Close()
        Catch ex As Exception
        End Try
    End Function

    '****************************************************************
    '      blocking data
    '****************************************************************
    Public Function Block_Data() As Boolean
        ' Marks the data as in use by creating or opening the Access file in Config and keeping
        ' its stream open. The FileStream constructor taking a path, mode and access uses
        ' FileShare.Read, so while this stream stays open, another open for writing fails with an
        ' IOException.
        Try
            If (Directory.Exists(Folder_Files & "\MySelviVik\Config\")) Then
                Try
                    fs_Block_Files = New FileStream(Folder_Files & "\MySelviVik\Config\Access", FileMode.OpenOrCreate, FileAccess.ReadWrite)
                    Dim w As New BinaryWriter(fs_Block_Files)
                    ' The current ticks are written at the start of the file and flushed. The
                    ' stream is not closed, so the file stays locked until Unlock_Datas.
                    w.Write(DateTime.Now.Ticks)
                    w.Flush()
                    Return True
                Catch ex As IOException
                    Dim hr As Integer = Runtime.InteropServices.Marshal.GetHRForException(ex)
                    ' Only an IOException carrying this exact HRESULT makes the function return
                    ' False. Every other outcome, including a missing Config folder or any other
                    ' exception, returns True.
                    If hr = -2147024864 Then
                        Return (False)
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try
        Return True
    End Function
    '****************************************************************
    '            Unlocking the data
    '****************************************************************
    Public Sub Unlock_Datas()
        ' Nothing to do when Block_Data never opened the lock stream.
        If fs_Block_Files Is Nothing Then Exit Sub
        Try
            fs_Block_Files.Close()
            ' The lock file is deleted only after its stream has been closed; errors from either
            ' step are swallowed.
            If File.Exists(Folder_Files & "\MySelviVik\Config\Access") Then
                File.Delete(Folder_Files & "\MySelviVik\Config\Access")
            End If
        Catch ex As Exception
        End Try
    End Sub

    '****************************************************************
    '      Load string
    '****************************************************************
    Public Function Load_String(ByVal Nomfichier As String, ByRef strhtml As String) As Boolean
        ' Reads the whole file in the system ANSI code page into strhtml. Returns False when the
        ' file is missing or unreadable, and strhtml is then left unchanged.
        If Not (File.Exists(Nomfichier)) Then Return (False)
        Try
            Dim SR As New StreamReader(Nomfichier, System.Text.Encoding.Default)
            Try
                strhtml = SR.ReadToEnd
                SR.Close()
                Return True
            Catch ex As Exception
            End Try
            SR.Close()
        Catch ex As Exception
        End Try
        Return (False)
    End Function
    '****************************************************************
    '      Save string
    '****************************************************************
    Public Function Save_String(ByVal Nomfichier As String, ByRef strhtml As String) As Boolean
        Save_String = False
        Try
            Dim SW As New StreamWriter(Nomfichier, False, System.Text.Encoding.Default)
            Try
                ' WriteLine adds a line break after the text, so saving what Load_String returned
                ' adds one more line break each time.
                SW.WriteLine(strhtml)
                Save_String = True
            Catch ex As Exception
            End Try
            SW.Close()
        Catch ex As Exception
        End Try
    End Function

    '****************************************************************
    '      Save DataGrid Csv
    '****************************************************************
    Public Sub Save_Properties_Csv(ByVal NomFichier As String, ByRef DG As DataGridView)
        Dim Date0 As DateTime = New DateTime(2001, 1, 1)
        Dim now_date As DateTime = DateTime.Now
        Dim date1 As DateTime = New DateTime(now_date.Year, now_date.Month, now_date.Day, 23, 0, 0, 0)
        Dim demijour As New TimeSpan(1, 0, 0, 0, 0)
        Try
            Dim SW As New StreamWriter(NomFichier, False, System.Text.Encoding.Default)
            SW.WriteLine("MySelviVik")
            SW.WriteLine(Version1)
            SW.WriteLine(LG_ProprieteCSV_Header(LG_Sel))
            SW.WriteLine("")
            SW.WriteLine("")

            Dim headerstr As String = LG_proprieteCSV_HeaderLine(LG_Sel)
            SW.WriteLine(headerstr)

            ' Each grid row becomes one line holding its first eight cell values joined by ";".
            ' The & operator turns an empty (Nothing) cell into an empty field.
            For i As Integer = 0 To DG.Rows.Count - 1
                Dim Line As String = ""
                Line = DG.Rows(i).Cells(0).Value &
                ";" & DG.Rows(i).Cells(1).Value &
                ";" & DG.Rows(i).Cells(2).Value &
                ";" & DG.Rows(i).Cells(3).Value &
                ";" & DG.Rows(i).Cells(4).Value &
                ";" & DG.Rows(i).Cells(5).Value &
                ";" & DG.Rows(i).Cells(6).Value &
                ";" & DG.Rows(i).Cells(7).Value

                SW.WriteLine(Line)
            Next
            SW.Close()
        Catch ex As Exception
            ' Any error shows the file name with the exception message, and the rows already
            ' written are not removed.
            MsgBox("Module Save_Properties_Csv (" & NomFichier.ToString & ")" & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    '****************************************************************
    '       Lecture Informations du fichier Conso Rapport Energie
    '               Version 1.0
    '****************************************************************
    Public Sub Load_Consos(ByVal CFGfile As String)
        ' Reads a downloaded consumption file and appends one ConsosGZ record per outlet, starting
        ' at the current ConsosGZ_Count, so callers reset the count first when they want this file
        ' alone. The file is then deleted, after a dated copy is made if reading failed.
        Dim Err_config_file As Boolean = False
        Dim dt_max As DateTime = DateTime.Now
        Dim pos As Integer
        Dim filename As String

        If Not (File.Exists(CFGfile)) Then Exit Sub
        Try
            Dim fs As New System.IO.FileStream(CFGfile, IO.FileMode.Open)
            Dim b As New System.IO.BinaryReader(fs)
            Dim version As String = b.ReadString
            ' Only the first nine characters of the tag are checked. A file with another tag reads
            ' nothing, counts as processed, and is deleted below.
            If version.Substring(0, 9) = "GZconso_V" Then
                Dim ConsoGZIndex As Integer = ConsosGZ_Count
                Dim RGZ_nam = b.ReadString
                Dim Group_Count = b.ReadInt32
                If Group_Count > 0 Then
                    For GroupNumGZ As Integer = 0 To Group_Count - 1
                        Dim Priz_Count = b.ReadInt32
                        If Priz_Count > 0 Then
                            For PrizNumGZ As Integer = 0 To Priz_Count - 1
                                ' The list grows by one record per outlet. Group boundaries are
                                ' not kept, only the records with their Type and MAC, which the
                                ' caller matches against network outlets.
                                ReDim Preserve ConsosGZ(ConsosGZ_Count)

                                ' Each record header holds type, MAC, entry count, newest
                                ' quarter-hour position and status. The hourly entries follow in
                                ' the same layout as in network files.
                                ConsosGZ(ConsosGZ_Count).Type = b.ReadInt32
                                ConsosGZ(ConsosGZ_Count).MAC = b.ReadUInt64
                                ConsosGZ(ConsosGZ_Count).Conso_Count = b.ReadInt32
                                ConsosGZ(ConsosGZ_Count).Conso_Last_GZDate = b.ReadInt32
                                ConsosGZ(ConsosGZ_Count).Conso_Status = b.ReadInt32
                                If ConsosGZ(ConsosGZ_Count).Conso_Count > 0 Then
                                    ReDim ConsosGZ(ConsosGZ_Count).Conso(ConsosGZ(ConsosGZ_Count).Conso_Count - 1)
                                    For i As Integer = 0 To ConsosGZ(ConsosGZ_Count).Conso_Count - 1
                                        ConsosGZ(ConsosGZ_Count).Conso(i).Flags_Hour = b.ReadByte
                                        ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.Type = b.ReadByte
                                        ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP1_00 = b.ReadInt32
                                        ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP1_15 = b.ReadInt32
                                        ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP1_30 = b.ReadInt32
                                        ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP1_45 = b.ReadInt32
                                        ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.Type = b.ReadByte
                                        ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP1_00 = b.ReadInt32
                                        ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP1_15 = b.ReadInt32
                                        ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP1_30 = b.ReadInt32
                                        ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP1_45 = b.ReadInt32
                                        ' The same type &HA test as in the network files decides
                                        ' whether the sixteen phase 2 and phase 3 values follow.
                                        If ConsosGZ(ConsosGZ_Count).Type = &HA Then
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP2_00 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP2_15 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP2_30 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP2_45 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP2_00 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP2_15 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP2_30 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP2_45 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP3_00 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP3_15 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP3_30 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy1.ValueP3_45 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP3_00 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP3_15 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP3_30 = b.ReadInt32
                                            ConsosGZ(ConsosGZ_Count).Conso(i).Energy2.ValueP3_45 = b.ReadInt32
                                        End If
                                    Next
                                End If
                                ' Only a record read completely is counted.
                                ConsosGZ_Count = ConsosGZ_Count + 1

                            Next
                        End If
                    Next
                End If
            End If
            b.Close()
            fs.Close()
        Catch ex As Exception
            MsgBox("Module Load conso (" & CFGfile.ToString & ")" & ex.Message, MsgBoxStyle.Exclamation)
            ' A failure mid-file still leaves the records appended before it in ConsosGZ, and
            ' ConsosGZ_Count includes them.
            Err_config_file = True
        End Try

        ' Extracts the network name for messages: the text after "DlConsos\" without the
        ' 4-character extension. For example, "C:\DlConsos\Home.cfg" (20 characters) has
        ' "DlConsos" at position 4, so pos is 13 and Mid takes 20 - 13 - 3 = 4 characters, "Home".
        pos = InStr(1, CFGfile, "DlConsos", CompareMethod.Binary)
        pos = pos + 9
        filename = Mid(CFGfile, pos, CFGfile.Length - pos - 3)

        Try
            If Not (Err_config_file) Then
                ' Deleting the processed file keeps the next network load from merging the same
                ' data again.
                File.Delete(CFGfile)
            Else
                ' On failure, the user is warned first; the file is then kept as a dated copy
                ' beside the original before it is deleted.
                MsgBox("Une erreur s'est produite dans le traitement du fichier de la collecte automatique pour le réseau """ & filename.ToString & """." & vbCrLf &
                       " Si la dernière collecte est supérieure à 40 jours vos données peuvent être perdues. " & vbCrLf &
                       " Une copie de sauvegarde a été faite." & vbCrLf &
                       "Veuillez contacter le SAV SelviVik pour essayer de récupérer les données", MsgBoxStyle.Exclamation)
                filename = Left(CFGfile, CFGfile.Length - 4)
                ' The copy's name is the path without ".cfg", then "_" and the load date as
                ' yyyyMMdd. File.Copy does not overwrite, so a second failure on the same day
                ' throws; that is reported below, and the original is then not deleted.
                File.Copy(CFGfile, filename & "_" & dt_max.ToString("yyyyMMdd") & ".cfg")
                File.Delete(CFGfile)
            End If
        Catch ex As Exception
            MsgBox("Module Load conso Pb effacement fichier """ & filename.ToString & """" & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Writes a reduced export of network Res in the "GZiV2.1" layout: network and group settings,
    ''' outlet configuration and locations, and finally the given password. Histories, accessories,
    ''' outlet ids, firmware bytes and calendar flags are not written.
    ''' </summary>
    Sub ExportInfoFile(ByVal Res As Integer, ByVal fname As String, ByVal PassWord As String)
        Try
            Dim fs As New System.IO.FileStream(fname, IO.FileMode.Create)
            Dim bw As New System.IO.BinaryWriter(fs)
            bw.Write("GZiV2.1")
            bw.Write(RGZ(Res).Name)
            bw.Write(RGZ(Res).IP_Distante)
            bw.Write(RGZ(Res).Groups_Count)
            If RGZ(Res).Groups_Count > 0 Then
                For GroupNumGZ As Integer = 0 To RGZ(Res).Groups_Count - 1
                    bw.Write(RGZ(Res).Groups(GroupNumGZ).Name)
                    bw.Write(RGZ(Res).Groups(GroupNumGZ).Date_modification)
                    bw.Write(RGZ(Res).Groups(GroupNumGZ).IP)
                    bw.Write(RGZ(Res).Groups(GroupNumGZ).Port)
                    bw.Write(RGZ(Res).Groups(GroupNumGZ).RF_Canal)
                    bw.Write(RGZ(Res).Groups(GroupNumGZ).RF_ID)
                    ' A placeholder Boolean in the same position as in the network files.
                    bw.Write(False)
                    bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz_Count)
                    bw.Write(RGZ(Res).Groups(GroupNumGZ).Report1_Index15mn)
                    bw.Write(RGZ(Res).Groups(GroupNumGZ).Report2_Index15mn)
                    bw.Write(RGZ(Res).Groups(GroupNumGZ).Param_Flags)
                    bw.Write(RGZ(Res).Groups(GroupNumGZ).Param_Smartphone_EN)
                    If RGZ(Res).Groups(GroupNumGZ).Param_Smartphone_Password = "" Then
                        bw.Write("#")
                    Else
                        bw.Write(RGZ(Res).Groups(GroupNumGZ).Param_Smartphone_Password)
                    End If

                    If RGZ(Res).Groups(GroupNumGZ).Priz_Count > 0 Then
                        For PrizNumGZ As Integer = 0 To RGZ(Res).Groups(GroupNumGZ).Priz_Count - 1
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Name)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Type)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).MAC)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Group)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Name)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Params)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Category1)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Category2)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Category3)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Category4)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Param1)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).GZ_Mode)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Param_Mode)
                            ' The literal 0 is an Integer, so four zero bytes take the place of
                            ' Default_Status.
                            bw.Write(0)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).RepeaterRF1_ind)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).RepeaterRF2_ind)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time1)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time1_Default)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time2)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Report_Time2_Default)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Str_Free1)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).ID_Firmware)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Location_Index)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_Cfg)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_Calendar)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Require_Upload_InfoGZ)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_Start_Date)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Calendar_LastAction_Date)
                            bw.Write(RGZ(Res).Groups(GroupNumGZ).Priz(PrizNumGZ).Order_Num)
                            ' Two single zero bytes close each outlet record.
                            bw.Write(CByte(0))
                            bw.Write(CByte(0))
                        Next
                        ' As in the network files, the location list is written only inside the
                        ' outlet block, after the last outlet.
                        bw.Write(RGZ(Res).Groups(GroupNumGZ).Nb_Location)
                        If RGZ(Res).Groups(GroupNumGZ).Nb_Location > 0 Then
                            For locationGZ As Integer = 0 To RGZ(Res).Groups(GroupNumGZ).Nb_Location - 1
                                bw.Write(RGZ(Res).Groups(GroupNumGZ).Location(locationGZ).Name)
                            Next
                        End If
                    End If
                Next
            End If

            ' The password is the last string in the file.
            bw.Write(PassWord)

            bw.Close()
            fs.Close()
        Catch ex As Exception
            MsgBox("Module ExportInfoFile " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the firmware index file and checks that each listed ROM file carries a matching
    ''' trailer. It returns False with Firmware_Count 0 when the index is missing or any listed file
    ''' fails. Otherwise it returns True, including when no firmware is listed.
    ''' </summary>
    Function Open_UpdInf() As Boolean
        Dim data_bin() As Byte
        Firmware_Count = 0
        If Not (File.Exists(Folder_Files & "\MySelviVik\Firmware\updinf")) Then Return (False)
        Try
            Dim SR As New StreamReader(Folder_Files & "\MySelviVik\Firmware\updinf", System.Text.Encoding.Default)
            Try
                Dim str1 As String
                ' The index is read in blocks: a tag line and two more lines, then one extra line
                ' for either of the two known tags. For "FIRMWARE:" the extra line is followed by
                ' as many entries as the number on the third line. A block that ends early stops
                ' the parse.
                While True
                    If SR.EndOfStream Then Exit While
                    str1 = SR.ReadLine
                    If SR.EndOfStream Then Exit While
                    Dim str2 As String = SR.ReadLine
                    If SR.EndOfStream Then Exit While
                    Dim str3 As String = SR.ReadLine
                    If str1.ToUpper = "MYSELVIVIK:" Then
                        If SR.EndOfStream Then Exit While
                        Dim str4 As String = SR.ReadLine
                    ElseIf str1.ToUpper = "FIRMWARE:" Then
                        If SR.EndOfStream Then Exit While
                        Dim str4 As String = SR.ReadLine
                        ' Only a numeric third line starts a firmware list, and each new list
                        ' replaces the previous one.
                        If str3 <> "" AndAlso IsNumeric(str3) Then
                            Firmware_Count = Convert.ToInt32(str3, 10)
                            If Firmware_Count > 0 Then
                                ReDim Firmware(Firmware_Count - 1)
                                For i As Integer = 0 To Firmware_Count - 1
                                    If SR.EndOfStream Then Exit While
                                    Dim ligne As String = SR.ReadLine
                                    ' Entries look like "V2.09;SLAVE_A.rom". Characters 1 to 4
                                    ' become the version ("2.09"), and the rest, uppercased and
                                    ' without ".ROM", becomes the name ("SLAVE_A"). A malformed
                                    ' entry stops the whole parse, leaving later slots of the
                                    ' array empty.
                                    If ligne.Length > 6 AndAlso ligne.Substring(0, 1).ToUpper = "V" AndAlso ligne.Substring(5, 1) = ";" Then
                                        Firmware(i).Version = ligne.Substring(1, 4).ToUpper
                                        Firmware(i).Name = ligne.Substring(6, ligne.Length - 6).ToUpper.Replace(".ROM", "")
                                    Else
                                        Exit While
                                    End If
                                Next
                            End If
                        End If
                    End If
                End While
                SR.Close()
            Catch ex As Exception
                SR.Close()
            End Try
        Catch ex As Exception
        End Try
        ' Every listed ROM file is checked, and a single failure rejects the whole list.
        If Firmware_Count > 0 Then
            Dim wd As Boolean
            For i As Integer = 0 To Firmware_Count - 1
                wd = False
                If File.Exists(Folder_Files & "\MySelviVik\Firmware\" & Firmware(i).Name & ".rom") Then
                    Try
                        Dim fs As New System.IO.FileStream(Folder_Files & "\MySelviVik\Firmware\" & Firmware(i).Name & ".rom", System.IO.FileMode.Open)
                        Dim b As New System.IO.BinaryReader(fs)
                        Try
                            ' Reads up to 256,000 bytes. The last six bytes read form the trailer:
                            ' major version, minor version, the name's last character, then a
                            ' three-letter tag.
                            data_bin = b.ReadBytes(256000)
                            If data_bin.Length > 0 Then
                                ' Major and minor are formatted as "major.minor" with the minor
                                ' padded to two digits, so bytes 2 and 9 give "2.09" for
                                ' comparison with the index's version.
                                Dim Version As String = String.Format("{0}.{1,2}", data_bin(data_bin.Length - 6), data_bin(data_bin.Length - 5)).Replace(" ", "0")
                                If Version = Firmware(i).Version Then
                                    Dim wdg As Char = ChrW(data_bin(data_bin.Length - 4))
                                    If wdg = Firmware(i).Name.Substring(Firmware(i).Name.Length - 1, 1) Then
                                        ' The tag must agree with the name prefix: "MST" with
                                        ' "MASTER_", "ESC" with "SLAVE_", "TPH" with "TPH_". Any
                                        ' other tag leaves the file rejected.
                                        If ChrW(data_bin(data_bin.Length - 3)) = "M" AndAlso ChrW(data_bin(data_bin.Length - 2)) = "S" AndAlso ChrW(data_bin(data_bin.Length - 1)) = "T" Then
                                            If Firmware(i).Name.Substring(0, 7).ToUpper = "MASTER_" Then wd = True
                                        ElseIf ChrW(data_bin(data_bin.Length - 3)) = "E" AndAlso ChrW(data_bin(data_bin.Length - 2)) = "S" AndAlso ChrW(data_bin(data_bin.Length - 1)) = "C" Then
                                            If Firmware(i).Name.Substring(0, 6).ToUpper = "SLAVE_" Then wd = True
                                        ElseIf ChrW(data_bin(data_bin.Length - 3)) = "T" AndAlso ChrW(data_bin(data_bin.Length - 2)) = "P" AndAlso ChrW(data_bin(data_bin.Length - 1)) = "H" Then
                                            If Firmware(i).Name.Substring(0, 4).ToUpper = "TPH_" Then wd = True
                                        End If
                                    End If
                                End If
                            End If

                        Catch ex As Exception
                        End Try
                        b.Close()
                        fs.Close()
                    Catch ex As Exception
                    End Try
                End If
                ' A missing file, an unreadable file or a failed check rejects the entire list.
                If Not (wd) Then
                    Firmware_Count = 0
                    Return (False)
                End If
            Next

        End If
        Return (True)
    End Function

    ''' <summary>
    ''' Warns when the consumption downloader that left ID.bin reports a version below "V2.3.00". It
    ''' then tries to delete ID.bin in every case, so the check runs once per file.
    ''' </summary>
    Public Sub Ctrl_Version_Dnl_Conso()
        Dim FName As String
        Dim Comp_Name As String
        If Not (File.Exists(Folder_Files & "\MySelviVik\DlConsos\ID.bin")) Then Exit Sub
        Try
            Dim fs As New System.IO.FileStream(Folder_Files & "\MySelviVik\DlConsos\ID.bin", IO.FileMode.Open)
            Dim b As New System.IO.BinaryReader(fs)
            Try
                ' ID.bin holds two strings: the writer's version and the name of the computer that
                ' wrote it.
                FName = b.ReadString
                Comp_Name = b.ReadString
                b.Close()
                fs.Close()
                ' The comparison is ordinal character by character, so "V2.2.10" < "V2.3.00".
                If FName < "V2.3.00" Then
                    ' If the file was written on another computer, that computer's name goes into
                    ' the warning. On the same computer, the version recorded in the registry
                    ' under the current user is checked instead.
                    If My.Computer.Name <> Comp_Name Then
                        MsgBox(String.Format(LG_Alert_Version_DnlConso1(LG_Sel), Comp_Name), MsgBoxStyle.Exclamation)
                    Else
                        Try
                            Dim regkey As Microsoft.Win32.RegistryKey
                            ' OpenSubKey returns Nothing for a missing key; the exception that
                            ' follows is swallowed and no warning is shown.
                            regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\MySelviVik\FormV2")
                            FName = regkey.GetValue("GZDC_Version", "")
                            If FName <> "" AndAlso FName < "V2.3.00" Then
                                MsgBox(LG_Alert_Version_DnlConso2(LG_Sel), MsgBoxStyle.Exclamation)
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                End If
            Catch ex As Exception
                fs.Close()
            End Try
        Catch ex As Exception
        End Try
        Try
            ' Delete errors are swallowed, so a file that cannot be removed is checked again on
            ' the next call.
            File.Delete(Folder_Files & "\MySelviVik\DlConsos\ID.bin")
        Catch ex As Exception
        End Try
    End Sub
End Module
