Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports System.IO
Imports System.Threading
Imports System.Timers
Partial Public Class MainForm

    Inherits System.Windows.Forms.Form

#Region "Main Form Load"
    ''' <summary>
    ''' Runs once when the form loads. It reads stored settings, resets shared flags and counters,
    ''' builds the baseline preset tables and opens the serial port. It then hides every charger tab
    ''' and most menu items, so only the firmware tab shows. StartupDone stays False until every
    ''' step below has run.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StartupDone = False
        StartWithFile = "" 'file name for file to start software with, normally nothing
        SlaveRecievedNum = -1
        ' Only the first command-line argument is used, because the loop exits after its first
        ' pass. With no arguments, StartWithFile keeps the empty value set above.
        For Each s As String In My.Application.CommandLineArgs 'see if passed an argument
            Try
                StartWithFile = s
            Catch ex As Exception
                StartWithFile = "" 'if error then just clear file name
            End Try
            Exit For 'only use first argument here
        Next

        ' The safety min/max limits are set before BackupPresetControls runs, so the backup holds
        ' controls that already carry their limits.
        GetObjectLocations()
        OldSlavesFound = -1
        Randomize()
        WebTimeoutLonger = 0
        SetDischargeVoltsMin() 'set SafetyMin based on preset type
        SetDischargeVoltsMax() 'set SafetyMax based on preset type
        SetChargeVoltsMin() 'set SafetyMin based on preset type
        SetChargeVoltsMax() 'set SafetyMax based on preset type
        SetBalanceStartVoltsMin()
        SetBalanceStartVoltsMax() 'set SafetyMax based on preset type
        SetLowVoltRestoreMin()
        SetLowVoltRestoreMax()
        BackupPresetControls()
        ' Boolean settings are stored as the text "True" or "False". Any other stored text, or a
        ' missing key, leaves the item unchecked.
        AdvancedProperties.Checked = (GetSetting(RegTitle, "config", "View Advanced Properties", "False") = "True")
        DisableGraphing.Checked = (GetSetting(RegTitle, "config", "Disable Graphing", "False") = "True")
        DisableCompression.Checked = (GetSetting(RegTitle, "config", "Disable Compression", "False") = "True")
        CreateDesktopIcon()

        CopyPreset = 0
        CutPreset = 0
        ShowStartPacksUpgrade = False
        StartPacksUpgraded = False
        UploadGraphIDNum = 0
        UploadingWebGraph = False
        DownloadGraphIDNum = 0
        WebGraph = False
        DownloadedIDNum = 0
        DeleteIDNum = 0
        FUIM3Detected = False
        DFile = ""
        ShowSafetyScreens = False
        ShowTechnical = False
        ShowWebDeveloper = False
        FileSaveDialog = False
        RecordingCNT = 0 'no need to mark 0 as record start
        ' The password check ignores case because of UCase. With the default "None", developer
        ' mode stays off.
        ShowDeveloper = UCase(GetSetting(RegTitle, "config", "Developer Password", "None")) = "ALLOW DEVELOPER"
        If ShowDeveloper Then AdvancedProperties.Text = "Developer Properties"

        ' UseFast is always True here, so each test below reduces to "stored rate equals this
        ' text". For example, a stored "60 Sec" fails the first test (True = False) and passes the
        ' second. Any value other than 1, 60 or 120 Sec, including a missing key (default "10
        ' Sec"), falls through and checks Update10Sec.
        Dim UseFast As Boolean = True ' ***** USE FAST Graph Scan Delay *****
        If UseFast = (GetSetting(RegTitle, "config", "Graphing Update Rate", "10 Sec") = "1 Sec") Then
            Update1Sec.Checked = True
            Update10Sec.Checked = False
            Update60Sec.Checked = False
            Update120Sec.Checked = False
        ElseIf UseFast = (GetSetting(RegTitle, "config", "Graphing Update Rate", "10 Sec") = "60 Sec") Then
            Update1Sec.Checked = False
            Update10Sec.Checked = False
            Update60Sec.Checked = True
            Update120Sec.Checked = False
        ElseIf UseFast = (GetSetting(RegTitle, "config", "Graphing Update Rate", "10 Sec") = "120 Sec") Then
            Update1Sec.Checked = False
            Update10Sec.Checked = False
            Update60Sec.Checked = False
            Update120Sec.Checked = True
        Else
            If UseFast Then
                Update1Sec.Checked = False
                Update10Sec.Checked = True
                Update60Sec.Checked = False
                Update120Sec.Checked = False
            End If
        End If

        ' Must run before the preset tables below are cleared and checksummed, since those arrays
        ' depend on battery count.
        LoadBatteryTypeRange() 'initialize preset arrays that depend on battery count
        DschAmpsShown = False
        UpdateVersion = 0 '0=no update available, 1=update start available, 2=150XT to 155XT update
        PresetSelected = 1 'make sure always have selected preset, even if error in code reading preset
        PresetBusy = False
        CommandBusy = False
        StartUpdateBusy = False
        WebPresetsBindingSource.Sort = "LCD1"
        ErrorLogBindingSource.Sort = "DateTime DESC"
        ScanFirmware = False
        ErrorsLoggedCNT = 0
        IgnoreErrorsLogged = False
        CoreDumpMessageShowing = False
        LastPresetTab = General
        Dim x As Short
        Dim y As Short

        ' Clears all three preset bit tables: rows 0 through PStart(76) and 16 bit columns each.
        For x = 0 To PStart(76) '76+1 messages
            For y = 0 To 15
                PresetData(x, y) = False
                PresetTemp(x, y) = False
                InitPresetData(x, y) = False
            Next y
        Next x
        ' Computes and saves a checksum for each of presets 1 to 75 while the tables are still
        ' blank.
        For x = 1 To 75
            SaveChecksum(x, CalcPresetChecksum(x, False))
        Next x
        ' The copy runs after the checksum pass, so InitPresetData takes in whatever that pass
        ' wrote into PresetData. It then serves as the untouched reference copy.
        For x = 0 To PStart(76) '76+1 messages
            For y = 0 To 15
                InitPresetData(x, y) = PresetData(x, y) 'initialize this preset info
            Next y
        Next x

        ' Clearing first keeps a repeated load from adding the speed options twice.
        ScrollSPD.Items.Clear()
        ScrollSPD.Items.AddRange(LoadScrollSPDRange()) 'add options
        GoodFrames = 0
        BadFrames = 0
        BadFramesCRC = 0
        LinkLost = 0
        SendCode = False
        UpgradeShown = False
        WriteString = ""
        CommLossStep = 1
        CommList.Text = GetSetting(RegTitle, "config", "Viewer Serial Port", "Auto")
        ' A missing key gives "-1" through RVal, so each web view number starts at -1 when nothing
        ' was saved.
        WebViewN1 = RVal(GetSetting(RegTitle, "config", "WebViewN1", "-1"))
        WebViewN2 = RVal(GetSetting(RegTitle, "config", "WebViewN2", "-1"))
        WebViewN3 = RVal(GetSetting(RegTitle, "config", "WebViewN3", "-1"))

        ' The "Blank" default only comes back when the key is missing. In that case "None" is
        ' written, so later reads find a stored value. A password already stored is left
        ' unchanged.
        If GetSetting(RegTitle, "config", "Technical Password", "Blank") = "Blank" Then 'clear password
            SaveSetting(RegTitle, "config", "Technical Password", "None")
        End If
        If GetSetting(RegTitle, "config", "Beta Password", "Blank") = "Blank" Then 'clear password
            SaveSetting(RegTitle, "config", "Beta Password", "None")
        End If
        ' Any stored value other than "No" shows the production controls and sets FUIM3Detected.
        ' That flag also makes the port-open step further down try only once instead of twice.
        If GetSetting(RegTitle, "config", "Production Ready", "No") = "No" Then
            SaveSetting(RegTitle, "config", "Production Ready", "No")
        Else
            ProductionReady.Visible = True
            ProductionReady2.Visible = True
            Firmware19KBS.Visible = True 'always beta
            FUIM3Detected = True 'treat like FUIM3 since could have HW ready for release.
        End If

        OEMPassword = GetSetting(RegTitle, "config", "OEM Password", "")
        ' An empty OEM password hides the OEM label. Otherwise the label shows the password
        ' followed by " OEM".
        If OEMPassword = "" Then
            OEMPasswordOUT.Visible = False
        Else
            OEMPasswordOUT.Text = OEMPassword & " OEM"
            OEMPasswordOUT.Visible = True
        End If

        If GetSetting(RegTitle, "config", "Show LogBox", "False") = "True" Then
            LogBox.Show()
        End If

        If GetSetting(RegTitle, "config", "Average IR", "True") = "True" Then
            GraphsWin.AverageIR.Checked = True
        End If

        If GetSetting(RegTitle, "config", "Randomize Paint", "True") = "True" Then
            GraphsWin.RandomPaint.Checked = True
        End If

        If GetSetting(RegTitle, "config", "Show Balance Current", "True") = "True" Then
            ShowBalanceCurrent.Checked = True
        End If

        If GetSetting(RegTitle, "config", "Show Charge Current", "False") = "True" Then
            ShowChargeCurrent.Checked = True
        End If

        ShowBypassPercent.Checked = True 'always true (not used in display)

        If GetSetting(RegTitle, "config", "Show 4 Decimals", "False") = "True" Then
            Show4Decimals.Checked = True
        End If

        Dim pRate As Single = RVal(GetSetting(RegTitle, "config", "Pack Rating", "2.00"))
        ' ContainsKey looks the tab up by its name, "Properties". The tab is removed only when
        ' present, so a missing tab causes no error.
        If PresetTabs.Controls.ContainsKey("Properties") Then
            PresetTabs.Controls.Remove(Properties)
        End If

        SkipLineCNT = 0
        ScanItemNum = 1 'start with 1st item in comm list for autoscan
        ScanDelay = 0
        NoDataMAX = 3
        ' NoDataCNT starts at its limit of 3.
        NoDataCNT = NoDataMAX 'initialize no data to maximum allowed
        PresetsLoaded = False
        OptionsLoaded = False
        PopulateLoadedPresets = False
        PopulateOptions = False
        SavingFile = False
        DecompressingFile = False
        GraphsWin.GetPrevious = False
        NewCycleNumber = True
        ShowGraphsWin = False
        ShowStartWin = False 'set after com port scan
        ShowChooseCycleWin = False
        ShowFuelWizardWin = False
        ShowWebSubmitWin = False
        ShowWebEditWin = False
        ShowSubmitWin = False
        ShowSubmitPCWin = False
        ShowCalibrationWin = False
        ShowVersionWin = False
        ShowBanannaWin = False

        ValidData = False
        ' Sixteen entries (indices 0 to 15) per charger array, matching the stated limits.
        For x = 0 To 15 'MAX_DSCH(15) == MAX_CHG(15)
            ChargerFound(x) = False
            ReadErrorLog(x) = False
            DeleteErrorLog(x) = False
        Next
        SoftwareLog = "Software Started " & TimeString & "  " & DateString

        'first open port with pic code
        If CommList.Text = "Auto" Then
            ' In Auto mode the last port that answered a poll is reused. If none was saved, the
            ' value is "Auto", and openport does nothing for that name, so the port stays closed.
            Dim LastComm As String = GetSetting(RegTitle, "config", "Last Good Viewer Serial Port", "Auto")
            openport(LastComm)
            ' openport closes the port before reopening it, so this second attempt is a full
            ' retry. It runs only when FUIM3Detected is still False.
            If FUIM3Detected = False Then
                openport(LastComm)
            End If
        Else
            openport(CommList.Text)
            If FUIM3Detected = False Then
                openport(CommList.Text)
            End If
        End If

        OutputLineCNT = 0
        GraphRefreshCNT = 0
        GetAllMinMax(True)
        ShowFirmwareSteps()
        SendCode = False

        ' With AutoReset False, each Start gives exactly one Elapsed event. OnTimedEvent restarts
        ' the timer after each page, so code pages go out one at a time. The timer stays idle
        ' until programming starts.
        AddHandler TXTimer.Elapsed, AddressOf OnTimedEvent
        TXTimer.AutoReset = False
        TXTimer.Enabled = False

        ' Every charger tab is taken off at startup, leaving the firmware tab. SelectTab finds
        ' that tab by its name.
        ChargerTabs.Controls.Remove(TabCell)
        ChargerTabs.Controls.Remove(TabIR)
        ChargerTabs.Controls.Remove(TabSupply)
        ChargerTabs.Controls.Remove(TabTechnical)
        ChargerTabs.Controls.Remove(TabOptions)
        ChargerTabs.Controls.Remove(TabPresets)
        ChargerTabs.Controls.Remove(TabErrors)
        ChargerTabs.Controls.Remove(TabWeb)
        ChargerTabs.Controls.Remove(TabData)
        ChargerTabs.Controls.Remove(TabInfo)
        ChargerTabs.Controls.Remove(TabErrorLog)
        ChargerTabs.Controls.Remove(TabPCErrorLog)
        ChargerTabs.SelectTab("TabFirmware")

        'hide menu items at start
        FileOpen.Visible = False
        ' The File, Edit, View and Tools items stay hidden from here on until other code shows
        ' them again.
        FileClose.Visible = False
        FileSave.Visible = False
        FileSaveAs.Visible = False

        MenuItem2.Visible = False
        FileExport.Visible = False
        ExportCBA.Visible = False
        ExportText.Visible = False

        MenuItem9.Visible = False
        FileOpenPreset.Visible = False
        FileOpenGraphPreset.Visible = False
        FileSavePreset.Visible = False
        FileUploadSeparator.Visible = False
        FileRestorePresets.Visible = False

        FileBackupPresets.Visible = False
        FileBackupLibrary.Visible = False
        MenuItem10.Visible = False
        MenuItem7.Visible = False
        LibraryFileOpenPreset.Visible = False
        MenuItem5.Visible = False
        LibraryFileRestorePresets.Visible = False
        LibraryFileRestoreTasks.Visible = False
        MenuItem4.Visible = False
        LibraryEmail.Visible = False
        FileImportFuelTable.Visible = False
        ImportFuelfromPreset.Visible = False
        MenuItem17.Visible = False
        FilePrint.Visible = False
        MenuItem16.Visible = False

        EditMenu.Visible = False
        EditCopy.Visible = False
        EditCut.Visible = False
        MenuItem11.Visible = False
        EditPaste.Visible = False

        ViewMenu.Visible = False
        ViewCalibration.Visible = False
        ViewGraphs.Visible = False
        ViewOptions.Visible = False
        CellDisplayOptions.Visible = False
        ShowBalanceCurrent.Visible = False
        ShowChargeCurrent.Visible = False
        ShowBypassPercent.Visible = False
        Show4Decimals.Visible = False
        GraphingUpdate.Visible = False
        Update1Sec.Visible = False
        Update10Sec.Visible = False
        Update60Sec.Visible = False
        Update120Sec.Visible = False
        DisableGraphing.Visible = False
        DisableCompression.Visible = False
        ActivateOEM.Visible = False

        ToolsMenu.Visible = False
        ToolsGenerateFuel.Visible = False
        ' Selects the last firmware entry. The list must hold at least one item, since an empty
        ' list gives index -1 and raises an exception.
        FirmwareList.SelectedItem = FirmwareList.Items(FirmwareList.Items.Count - 1)
        UpdateBetaFirmware()
        WriteLogBox("******StartupDone******")
        ScaleForm()

        StartupDone = True

    End Sub
#End Region 'Main Form Load

#Region "TX Timer event"
    ''' <summary>
    ''' Sends one 256-byte code page from D on each timer firing and advances SentCodePages. It
    ''' restarts TXTimer until CodePages pages have gone out. SendCode selects the packet with a
    ''' 7-byte header; SendPLCode selects the one with a 9-byte header that also carries the total
    ''' page count. If neither flag is set, the timer is switched off.
    ''' </summary>
    Private Sub OnTimedEvent(source As Object, e As ElapsedEventArgs)
        Dim StartTimer As Int32
        StartTimer = My.Computer.Clock.TickCount
        Dim s As String
        s = ""
        Dim finished As Boolean = False
        If SendCode = True Then
            Dim response(512) As Byte
            Dim y As Integer
            Dim x As Integer
            response(0) = &H17
            response(1) = 4
            response(2) = 19
            response(3) = 2
            response(4) = 1
            ' The page number goes into bytes 5 and 6 low byte first. For example, page 3 gives 3,
            ' 0, and its data is D(768) through D(1023).
            response(5) = (SentCodePages And 255)
            response(6) = (SentCodePages >> 8) And 255
            For y = 0 To 255
                response(y + 7) = D(SentCodePages * 256 + y)
            Next y
            ' The CRC is seeded with the same &H5AD2 as the poll packet in openport. It runs over
            ' the 263 header and data bytes (indices 0 to 262), and its low then high byte fill
            ' indices 263 and 264.
            x = &H5AD2
            For y = 0 To 262
                CRC16Byte(response(y), x)
            Next y
            response(263) = (x And 255)
            response(264) = (x >> 8) And 255
            SerialPort1.Write(response, 0, 265)

            WriteLog("Finished writing page:")
            WriteLog(SentCodePages)
            ' The counter moves on only after the write, so the progress shows pages already sent.
            ' For example, with CodePages = 40, finishing page 3 sets SentCodePages to 4 and shows
            ' "10% complete".
            SentCodePages = SentCodePages + 1
            PresetStatus.Text = "Programming V" & Format(UpdateVersion / 100, "0.00") & "  (" & Format(100 * SentCodePages / CodePages, "0") & "% complete)"
            If SentCodePages = CodePages Then
                finished = True
            End If
            System.Threading.Thread.Sleep(10)

            If finished = False Then
                ' The timer must be restarted by hand, because AutoReset is False.
                TXTimer.Start()
            Else
                WriteLog("Download complete.")
                Dim x2 As Boolean = True
                If x2 = True Then
                    WriteStatus("Download Complete!")
                    WriteLog("Download Passed!")
                    ShowDownloadComplete = True
                Else
                    WriteStatus("Errors in Download")
                    WriteLog("Download Failed")
                    ShowDownloadCorrupt = True
                End If

                ' Clearing SendCode without restarting the timer ends the download. A later
                ' firing, if any, would find neither flag set and disable the timer.
                SendCode = False
            End If
        ElseIf SendPLCode = True Then
            Dim response(512) As Byte
            Dim y As Integer
            Dim x As Integer

            response(0) = &H17
            response(1) = 4
            response(2) = 41
            response(3) = 4
            response(4) = 1

            ' This packet carries the current page and the total page count, each low byte first,
            ' ahead of the 256 data bytes that start at index 9.
            response(5) = (SentCodePages And 255)
            response(6) = (SentCodePages >> 8) And 255
            response(7) = (CodePages And 255)
            response(8) = (CodePages >> 8) And 255
            For y = 0 To 255
                response(y + 9) = D(SentCodePages * 256 + y)
            Next y
            x = &H5AD2
            ' The CRC covers indices 0 to 264, that is 9 header bytes plus 256 data bytes. It
            ' lands at 265 and 266, so 267 bytes are written.
            For y = 0 To 264
                CRC16Byte(response(y), x)
            Next y
            response(265) = (x And 255)
            response(266) = (x >> 8) And 255
            SerialPort1.Write(response, 0, 267)

            WriteLog("Finished writing page:")
            WriteLog(SentCodePages)
            SentCodePages = SentCodePages + 1
            PresetStatus.Text = "Programming   (" & Format(100 * SentCodePages / CodePages, "0") & "% complete)"
            If SentCodePages = CodePages Then
                finished = True
            End If
            System.Threading.Thread.Sleep(10)

            If finished = False Then
                TXTimer.Start()
            Else
                WriteLog("Download complete.")
                Dim x2 As Boolean = True
                If x2 = True Then
                    WriteStatus("Download Complete!")
                    WriteLog("Download Passed!")
                    ShowDownloadComplete = True
                Else
                    WriteStatus("Errors in Download")
                    WriteLog("Download Failed")
                    ShowDownloadCorrupt = True
                End If

                SendCode = False
            End If
        Else
            ' Neither send flag is set, so the timer is stopped.
            TXTimer.Enabled = False
        End If
    End Sub
#End Region 'TX Timer

    ''' <summary>
    ''' The reply length WaitRXData waits for; Mono's SerialPort has no ReceivedBytesThreshold.
    ''' </summary>
    Private RXThresholdBytes As Integer = 1

    ''' <summary>
    ''' Records how many reply bytes WaitRXData should wait for. Any pending input is dropped, then
    ''' the code pauses 100 ms before setting the port threshold. RXThresholdBytes is stored even if
    ''' setting the threshold fails, so WaitRXData still works. EndRXWait is cleared last, so a
    ''' DataReceived event from before this call cannot end the next wait.
    ''' </summary>
    Private Sub RXThresholdNum(ByVal NumBytes As Integer)
        RXThresholdBytes = NumBytes
        Try
            SerialPort1.ReadExisting()
            Thread.Sleep(100)
            SerialPort1.ReceivedBytesThreshold = NumBytes
        Catch ex As Exception
            WriteLogBox("ERROR Setting ReceivedBytesThreshold")
        End Try
        EndRXWait = False
    End Sub
    ''' <summary>
    ''' Same steps as RXThresholdNum, but the expected byte count is the length of the given reply
    ''' text.
    ''' </summary>
    Private Sub RXThreshold(ByVal Txt As String)
        RXThresholdBytes = Len(Txt)
        Try
            SerialPort1.ReadExisting()
            Thread.Sleep(100)
            SerialPort1.ReceivedBytesThreshold = Len(Txt)
        Catch ex As Exception
            WriteLogBox("ERROR Setting ReceivedBytesThreshold")
        End Try
        EndRXWait = False
    End Sub

    ''' <summary>
    ''' Polls every 50 ms, at most y times, and stops early once DataReceived has set EndRXWait or
    ''' the expected byte count is waiting. A final 50 ms pause always follows. For example, Pad50mS
    ''' = 4 and 9 bytes at 115200 baud gives 4 + 1800/115200 ≈ 4.02, stored in a Short as 4. That is
    ''' at most 200 ms of polling plus 50 ms.
    ''' </summary>
    Private Sub WaitRXData(ByVal Pad50mS As Short)
        Try
            Dim x As Short
            Dim y As Short = Pad50mS + (20 * RXThresholdBytes * 10 / SerialPort1.BaudRate) 'pad by 50mS+time to send at this particular baud rate
            For x = 1 To y
                Thread.Sleep(50)
                ' BytesToRead is checked as well as EndRXWait, so the wait still ends when the
                ' bytes arrive without a DataReceived event.
                If (EndRXWait Or (SerialPort1.BytesToRead >= RXThresholdBytes)) Then
                    Exit For
                End If
            Next x
            ' Any exception, such as from a closed port, ends the wait quietly.
            Thread.Sleep(50)
        Catch ex As Exception
            'Do Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Only raises a flag, which WaitRXData polls from the thread that is waiting.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(sender As Object, e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        EndRXWait = True
    End Sub

    ''' <summary>
    ''' Closes any open port, then opens the named port at 115200 baud and polls it up to three
    ''' times for a firmware version. Empty and "Auto" names are skipped entirely, so the port stays
    ''' closed and Port1OPEN is left as it was. If no valid reply comes back, the port is closed
    ''' again. On success, ChargerFound(0) is set and FirmVersion holds the reported version.
    ''' </summary>
    Private Sub openport(ByVal P As String)
        Dim ContinueWithFirm As Boolean
        Dim OpenedFirm As Boolean = False
        Dim WriteTimeout As Boolean = False
        ContinueWithFirm = False
        Try
            SerialPort1.Close()
        Catch ex As Exception
            'do nothing
        End Try
        If (P <> "") And (P <> "Auto") Then
            Try
                SerialPort1.PortName = P 'set comm port
                SerialPort1.BaudRate = 115200 'set the buadrate
                SerialPort1.Open()   'open the port
                SoftwareLog = SoftwareLog & vbCrLf & P & " Opened  " 'track open steps
                OpenedFirm = True
                WriteStatusNoRefresh("Open Port " & P)
            Catch ex As Exception
                SoftwareLog = SoftwareLog & vbCrLf & P & " FAILED to open " & TimeString 'track open steps
            End Try
            If OpenedFirm = True Then
                Dim DetectCNT As Short
                For DetectCNT = 1 To 3 'try 3 times
                    WriteTimeout = False
                    ' Each try waits 100 ms and drops both buffers, so a partial reply from an
                    ' earlier try cannot be read as this one's answer.
                    System.Threading.Thread.Sleep(100)
                    Try
                        SerialPort1.DiscardInBuffer()
                        SerialPort1.DiscardOutBuffer()
                        ' The 50 ms write timeout makes a stalled port throw. That marks this try
                        ' as failed instead of blocking.
                        SerialPort1.WriteTimeout = 50  'set timeout
                        Dim buffer(9) As Byte
                        Dim x As Integer
                        Dim y As Integer
                        buffer(0) = &H17 'start of wombat packet
                        buffer(1) = 4 'to slave #4 for autoinit
                        buffer(2) = 1
                        buffer(3) = 2 'length is 2
                        buffer(4) = 0 'first 2 bytes data are 0
                        buffer(5) = 0
                        buffer(6) = 0
                        y = &H5AD2 'start CRC with 5A then D2
                        ' The CRC covers bytes 0 to 6, and its low then high byte fill bytes 7 and
                        ' 8, giving the 9-byte poll.
                        For x = 0 To 6 '0-6 is not CRC
                            CRC16Byte(buffer(x), y)
                        Next
                        buffer(7) = y And 255 'put lo byte of CRC in byte 7
                        buffer(8) = (y >> 8) And 255 'put hi byte of CRC in byte 8
                        SerialPort1.Write(buffer, 0, 9) 'write the poll code out
                        System.Threading.Thread.Sleep(200) 'wait for response
                    Catch ex As Exception
                        WriteTimeout = True
                    End Try
                    If WriteTimeout = False Then
                        Try
                            Dim Bufr(9) As Byte
                            ' The reply is read only if all 9 bytes arrived within the 200 ms
                            ' wait. Otherwise this try fails, and the next try discards the
                            ' partial bytes.
                            If SerialPort1.BytesToRead >= 9 Then
                                SerialPort1.Read(Bufr, 0, 9)
                                If (Bufr(0) = &H17) And (Bufr(2) = 2) And (Bufr(3) = 2) And (Bufr(4) = 0) Then
                                    'autoinit succeeded
                                    FirmVersion = Bufr(5) + Bufr(6) * 256 'save version on open
                                    WriteLog("Firwmare version received:")
                                    WriteLog(FirmVersion)
                                    ContinueWithFirm = True
                                    ' Setting the counter to its last value makes the loop end
                                    ' after this pass, so no further polls are sent.
                                    DetectCNT = 3 'set to last try
                                Else
                                    WriteLog("Unable to parse POLL_RESPONSE")
                                End If
                            End If
                        Catch ex As Exception
                            'Error reading from port
                        End Try
                    End If
                Next
            End If

            If ContinueWithFirm = False Then
                Try
                    SoftwareLog = SoftwareLog & " WriteTimeout CLOSING PORT" & TimeString
                    SerialPort1.Close()
                Catch ex As Exception
                    'do nothing
                End Try
            End If

            If (OpenedFirm = True) And (ContinueWithFirm = True) Then
                ChargerFound(0) = True
                ' In Auto mode the label also names the port, since the user did not pick it.
                If CommList.Text = "Auto" Then
                    Port1OPEN.Text = SerialPort1.PortName & " OPEN"
                Else
                    Port1OPEN.Text = "OPEN"
                End If
                Port1OPEN.Visible = True
            Else
                Port1OPEN.Visible = False
                Port1OPEN.Text = "OPEN"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reopens AutoCommName at 115200 baud without polling. It does not check the version or update
    ''' ChargerFound or Port1OPEN, so the caller has to know the port already answers.
    ''' </summary>
    Private Sub openportfast()
        Dim OpenedFirm As Boolean = False
        Try
            SerialPort1.Close()
        Catch
        End Try
        Try
            SerialPort1.PortName = AutoCommName 'set comm port
            SerialPort1.BaudRate = 115200 'set the buadrate
            SerialPort1.Open()   'open the port
            SoftwareLog = SoftwareLog & vbCrLf & AutoCommName & " Opened  " 'track open steps
            OpenedFirm = True
            WriteStatusNoRefresh("Open Port " & AutoCommName)
        Catch ex As Exception
            SoftwareLog = SoftwareLog & vbCrLf & AutoCommName & " FAILED to open " & TimeString 'track open steps
        End Try
    End Sub

    ''' <summary>
    ''' Meant to be called repeatedly. While code is being sent it does nothing. While ScanFirmware
    ''' is set, it moves to the next CommList port every few calls and starts an update on any port
    ''' that answers a poll. Otherwise it reports that no data has arrived.
    ''' </summary>
    Private Sub ScanPorts()
        Dim SomeItem As String
        Dim Debugging As Boolean = True
        If SendCode = Debugging Then
            'do nothing
        ElseIf ScanFirmware = Debugging Then 'false scans for charger, true scans for firmware update
            ' A port is tried only when ScanDelay exceeds 4. After the reset to 1 and the
            ' increment at the end, the counter reaches 5 again on the fourth later call. So ports
            ' change every fourth call.
            If ScanDelay > 4 Then 'every 5th cycle change ports
                ScanDelay = 1
                SomeItem = ""
                ' CommList index 0 is never scanned: a zero index is bumped to 1 before use.
                If ScanItemNum = 0 Then ScanItemNum = 1
                If ScanItemNum <= CommList.Items.Count Then
                    Try
                        SomeItem = CommList.Items(ScanItemNum)
                        openport(SomeItem)
                        FirmwareBox.Text = FirmwareBox.Text & vbCrLf & "Checking Port " & SomeItem & " for firmware update..."
                    Catch ex As Exception
                        FirmwareBox.Text = FirmwareBox.Text & vbCrLf & "ERROR opening Port " & SomeItem
                    End Try
                    ' openport closes the port when the poll fails, so an open port here means the
                    ' device answered. Only then does StartUpdate run.
                    If SerialPort1.IsOpen = True Then
                        StartUpdate()
                    End If
                    If ScanFirmware = True Then
                        ScanItemNum = ScanItemNum + 1
                        ' After the last list entry, scanning wraps to index 1. It then shows the
                        ' problem steps and clears ScanFirmware, so the firmware scan stops after
                        ' one pass.
                        If ScanItemNum > CommList.Items.Count - 1 Then
                            ScanItemNum = 1
                            ShowProblemSteps()
                            ScanFirmware = False
                        End If
                    End If
                Else
                    ' A position past the end of the list is reset to 0. The next scan bumps it
                    ' back to 1.
                    ScanItemNum = 0
                End If
            End If
        Else
            If Debugging Then Status.Text = "No Data from " & Title
        End If
        ' The counter stops at 1000, so calls between scans cannot grow it without limit.
        If ScanDelay < 1000 Then
            ScanDelay = ScanDelay + 1
        End If
    End Sub
End Class
