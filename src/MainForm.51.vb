' Holds the preset and options file handling for the form: copying, cutting and pasting presets,
' saving one preset to a .PS8 file, loading one from a .PS8 or .CP8 graph file, and saving or
' loading .8OP option files. Each preset is a block of 51 rows of 16 Booleans in PresetData,
' starting at row PStart(n). Incoming files are parsed into PresetTemp first, and
' ValidPresetChecksum must pass before that block is copied over the selected preset. Option files
' are parsed into a scratch array and checked with their own sum before they touch EEPROM words 64
' to 95. The last folder used for each kind of file is kept with SaveSetting and read back with
' GetSetting.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Publicly Accessable Functions"
    ''' <summary>
    ''' Builds a file name from the preset's Chem4 text and first name line, joined by a space and
    ''' passed through ValidDOSName. Then it strips characters the loop below rejects.
    ''' </summary>
    Public Function PresetSaveFilename(ByVal PNum As Short) As String
        Dim I As Short
        Dim TChar As Char
        Dim TInt As Short
        Dim S As String = ValidDOSName(Trim(PresetChem4(PNum)) & " " & Trim(PresetNameL1Text(PNum)))
        Dim Res As String = ""
        For I = 1 To Len(S)
            TChar = Mid(S, I, 1)
            TInt = Asc(TChar)
            Select Case True
                ' Drops control codes below 32, the double quote, apostrophe, comma, slash, colon,
                ' backslash and backtick, and anything above 126. For example, "Li:Ion/2" becomes
                ' "LiIon2".
                Case TInt < 32, TInt = 34, TInt = 39, TInt = 44, TInt = 47, TInt = 58, TInt = 92, TInt = 96, TInt > 126
                    'Don't Add
                Case Else
                    Res &= TChar
            End Select
        Next
        ' Trimmed again because removed characters can leave spaces exposed at either end.
        Return Trim(Res)
    End Function
#End Region
#Region "Variables"
#End Region
#Region "Advanced Properties"
#End Region
#Region "Copy and Paste Presets"
    ''' <summary>
    ''' Holds the source preset number for the next Paste. Zero means nothing was copied. Copy and
    ''' Cut each zero the other, so only one of the two is ever pending.
    ''' </summary>
    Dim CopyPreset As Short
    Dim CutPreset As Short

    Private Sub EditCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditCopy.Click
        ' Copy stays pending after a paste, so the same source can be pasted into several presets.
        CopyPreset = PresetSelected
        CutPreset = 0
    End Sub

    Private Sub EditCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditCut.Click
        CopyPreset = 0
        CutPreset = PresetSelected
    End Sub

    Private Sub EditPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditPaste.Click
        Select Case True
            ' Copy is tested before Cut. With both fields at zero, the user is told there is
            ' nothing to paste.
            Case CopyPreset > 0
                CopyPastePreset(CopyPreset, PresetSelected, False)
            Case CutPreset > 0
                CopyPastePreset(CutPreset, PresetSelected, True)
                ' Cleared after one paste because the source block has already been erased by
                ' then.
                CutPreset = 0
            Case Else
                MsgBox("There is not preset to paste.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Title)
        End Select
    End Sub

    ''' <summary>
    ''' Copies the 51-row block of preset P1 over preset P2, one row at a time. When EraseP1 is
    ''' True, each source cell is set to False right after it is read, which turns the copy into a
    ''' move.
    ''' </summary>
    Public Sub CopyPastePreset(ByVal P1 As Short, ByVal P2 As Short, ByVal EraseP1 As Boolean)
        Dim I As Short
        Dim CNT As Short
        Dim PS1 As Short
        Select Case True
            ' Pasting onto itself is rejected first; with EraseP1 it would wipe the preset.
            Case P1 = P2
                MsgBox("Can't paste a preset to itself.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Title)
            ' Only the upper bound is tested here. The paste handler passes P1 only when it is
            ' above zero.
            Case P1 > TotalPresets Or P2 > TotalPresets
                MsgBox("The preset number is greater than the total number of presets.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
            Case True
                PS1 = PStart(P1)
                ' Runs 51 rows, PStart(P2) through PStart(P2)+50, while PS1 walks the source block
                ' in step.
                For I = PStart(P2) To PStart(P2) + 50
                    For CNT = 0 To 15
                        PresetData(I, CNT) = PresetData(PS1, CNT)
                        If EraseP1 Then PresetData(PS1, CNT) = False
                    Next
                    PS1 += 1
                Next
                ' Runs only after every row has been moved, so the reloads see the finished block.
                LoadAllPresets(True, False)
                UpdatePresetNames(1, True)
        End Select
    End Sub

    ''' <summary>
    ''' Sets all 16 bits of the preset's 51 rows to False, then writes the elapsed milliseconds to
    ''' the log box.
    ''' </summary>
    Private Sub DeletePreset(ByVal PNum As Short)
        Dim I As Short
        Dim CNT As Short
        Dim PST As New Stopwatch
        PST.Start()
        For I = PStart(PNum) To PStart(PNum) + 51 - 1
            For CNT = 0 To 15
                PresetData(I, CNT) = False
            Next
        Next
        PST.Stop()
        WriteLogBox("Delete Preset " & PNum.ToString & "  " & PST.ElapsedMilliseconds.ToString & "mS")
    End Sub
#End Region
#Region "Open and Save Preset"
    ''' <summary>
    ''' Writes the selected preset to a .PS8 file chosen by the user, starting in Dir. When SaveDir
    ''' is True, the chosen path is stored as the new default folder.
    ''' </summary>
    Private Sub PresetToFile(ByVal Dir As String, ByVal SaveDir As Boolean)
        Dim Cancel As Boolean = False
        Dim Overwrite As Boolean = False
        ' Called before the dialog opens, so the current preset is refreshed before its name and
        ' checksum are read.
        ChangePreset(PresetSelected, True)
        SaveDialog.InitialDirectory = Dir
        ' The suggested name comes from PresetSaveFilename with its spaces removed by
        ' RemoveSpaces.
        SaveDialog.FileName = RemoveSpaces(PresetSaveFilename(PresetSelected))
        SaveDialog.Filter = "Single Preset (*.PS8)|*.PS8"
        SaveDialog.DefaultExt = "PS8"
        SaveDialog.Title = "Save a Preset"
        If SaveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The path is stored as soon as OK is pressed, even if the overwrite prompt is then
            ' declined.
            If SaveDir Then SaveSetting(RegTitle, "config", "Preset File", SaveDialog.FileName)
            If IO.File.Exists(SaveDialog.FileName) Then
                ' Only a Yes answer overwrites. Any other answer cancels the save and reports that
                ' it was not saved.
                If MsgBox("File " & SaveDialog.FileName & " already exists." & vbCrLf & vbCrLf & _
                     "Do you want to overwrite it?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.OkOnly, Title) = MsgBoxResult.Yes Then
                    Overwrite = True
                Else
                    Cancel = True
                    MsgBox(PresetNumText2(PresetSelected) & " was NOT saved")
                End If
            End If
            If Not Cancel Then
                Select Case True
                    ' A preset whose checksum fails is never written, whether or not the file
                    ' already existed.
                    Case Not ValidPresetChecksum(PresetSelected, False)
                        MsgBox("Can not save preset to file, because the preset checksum doesn't add up." & vbCrLf & "Please refresh the preset by changing to another one and back.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
                    Case True
                        Dim OldFile As String = ""
                        ' Before overwriting, the existing file is copied to a temp file so it can
                        ' be restored if the write fails.
                        If Overwrite Then
                            OldFile = IO.Path.GetTempFileName()
                            IO.File.Copy(SaveDialog.FileName, OldFile, True)
                        End If
                        If FileSavePresetToFile(SaveDialog.FileName, PresetSelected, False, "", "", System.DateTime.Now, 0L, "") Then
                            WriteStatus(PresetNumText2(PresetSelected) & " Saved")
                        Else
                            ' Puts the old file back only when a backup was made, meaning this was
                            ' an overwrite.
                            If OldFile <> "" Then IO.File.Copy(OldFile, SaveDialog.FileName, True)
                            MsgBox("ERROR encountered saving preset.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
                        End If
                        ' The temp backup is deleted whether the write succeeded or not.
                        If OldFile <> "" Then IO.File.Delete(OldFile)
                End Select
            End If
        End If
        ' Clears the dialog's folder and name so the next use of the shared SaveDialog starts
        ' fresh.
        SaveDialog.InitialDirectory = ""
        SaveDialog.FileName = ""
    End Sub

    ''' <summary>
    ''' Loads a preset file or a graph file into the selected preset. ShowGraph picks which filter
    ''' is selected first, but the filter the user leaves chosen decides how the file is parsed.
    ''' </summary>
    Private Sub FileToPreset(ByVal Dir As String, ByVal SaveDir As Boolean, ByVal ShowGraph As Boolean)
        Dim Cancel As Boolean = False
        ChangePreset(PresetSelected, True)
        OpenDialog.InitialDirectory = Dir
        OpenDialog.FileName = ""
        OpenDialog.Filter = "Single Preset (*.PS8)|*.PS8|Graph (*.CP8)|*.CP8"
        If ShowGraph Then
            OpenDialog.FilterIndex = 2
            OpenDialog.DefaultExt = "CP8"
        Else
            OpenDialog.FilterIndex = 1
            OpenDialog.DefaultExt = "PS8"
        End If
        OpenDialog.Title = "Open a File to " & PresetNumText2(PresetSelected)
        If OpenDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If SaveDir Then SaveSetting(RegTitle, "config", "Preset File", OpenDialog.FileName)
            Select Case True
                ' A missing file sets Cancel. A name under five characters is rejected as
                ' unreadable before any parsing.
                Case Not IO.File.Exists(OpenDialog.FileName)
                    MsgBox("File " & OpenDialog.FileName & " could not be opened.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
                    Cancel = True
                Case Len(OpenDialog.FileName) < 5
                    MsgBox("File " & OpenDialog.FileName & " did not read correctly." & vbCrLf & "The file may be corrupted.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
                Case OpenDialog.FilterIndex = 1 'Preset File
                    ' The file is parsed into the PresetTemp scratch table starting at slot 1, so
                    ' PresetData is left alone if parsing fails.
                    Dim ResLP As Boolean = LoadPresetToTemp(OpenDialog.FileName, 1)
                    Select Case True
                        Case ResLP
                            Select Case True
                                Case Not ValidPresetChecksum(1, True)
                                    MsgBox("The preset checksum does not add up." & vbCrLf & "Could not load preset from file", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
                                Case True
                                    Dim I As Short
                                    Dim CNT As Short
                                    Dim PS As Short = PStart(PresetSelected)
                                    ' Copies temp rows 0 to 50 over the 51 rows of the selected
                                    ' preset, with I - PS giving the temp row.
                                    For I = PS To PS + 51 - 1
                                        For CNT = 0 To 15
                                            PresetData(I, CNT) = PresetTemp(I - PS, CNT) 'SELECTED THE FILE
                                        Next
                                    Next
                                    ' Unlike paste, this reload passes False as its first
                                    ' argument.
                                    LoadAllPresets(False, False)
                                    WriteStatus(PresetNumText2(PresetSelected) & " Loaded")
                            End Select
                        Case Else
                            MsgBox("File " & OpenDialog.FileName & " did not read correctly." & vbCrLf & "The file may be corrupted.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
                    End Select
                Case OpenDialog.FilterIndex = 2 'Graph File
                    WriteStatus("Opening Graph...")
                    ' Decompresses the graph file into UnCompressedGraph. A failure is reported
                    ' back through Cancel.
                    UnCompressXML(OpenDialog.FileName, UnCompressedGraph, Cancel)
                    ' The current Info row and all Data rows are parked in Info2 and Data2. That
                    ' frees Info to hold the file's row while it is read.
                    DataSetChg.Info2.Clear()
                    DataSetChg.Info2.AcceptChanges()
                    DataSetChg.Data2.Clear()
                    DataSetChg.Data2.AcceptChanges()
                    If DataSetChg.Info.Rows.Count > 0 Then DataSetChg.Info2.ImportRow(DataSetChg.Info(0))
                    For Each DTR As DataSetChg.DataRow In DataSetChg.Data
                        DataSetChg.Data2.ImportRow(DTR)
                    Next
                    ' Info is cleared before ReadXml so that Info(0) below is the row from the
                    ' file. Data is not cleared here.
                    DataSetChg.Info.Clear()
                    DataSetChg.AcceptChanges()
                    If Cancel = False Then
                        Try
                            DataSetChg.Info.ReadXml(UnCompressedGraph)
                        Catch ex As Exception
                            Cancel = True
                        End Try
                    End If
                    ' An empty Info table after reading counts as a bad file.
                    If DataSetChg.Info.Rows.Count = 0 Then Cancel = True
                    If Cancel = False Then
                        ' The preset bits are taken from the PresetData field of the file's first
                        ' Info row and go into PresetTemp at slot 1.
                        If Not LoadBytesToTemp(DataSetChg.Info(0).PresetData, 1) Then Cancel = True
                    End If
                    If Cancel = False Then
                        Select Case True
                            Case Not ValidPresetChecksum(1, True)
                                MsgBox("The preset checksum does not add up." & vbCrLf & "Could not load preset from file", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
                            Case True
                                Dim I As Short
                                Dim CNT As Short
                                Dim PS As Short = PStart(PresetSelected)
                                ' Copies the 51 temp rows over the selected preset, the same way
                                ' as the .PS8 path.
                                For I = PS To PS + 51 - 1
                                    For CNT = 0 To 15
                                        PresetData(I, CNT) = PresetTemp(I - PS, CNT) 'SELECTED THE FILE
                                    Next
                                Next
                                LoadAllPresets(False, False)
                                WriteStatus(PresetNumText2(PresetSelected) & " Loaded")
                        End Select
                    End If
                    ' One message covers every failure in this branch: decompression, XML read, an
                    ' empty table or a byte load.
                    If Cancel Then MsgBox("File " & OpenDialog.FileName & " did not read correctly." & vbCrLf & "The file may be corrupted.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
                    ' The parked Info row is put back whether the load succeeded or failed. Info
                    ' ends up as it was before the file was opened.
                    If DataSetChg.Info2.Rows.Count > 0 Then
                        DataSetChg.Info.Clear()
                        DataSetChg.Info.ImportRow(DataSetChg.Info2(0))
                    End If
                    DataSetChg.Info.AcceptChanges()
                Case Else
                    MsgBox("File " & OpenDialog.FileName & " did not read correctly." & vbCrLf & "The file may be corrupted.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
            End Select
        End If
        OpenDialog.InitialDirectory = ""
        OpenDialog.FileName = ""
    End Sub

    Private Sub FileOpenPreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileOpenPreset.Click
        ' Starts in the folder of the last preset file used, or in My Documents when none is
        ' stored.
        Dim Dir As String = FileDirectory(GetSetting(RegTitle, "config", "Preset File", ""))
        If Dir = "" Then Dir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ' A locked preset can be overwritten from a file only when AdvancedProperties is checked
        ' and ShowDeveloper is set.
        If LoadLockPresetVal(PresetSelected) And Not (AdvancedProperties.Checked And ShowDeveloper) Then
            MsgBox("Cannot edit or change a Locked Preset.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Title)
            Exit Sub
        End If
        FileToPreset(Dir, True, False)
    End Sub

    Private Sub FileOpenGraphPreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileOpenGraphPreset.Click
        Dim Dir As String = FileDirectory(GetSetting(RegTitle, "config", "Preset File", ""))
        If Dir = "" Then Dir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ' Same lock rule as opening a preset file. Only the dialog's starting filter differs.
        If LoadLockPresetVal(PresetSelected) And Not (AdvancedProperties.Checked And ShowDeveloper) Then
            MsgBox("Cannot edit or change a Locked Preset.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Title)
            Exit Sub
        End If
        FileToPreset(Dir, True, True)
    End Sub

    ''' <summary>
    ''' Saving has no lock check; reading a locked preset out to a file is allowed.
    ''' </summary>
    Private Sub FileSavePreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileSavePreset.Click
        Dim Dir As String = FileDirectory(GetSetting(RegTitle, "config", "Preset File", ""))
        If Dir = "" Then Dir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        PresetToFile(Dir, True)
    End Sub
#End Region
#Region "Options File"
    Private Sub SaveOptionsBUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveOptionsBUT.Click
        Dim Cancel As Boolean = False
        ' Option files keep their own stored folder, separate from the preset folder.
        Dim Dir As String = FileDirectory(GetSetting(RegTitle, "config", "Options File", ""))
        If Dir = "" Then Dir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ChangePreset(PresetSelected, True)
        SaveDialog.InitialDirectory = Dir
        SaveDialog.FileName = Title & " Options.8OP"
        SaveDialog.Filter = Title & " Options (*.8OP)|*.8OP"
        SaveDialog.DefaultExt = "8OP"
        SaveDialog.Title = "Save " & Title & " Options"
        If SaveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' SaveOptions runs and the folder is stored as soon as OK is pressed, before the
            ' overwrite prompt.
            SaveOptions()
            SaveSetting(RegTitle, "config", "Options File", SaveDialog.FileName)
            If IO.File.Exists(SaveDialog.FileName) Then
                If MsgBox("File " & SaveDialog.FileName & " already exists." & vbCrLf & vbCrLf & _
                     "Do you want to overwrite it?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.OkOnly, Title) = MsgBoxResult.Yes Then
                    ' Unlike preset saves, the old file is deleted before writing and no backup is
                    ' kept.
                    IO.File.Delete(SaveDialog.FileName)
                Else
                    Cancel = True
                    MsgBox(PresetNumText2(PresetSelected) & " was NOT saved")
                End If
            End If
            If Not Cancel Then
                If FileSaveOptionsToFile(SaveDialog.FileName) Then
                    WriteStatus("Options Saved")
                Else
                    MsgBox("ERROR Saving Options.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
                End If
            End If
        End If
        SaveDialog.InitialDirectory = ""
        SaveDialog.FileName = ""
    End Sub

    ''' <summary>
    ''' Lets the user pick a .8OP file and loads it through LoadFileToOptions with UpdateEEPROM
    ''' False.
    ''' </summary>
    Private Sub LoadOptionsBUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadOptionsBUT.Click
        Dim Dir As String = FileDirectory(GetSetting(RegTitle, "config", "Options File", ""))
        If Dir = "" Then Dir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Dim Cancel As Boolean = False
        ChangePreset(PresetSelected, True)
        OpenDialog.InitialDirectory = Dir
        OpenDialog.FileName = ""
        OpenDialog.Filter = Title & " Options (*.8OP)|*.8OP"
        OpenDialog.FilterIndex = 1
        OpenDialog.DefaultExt = "8OP"
        OpenDialog.Title = "Open a File to " & Title & " Options"
        If OpenDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SaveSetting(RegTitle, "config", "Options File", OpenDialog.FileName)
            Select Case True
                Case Not IO.File.Exists(OpenDialog.FileName)
                    MsgBox("File " & OpenDialog.FileName & " could not be opened.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
                    Cancel = True
                Case Len(OpenDialog.FileName) < 5
                    MsgBox("File " & OpenDialog.FileName & " did not read correctly." & vbCrLf & "The file may be corrupted.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
                Case True 'Options File
                    ' With UpdateEEPROM False, the loaded values reach the options display, but
                    ' the EEPROM words are restored afterward.
                    If LoadFileToOptions(OpenDialog.FileName, False) Then
                        WriteStatus("Options Loaded")
                    Else
                        MsgBox("File " & OpenDialog.FileName & " did not read correctly." & vbCrLf & "The file may be corrupted.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Title)
                    End If
            End Select
        End If
        OpenDialog.InitialDirectory = ""
        OpenDialog.FileName = ""
    End Sub

    ''' <summary>
    ''' Parses an options file into NewE, then checks its sum. It returns True only if the file
    ''' opened and read, every value parsed, and the sum matched.
    ''' </summary>
    Public Function LoadFileToOptions(ByVal FName As String, ByVal UpdateEEPROM As Boolean) As Boolean
        Dim ResOFO As Boolean = False
        Dim ResOC As Boolean = False
        Dim FS As IO.FileStream = Nothing
        Dim SR As IO.StreamReader = Nothing
        Dim S As String
        Dim Ln As Short
        Dim Ck As Integer
        ' Scratch copies for EEPROM words. Parsed values go in from index 64 up, and CurE keeps
        ' the old words for restoring.
        Dim NewE(256) As Integer
        Dim CurE(256) As Integer
        Dim EV As Integer = 0
        Dim ST As Short = 0
        Dim EN As Short = 0
        Try
            FS = New IO.FileStream(FName, IO.FileMode.Open, System.IO.FileAccess.Read, IO.FileShare.Read)
            SR = New IO.StreamReader(FS)
        Catch ex As Exception
            ' ResOFO flags a file open, read or close failure. ResOC flags a parse or checksum
            ' failure.
            ResOFO = True
        End Try
        For Ln = 0 To 100
            NewE(Ln) = 0
        Next
        If Not ResOFO Then
            FS.Seek(0, System.IO.SeekOrigin.Begin)
            SR.DiscardBufferedData()
            S = " "
            ' The first value line in the file lands in word 64, the next in 65, and so on.
            Ln = 64
            Do While Not (SR.EndOfStream) And Not (ResOFO)
                Try
                    S = SR.ReadLine()
                Catch ex As Exception
                    S = ""
                    ResOFO = True
                End Try
                ' Only lines of at least 21 characters are examined. Shorter lines are skipped
                ' without counting.
                If Len(S) >= 21 And Not (ResOFO) Then 'Complete EEPROM Value Line
                    ST = InStr(S, "DW", CompareMethod.Text)
                    EN = InStr(S, "//", CompareMethod.Text)
                    ' Needs "DW" and then "//" at least six positions later. The value is the text
                    ' after DW, stopping two characters before //. For "DW 00123 //...", ST=1 and
                    ' EN=10, so Mid(S, 3, 6) gives " 00123".
                    If ST > 0 And EN > ST + 5 Then
                        Try
                            EV = RVal(Mid(S, ST + 2, (EN - ST) - 3))
                        Catch ex As Exception
                            ' Once a value fails to parse, ResOC stays set. Later lines are not
                            ' stored, and the whole load returns False.
                            ResOC = True
                        End Try
                        If Not ResOC Then
                            NewE(Ln) = EV
                            Ln += 1
                        End If
                    End If
                End If
            Loop
            Try
                FS.Close()
            Catch ex As Exception
                ResOFO = True
            End Try
            If Not ResOFO And Not ResOC Then
                Ck = 0
                ' Sums words 64 to 92, keeping the total within 16 bits. For example, 65500 + 100
                ' = 65600, which wraps to 64.
                For Ln = 64 To 92
                    Ck += NewE(Ln)
                    If Ck > 65535 Then
                        Ck -= 65536
                    End If
                Next
                ' The file's word 95 must equal that sum. Words 93 and 94 are not summed but are
                ' still loaded.
                If NewE(95) = Ck Then
                    ' Installs the new words 64 to 95 one at a time, saving each old one in CurE.
                    ' CalcEEPROMHL runs after each word changes.
                    For Ln = 64 To 95
                        CurE(Ln) = EEPROM(Ln)
                        EEPROM(Ln) = NewE(Ln)
                        CalcEEPROMHL(Ln)
                    Next
                    ' UpdateOptions runs while the file's values are in place, so the options
                    ' shown come from the file.
                    UpdateOptions()
                    If Not UpdateEEPROM Then
                        ' Without UpdateEEPROM, the saved words are written back, and the EEPROM
                        ' image keeps its previous contents.
                        For Ln = 64 To 95
                            EEPROM(Ln) = CurE(Ln)
                            CalcEEPROMHL(Ln)
                        Next
                    End If
                Else
                    ResOC = True
                End If
            End If
        End If
        Return (Not ResOFO And Not ResOC)
    End Function

#End Region
#Region "Open Preset to Temp"


    ''' <summary>
    ''' Parses a preset or backup file of DW lines into PresetTemp, starting at row
    ''' PStart(PStartNum). It returns False on an open or read failure or an overrun.
    ''' </summary>
    Public Function LoadPresetToTemp(ByVal FName As String, ByVal PStartNum As Short) As Boolean
        Dim ResOFO As Boolean
        Dim FS As IO.FileStream = Nothing
        Dim SR As IO.StreamReader = Nothing
        Dim ResL As Boolean = False
        Dim I As Short
        Dim J As Short
        Dim LV(15) As Boolean
        Dim S As String
        Try
            FS = New IO.FileStream(FName, IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read)
            SR = New IO.StreamReader(FS)
        Catch ex As Exception
            ResOFO = True
        End Try
        ' Every temp row up to PStart(76) is cleared first, so rows the file does not reach read
        ' as False.
        For I = 0 To PStart(76)
            For J = 0 To 15
                PresetTemp(I, J) = False
            Next
        Next
        If Not ResOFO Then 'Opened the file
            FS.Seek(0, System.IO.SeekOrigin.Begin)
            SR.DiscardBufferedData()
            S = " "
            For I = PStart(PStartNum) To PStart(PStartNum + 1) - 1
                Do While Not (SR.EndOfStream) And Not (ResOFO)
                    Try
                        S = SR.ReadLine()
                    Catch ex As Exception
                        S = ""
                        ResOFO = True
                    End Try
                    If Len(S) >= 21 Then 'Complete Preset Line
                        Select Case True
                            ' A line counts as a comment only if // is in the first two columns;
                            ' indented comment text is not treated that way.
                            Case Mid(S, 1, 2) = "//" 'Comment so ignore this line
                            Case Mid(LTrim(S), 1, 2) = "DW" 'Get Data
                                ' The text after DW is trimmed on the left, and its first 16
                                ' characters go to Textbintobin as one row of 16 Booleans.
                                S = LTrim(Mid(LTrim(S), 3))
                                ' A DW line with fewer than 16 characters after trimming is
                                ' skipped and does not advance I.
                                If Len(S) >= 16 Then
                                    LV = Textbintobin(Mid(S, 1, 16))
                                    For J = 0 To 15
                                        PresetTemp(I, J) = LV(J)
                                    Next
                                    I += 1
                                End If
                        End Select
                    End If
                    ' A file fills the slots from PStartNum on as far as it goes (a backup holds
                    ' several presets and their segment checksums). Trips once it holds one more
                    ' data line than the slots up to 75 have rows. Fewer lines leave the remaining
                    ' rows False.
                    If I > PStart(76) Then ResOFO = True
                Loop
            Next
            Try
                ' The close result feeds the return value, so a failed close also makes the load
                ' report False.
                FS.Close()
            Catch ex As Exception
                ResOFO = True
            End Try
        End If
        Return Not ResOFO
    End Function

#End Region
End Class
