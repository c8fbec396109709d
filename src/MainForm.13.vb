' Runs the form's periodic housekeeping and its firmware-update path. Timer1_Tick refreshes the
' serial-port list and the open indicator, reports the download outcome flags and services queued
' web requests. When no other command owns the port, it also starts one DoWork thread and later
' shows that thread's results. Choosing an entry in FirmwareList sets UpdateVersion;
' UpdateFirm_Click then calls FirmwareUpdateNow, which either arms an all-port scan or opens the
' chosen port and calls StartUpdate. StartUpdate and StartPowerlabUpdate load a .frw file into D,
' handshake over SerialPort1 and set SendCode so that TXTimer carries on the transfer, and
' GetObjectLocations records the designed layout and restores the saved window.
Option Explicit On

Imports System.IO
Imports System.IO.Ports
Imports System.Math

Imports System.Threading


Imports System.Security
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Runtime.InteropServices  'Allows Declare statements
Imports System.Deployment.Application




Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every tick: refreshes the port list and OPEN label, reports results flagged by the
    ''' download, acts on the web requests, shows the last charger poll and starts the next one,
    ''' and closes the form when CloseApplication is set.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' A new thread object is built on every tick, but it is started only at the end, and only
        ' when the busy checks there pass.
        Dim ThreadWorkObj As System.Threading.ThreadStart
        Dim ThreadWork As System.Threading.Thread
        Dim SerialCount As Short = 0
        Dim PortSelected(8) As Boolean
        Dim j As Short


        ThreadWorkObj = AddressOf DoWork
        ThreadWork = New Thread(ThreadWorkObj)

        UpdateMenu()


        'Check for serial ports 
        For Each sPortName As String In My.Computer.Ports.SerialPortNames
            SerialCount += 1
        Next
        ' The list holds one entry more than there are ports because of the "Auto" item, so three
        ' ports should give four items. Any other count rebuilds the whole list.
        If (SerialCount+1) <> CommList.Items.Count Then
            CommList.Items.Clear()
            CommList.Items.Add("Auto")
            For Each sPortName As String In My.Computer.Ports.SerialPortNames
                CommList.Items.Add(sPortName)
            Next
        End If

        If SerialPort1.IsOpen = True Then
            Try
                ' Reading BytesToRead serves as a probe. If it throws, the port is closed, so the
                ' label below hides and later ticks treat the port as shut.
                j = SerialPort1.BytesToRead
            Catch ex As Exception
                Try
                    SerialPort1.Close()
                Catch ex2 As Exception

                End Try
            End Try
        End If

        If SerialPort1.IsOpen = True Then
            ' In Auto mode the label names the port that was found, because the user did not pick
            ' it.
            If CommList.Text = "Auto" Then
                Port1OPEN.Text = SerialPort1.PortName + " OPEN"
            Else
                Port1OPEN.Text = "OPEN"
            End If
            Port1OPEN.Visible = True
        Else
            Port1OPEN.Visible = False
            Port1OPEN.Text = "OPEN"

        End If
        ' The upgrade prompt is skipped while code is being sent or while a completion message is
        ' still pending.
        If SendCode = False And ShowDownloadComplete = False Then
            CheckUpgrade()
        End If

        If ShowDownloadComplete = True Then
            If SerialPort1.IsOpen = True Then
                SerialPort1.Close()
            End If
            ' The flag is cleared before MsgBox because the timer keeps ticking while the box is
            ' open; clearing it first stops a later tick from showing the message again.
            ShowDownloadComplete = False
            FirmwareBox.Text = vbNewLine + "Firmware Programming Complete!"
            MsgBox("Firmware Programming Complete!", vbOKOnly + vbInformation, Title)
        End If
        If ShowDownloadCorrupt = True Then
            ' Cleared before the dialogs for the same reason as ShowDownloadComplete, so a tick
            ' that runs during the message box does not repeat it.
            ShowDownloadCorrupt = False
            ShowProblemSteps()
            Dim Msg As String
            Msg = "Errors were found while programming the firmware."
            Msg = Msg + vbNewLine + "Please do the following steps."
            Msg = Msg + vbNewLine + "1)  Verify the correct Comm Port."
            Msg = Msg + vbNewLine + "2)  Click Update firmware again."
            MsgBox(Msg, vbOKOnly + vbInformation, Title)
        End If
        ScanPorts()
        Status.Text = "Firmware Update Utility"
        ' Requests left by WebEdit, WebSubmit and SubmitError. Upload and download clear their ID
        ' first; DeleteWebPreset clears its ID last, so the timer is off while it runs.
        If DeleteIDNum <> 0 Then
            Timer1.Enabled = False
            DeleteWebPreset()
            Timer1.Enabled = True
        End If
        If UploadGraphIDNum <> 0 Then UploadErrorGraph()
        If DownloadGraphIDNum <> 0 Then DownloadErrorGraph()
        ' One DoWork at a time. Its results are shown here, on the form's thread, once it has
        ' finished, and the next one is started only while no other command has the port. The
        ' frame is taken before ConvertData, which can show a message while this timer ticks on.
        If Not DoWorkBusy Then
            j = SlaveRecievedNum
            SlaveRecievedNum = -1
            ' A value of -1 means nothing new arrived, and NoDataCNT then counts idle ticks,
            ' stopping at 1000. When the received index is 0, the data also go to RecordData.
            If j >= 0 Then
                ConvertData(j)
                If j = 0 Then RecordData()
            ElseIf NoDataCNT < 1000 Then
                NoDataCNT += 1S
            End If
            ' Both reload requests are one-shot flags, cleared before acting so each request runs
            ' once.
            If PopulateLoadedPresets Then PopulateLoadedPresets = False : LoadAllPresets(True, False)
            If PopulateOptions Then PopulateOptions = False : UpdateOptions()
            CheckPresetsChanged()
            CheckOptionsChanged()
            If ValidData Then
                ' SlaveShowNum is re-read from CellsSlaveNumBox on every tick, so the slave viewer
                ' follows whatever the box shows.
                SlaveShowNum = SlaveTextToNum(CellsSlaveNumBox.Text)
                UpdateMasterViewer(0)
                UpdateSlaveViewer(SlaveShowNum)
                UpdateTechnical(0)
                UpdateButtons(0)
            End If
            If FuelWizardWin.Visible Then FuelWizardWin.UpdateStatus()
            ' The wizard's Generate Fuel run (Command 3) has ended once the charger reports it complete.
            ' The timer is off while its messages show, as Command stays 3 until it has sent the table.
            If FuelWizardWin.Command = 3 And CDComplete(0) Then
                Timer1.Enabled = False
                GenerateFuelTable()
                Timer1.Enabled = True
            End If
            If Not (CommandBusy Or PresetBusy Or SendCode Or StartUpdateBusy) Then
                ' DoWorkBusy is set here, on the form thread, before Start. The next tick
                ' therefore cannot launch a second thread even if DoWork has not begun yet.
                DoWorkBusy = True
                ThreadWork.Start()
            End If
        End If
        ' Closing happens here, on the form's thread, after the rest of this tick's work has been
        ' done.
        If CloseApplication = True Then
            Close()
        End If


    End Sub
    ''' <summary>
    ''' Returns True when VersionTXT names a beta or breaks the expected layout: a point followed by
    ''' at least four characters, the third of which is a space or B. For "1.12 x" the point is at 2
    ''' of 6, so 2 &gt; 2 fails and the fifth character is a space, giving False. For "1.12", 2 &gt;
    ''' 0 gives True, and "1.12 beta" is True from the BETA search.
    ''' </summary>
    Function CheckBeta(ByVal VersionTXT As String) As Boolean
        Dim BetaString As Boolean = False
        Dim VersionFormat As Boolean = False
        Dim test As Boolean
        Dim DecLoc As Short

        test = InStr(UCase(VersionTXT), "BETA", CompareMethod.Text) > 0
        If test = True Then
            BetaString = True

        End If
        DecLoc = InStr(VersionTXT, ".", CompareMethod.Text)
        If DecLoc = 0 Then
            VersionFormat = True
        End If
        If DecLoc > Len(VersionTXT) - 4 Then
            VersionFormat = True
        End If
        ' When there is no point, DecLoc is 0, so this looks at the third character of the text.
        If UCase(Mid$(VersionTXT, DecLoc + 3, 1)) = "B" Then
            BetaString = True
        Else
            If Mid(VersionTXT, DecLoc + 3, 1) <> " " Then
                VersionFormat = True
            End If
        End If
        Return BetaString Or VersionFormat

    End Function
    ''' <summary>
    ''' Starts an update only once a version has been chosen. The button is disabled first, so a
    ''' second click cannot start another run while this one proceeds.
    ''' </summary>
    Private Sub UpdateFirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateFirm.Click
        NextUpdateVersion = 0


        ' Select Case True runs the first case whose expression is True, and the final Case True
        ' acts as the fallback.
        Select Case True

            Case UpdateVersion = 0
                MsgBox("Please Select which firmware to install.", vbOKOnly, Title)

            Case True
                UpdateFirm.Enabled = False


                Dim BetaNotSecure As Boolean = False
                If BetaNotSecure = False Then
                    FirmwareUpdateNow()
                End If



        End Select


    End Sub
    Private Sub FirmwareUpdateNow()


        Select Case True

            ' Auto mode only arms the scan state and locks CommList. StartUpdate later sees
            ' ScanFirmware, clears it and keeps this scan text in FirmwareBox.
            Case CommList.Text = "Auto"
                ScanDelay = 1
                ScanItemNum = 1
                ScanFirmware = True
                CommList.Enabled = False
                FirmwareBox.Text = "Scanning all Comm Ports for Firmware Update"

            Case True

                openport(CommList.Text)
                If SerialPort1.IsOpen = True Then
                    ' Versions are stored times 100, so 408 is logged as V4.08. A FirmVersion of 0
                    ' or less is logged as Dead.
                    If FirmVersion > 0 Then
                        StartLog("Starting Firmware upgrade from V" + Format$(FirmVersion / 100, "0.00") + " to V" + Format$(UpdateVersion / 100, "0.00"))
                    Else
                        StartLog("Starting Firmware upgrade from Dead to V" + Format$(UpdateVersion / 100, "0.00"))
                    End If
                    StartUpdate()

                Else
                    MsgBox("The Comm Port is not open.  Please select a valid comm port setting, or check for other software that could be using the port.", vbOKOnly, Title)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Replaces the FirmwareBox text with the fixed install steps.
    ''' </summary>
    Private Sub ShowFirmwareSteps()
        Dim Msg As String

        Msg = "                                              Firmware Update Steps"
        Msg = Msg + vbNewLine + "1)  Click on Download USB driver and follow instructions (first-time only)"
        Msg = Msg + vbNewLine + "2)  For PowerLab Touch, connect the main power and power up the charger"
        Msg = Msg + vbNewLine + "3)  Connect the PowerLab Touch or Bump Controller to the PC using the USB cable provided"
        Msg = Msg + vbNewLine + "4)  Select the firmware version you would like to install"
        Msg = Msg + vbNewLine + "5)  Click 'Update Firmware' to begin firmware install"
        Msg = Msg + vbNewLine + "6)  Wait for the complete message - do not interrupt"


        FirmwareBox.Text = Msg


    End Sub
    ''' <summary>
    ''' Loads the chosen .frw file and asks the bootloader to accept CodePages pages. On an
    ''' acknowledgement it hands the transfer to TXTimer. StartUpdateBusy is cleared in Finally,
    ''' which also runs on the early Returns and on exceptions.
    ''' </summary>
    Private Sub StartUpdate()
        'Grab code from CodeFile and send to powerlab
        Dim P As Integer
        Dim CodeRec As System.IO.FileStream
        Dim FirmFile As String
        Dim ReadFlag As Boolean
        Dim tempstring2 As String
        Dim CRCVal As Integer

        StartUpdateBusy = True

        ZeroLogTimer()
        ' Outcome flags are cleared so that Timer1_Tick does not report a stale result from an
        ' earlier run.
        ShowDownloadCorrupt = False
        ShowDownloadComplete = False

        WriteLog("")
        Try
            WriteLog("Starting Firmware Programming on port " + SerialPort1.PortName)
            If SerialPort1.IsOpen = True Then
                WriteLog("Serial port is open")
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
                SerialPort1.ReadExisting()
                CodeRec = Nothing

                ' Only these four versions map to a file. UpdateVersion comes from
                ' FirmwareList_SelectedIndexChanged.
                If UpdateVersion = 408 Then FirmFile = "BumpController_04_08.frw"
                If UpdateVersion = 410 Then FirmFile = "BumpController_04_10.frw"
                If UpdateVersion = 412 Then FirmFile = "BumpController_04_12.frw"
                If UpdateVersion = 413 Then FirmFile = "BumpController_04_13.frw"

                CodeRec = New System.IO.FileStream(Environment.CurrentDirectory + "\" + FirmFile, FileMode.Open, FileAccess.Read, FileShare.Read)

                CodeRec.Seek(0, SeekOrigin.Begin)
                ' The last four bytes of the file are a trailer rather than code, so CodeLen
                ' excludes them. The copy loop leaves the stream just before them, so the four
                ' ReadByte calls below place them in ULDL(7) to ULDL(10).
                CodeLen = CodeRec.Length - 4


                WriteLog("CodeLen:")
                WriteLog(CodeLen.ToString)
                CodeRec.Seek(0, SeekOrigin.Begin)
                For P = 1 To CodeLen
                    D(P - 1) = CodeRec.ReadByte
                Next
                ' Gives the count of 256-byte pages, sent low byte first. For example, 65536 code
                ' bytes give 256 pages, so ULDL(5) is 0 and ULDL(6) is 1.
                CodePages = CodeLen / 256
                Dim ULDL(13) As Byte  'The first line to send to the bootloader to initiate upload/download

                ULDL(0) = (&H17)
                ULDL(1) = (&H4)
                ULDL(2) = (&H5)
                ULDL(3) = (&H6)
                ULDL(4) = (&H0)
                ULDL(5) = (CodePages And &HFF)
                ULDL(6) = ((CodePages >> 8) And &HFF)
                ULDL(7) = (CodeRec.ReadByte)
                ULDL(8) = (CodeRec.ReadByte)
                ULDL(9) = (CodeRec.ReadByte)
                ULDL(10) = (CodeRec.ReadByte)

                ' Starting from this seed, CRC16Byte folds bytes 0 to 10 into CRCVal. The result
                ' goes out low byte first in bytes 11 and 12.
                CRCVal = &HB5DA 'Calculate the CRC value for the serial commands
                For P = 0 To 10
                    CRC16Byte(ULDL(P), CRCVal)
                Next
                ULDL(11) = (CRCVal And &HFF)
                ULDL(12) = ((CRCVal >> 8) And &HFF)

                Try
                    SerialPort1.DiscardInBuffer()
                Catch
                End Try
                ' Thirteen bytes go out: the header, the page count, the trailer and the CRC.
                SerialPort1.Write(ULDL, 0, 13)
                WriteLog("Firmware Download command sent")

                ' The fixed 200 ms wait is the only chance for the reply. If fewer than seven
                ' bytes have arrived by then, ReadFlag stays False and the check below ends the
                ' attempt.
                Thread.Sleep(200)

                Dim Buffer(7) As Byte
                If SerialPort1.BytesToRead >= 7 Then
                    SerialPort1.Read(Buffer, 0, 7)
                    ' The reply is accepted only with &H17 in bytes 0 and 2 and zeros in bytes 3
                    ' and 4. Byte 1 and bytes 5 and 6 are not checked.
                    If (Buffer(0) = &H17) And (Buffer(2) = &H17) And (Buffer(3) = 0) And (Buffer(4) = 0) Then
                        WriteLog("DOWNLOAD_FIRMWARE_ACK received")
                        ReadFlag = True
                    Else
                        WriteLog("Unable to parse FIRWMARE_ACK response")
                        Return
                    End If
                End If
                If Not ReadFlag Then WriteLog("No FIRMWARE_ACK response") : Return

                WriteStatus("Programming Firmware")
                WriteLog("Programming Firmware V" + Format$(UpdateVersion / 100, "0.00"))


                ' A run that came from the Auto scan keeps the scan text and appends the download
                ' note; otherwise the box starts afresh.
                If ScanFirmware = True Then
                    ScanFirmware = False
                    tempstring2 = FirmwareBox.Text
                Else
                    tempstring2 = vbNewLine
                End If

                tempstring2 = tempstring2 + vbNewLine + "Downloading V" + Format$(UpdateVersion / 100, "0.00") + " Firmware to " + Title + "."
                tempstring2 = tempstring2 + vbNewLine + vbNewLine + "Do not interrupt download."
                FirmwareBox.Text = tempstring2

                WriteLog("Starting Download")


                SentCodePages = 0
                DownloadSecCount = 0
                DataString = ""
                ' While SendCode is True, Timer1_Tick neither offers upgrades nor starts DoWork.
                ' TXTimer continues the transfer from here, ticking every 50 ms with the page and
                ' time counters reset.
                SendCode = True

                TXTimer.Enabled = True
                TXTimer.Interval = 50
                TXTimer.Start()

            End If
            WriteLog("Firmware Download command sent")
        Catch ex As Exception
            WriteLog("Download failed. Exception:")
            WriteLog(ex.ToString)
        Finally
            StartUpdateBusy = False
        End Try


    End Sub



    ''' <summary>
    ''' Follows the same flow as StartUpdate, except that the prepare command is sent and
    ''' acknowledged before any file is opened.
    ''' </summary>
    Private Sub StartPowerlabUpdate()
        'Grab code from CodeFile and send to powerlab
        Dim P As Integer
        Dim Port As Byte
        Dim Channel As Byte
        Dim CodeRec As System.IO.FileStream
        Dim FirmFile As String
        Dim ReadFlag As Boolean
        Dim tempstring2 As String

        Dim CRCVal As Integer

        StartUpdateBusy = True

        ZeroLogTimer()
        ShowDownloadCorrupt = False
        ShowDownloadComplete = False

        WriteLog("")
        Try
            WriteLog("Starting Powerlab Firmware Programming on port " + SerialPort1.PortName)
            If SerialPort1.IsOpen = True Then
                WriteLog("Serial port is open")
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
                SerialPort1.ReadExisting()

                Dim ULDL(13) As Byte  'The first line to send to the bootloader to initiate upload/download

                'Send command to prepare powerlab for upgrade
                ULDL(0) = &H17
                ' Bytes 0 to 5 plus the two CRC bytes make an eight-byte frame.
                ULDL(1) = &H4
                ULDL(2) = &H27
                ULDL(3) = &H1
                ULDL(4) = &H0
                ULDL(5) = &H0
                CRCVal = &HB5DA 'Calculate the CRC value for the serial commands
                For P = 0 To 5
                    CRC16Byte(ULDL(P), CRCVal)
                Next
                ULDL(6) = (CRCVal And &HFF)
                ULDL(7) = ((CRCVal >> 8) And &HFF)

                Try
                    SerialPort1.DiscardInBuffer()
                Catch

                End Try
                SerialPort1.Write(ULDL, 0, 8)
                WriteLog("PL Firmware Download command sent")
                Thread.Sleep(200)
                Dim Buffer(8) As Byte
                ' The acknowledgement is nine bytes, with &H28 in byte 2 and &H1 in byte 3. Bytes
                ' 5 and 6 are kept as Port and Channel.
                If SerialPort1.BytesToRead >= 9 Then
                    SerialPort1.Read(Buffer, 0, 9)
                    If (Buffer(0) = &H17) And (Buffer(2) = &H28) And (Buffer(3) = &H1) And (Buffer(4) = 0) Then
                        WriteLog("PL_DOWNLOAD_FIRMWARE_ACK received")
                        ReadFlag = True
                        Port = Buffer(5)
                        Channel = Buffer(6)
                    Else
                        WriteLog("Unable to parse PL_FIRWMARE_ACK response")
                        'Powerlab didn't begin downlaod
                        Return
                    End If
                End If
                If Not ReadFlag Then WriteLog("No PL_FIRMWARE_ACK response") : Return


                CodeRec = Nothing

                FirmFile = "PLE8_02_00.frw"

                CodeRec = New System.IO.FileStream(Environment.CurrentDirectory + "\" + FirmFile, FileMode.Open, FileAccess.Read, FileShare.Read)

                CodeRec.Seek(0, SeekOrigin.Begin)
                ' Unlike StartUpdate, CodeLen is the full file length here, because this file has
                ' no trailer that goes into the command.
                CodeLen = CodeRec.Length


                WriteLog("CodeLen:")
                WriteLog(CodeLen.ToString)
                CodeRec.Seek(0, SeekOrigin.Begin)
                For P = 1 To CodeLen
                    D(P - 1) = CodeRec.ReadByte
                Next
                CodePages = CodeLen / 256
                WriteStatus("Programming PowerLab Firmware")
                WriteLog("Programming Firmware: " + FirmFile)


                If ScanFirmware = True Then
                    ScanFirmware = False
                    tempstring2 = FirmwareBox.Text
                Else
                    tempstring2 = vbNewLine
                End If

                ' Port is shown one-based, so a reported 0 reads as Port#1.
                tempstring2 = tempstring2 + vbNewLine + "Downloading " + FirmFile + " Firmware to Port#" + CStr(Port + 1)
                tempstring2 = tempstring2 + vbNewLine + vbNewLine + "Do not interrupt download."
                FirmwareBox.Text = tempstring2

                WriteLog("Starting Download")


                SentCodePages = 0
                DownloadSecCount = 0
                DataString = ""
                SendCode = True

                TXTimer.Enabled = True
                TXTimer.Interval = 50
                TXTimer.Start()

            End If
            WriteLog("Firmware Download command sent")
        Catch ex As Exception
            WriteLog("Download failed. Exception:")
            WriteLog(ex.ToString)
        Finally
            StartUpdateBusy = False
        End Try


    End Sub
    ''' <summary>
    ''' Fills in the beta version on the placeholder entry; for example, a BetaFirmware of 121 gives
    ''' "Click to install beta V1.21 firmware". Once replaced, the placeholder no longer matches, so
    ''' later calls change nothing, and if several entries matched, the last one is used.
    ''' </summary>
    Private Sub UpdateBetaFirmware()
        Dim MenuEntry As Object
        Dim MenuPointer As Short = 0
        Dim Pointer As Short = -1
        For Each MenuEntry In FirmwareList.Items
            If MenuEntry.ToString = "Click to install beta V?.?? firmware" Then Pointer = MenuPointer
            MenuPointer += 1
        Next
        If Pointer <> -1 Then
            FirmwareList.Items(Pointer) = "Click to install beta V" + Format$(BetaFirmware / 100, "0.00") + " firmware"
        End If
    End Sub

    ''' <summary>
    ''' Each install entry sets UpdateVersion, which StartUpdate maps to a file. The log line is
    ''' added only when the choice differs from OldUpdateVersion, so reselecting the same entry is
    ''' not logged twice. The instructions entry, and any text that matches no case, leave
    ''' UpdateVersion unchanged.
    ''' </summary>
    Private Sub FirmwareList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirmwareList.SelectedIndexChanged

        Dim tempstring3 As String

        Select Case True


            Case FirmwareList.Text = "Click to view instructions"

                ShowFirmwareSteps()


            Case FirmwareList.Text = "Click to install firmware v4.08"

                UpdateVersion = 408
                If UpdateVersion <> OldUpdateVersion Then
                    SoftwareLog = SoftwareLog + vbNewLine + "V" + Format$(UpdateVersion / 100, "0.00") + " Chosen " + TimeString
                End If
                OldUpdateVersion = UpdateVersion
                tempstring3 = "Version 4.08"
                tempstring3 = tempstring3 + vbNewLine + vbNewLine
                FirmwareBox.Text = tempstring3
            Case FirmwareList.Text = "Click to install firmware v4.10"

                UpdateVersion = 410
                If UpdateVersion <> OldUpdateVersion Then
                    SoftwareLog = SoftwareLog + vbNewLine + "V" + Format$(UpdateVersion / 100, "0.00") + " Chosen " + TimeString
                End If
                OldUpdateVersion = UpdateVersion
                tempstring3 = "Version 4.10"
                tempstring3 = tempstring3 + vbNewLine + vbNewLine
                FirmwareBox.Text = tempstring3
            Case FirmwareList.Text = "Click to install firmware v4.12"

                UpdateVersion = 412
                If UpdateVersion <> OldUpdateVersion Then
                    SoftwareLog = SoftwareLog + vbNewLine + "V" + Format$(UpdateVersion / 100, "0.00") + " Chosen " + TimeString
                End If
                OldUpdateVersion = UpdateVersion
                tempstring3 = "Version 4.12"
                tempstring3 = tempstring3 + vbNewLine + vbNewLine
                FirmwareBox.Text = tempstring3
            Case FirmwareList.Text = "Click to install firmware v4.13"

                UpdateVersion = 413
                If UpdateVersion <> OldUpdateVersion Then
                    SoftwareLog = SoftwareLog + vbNewLine + "V" + Format$(UpdateVersion / 100, "0.00") + " Chosen " + TimeString
                End If
                OldUpdateVersion = UpdateVersion
                tempstring3 = "Version 4.13"
                tempstring3 = tempstring3 + vbNewLine + vbNewLine
                FirmwareBox.Text = tempstring3

            Case FirmwareList.Text = "Click to view firmware history"

                ' Setting 0 makes UpdateFirm_Click ask for a version instead of installing.
                UpdateVersion = 0
                If UpdateVersion <> OldUpdateVersion Then SoftwareLog = SoftwareLog + vbNewLine + "Version History Chosen " + TimeString
                OldUpdateVersion = UpdateVersion
                tempstring3 = "// Firmware History"
                tempstring3 = tempstring3 + vbNewLine + "// 4.13"
                tempstring3 = tempstring3 + vbNewLine + "// 4.12"
                tempstring3 = tempstring3 + vbNewLine + "// - BUGFIX: Charge rate control sometimes renders in overview display mode"
                tempstring3 = tempstring3 + vbNewLine + "// 4.10"
                tempstring3 = tempstring3 + vbNewLine + "// - BUGFIX: Preserve error screen on auto-start failure"
                tempstring3 = tempstring3 + vbNewLine + "// - FEATURE: Bump-target option (configure all chargers on Bump)"
                tempstring3 = tempstring3 + vbNewLine + "// - FEATURE: Ioniq charging"
                tempstring3 = tempstring3 + vbNewLine + "// - FEATURE: Analyze Cycle support for cycle count"
                tempstring3 = tempstring3 + vbNewLine + "// - FEATURE: Auto-start improvements (retries, start delay)"
                tempstring3 = tempstring3 + vbNewLine + "// 4.08"
                tempstring3 = tempstring3 + vbNewLine + "// - BUGFIX: Analyze Cycle with Preset shows Update Tag (UpdTag) instead of Update Preset (UpdPrst)"
                FirmwareBox.Text = tempstring3
        End Select

    End Sub
    ''' <summary>
    ''' Prompts at most once per run, guarded by UpgradeShown, when FirmVersion is above 100 and
    ''' below 134. For example, 121 prompts and 134 does not.
    ''' </summary>
    Public Sub CheckUpgrade()
        Dim Result As Boolean = False

        If FirmVersion > 100 And FirmVersion < 134 Then
            Result = True
        End If
        If FirmVersion > 100 And FirmVersion < 121 And UCase$(GetSetting(RegTitle, "config", "Beta Password", "Blank")) = "ALLOW BETA" Then
            Result = True
        End If

        If Result = True And UpgradeShown = False Then
            UpgradeShown = True
            MsgBox("New Firmware is available." +
                   vbNewLine + "Choose a version, then click Update Firmware.", vbInformation, Title)
        End If
    End Sub
    ''' <summary>
    ''' This helper and the two that follow append text to the caller's string through ByRef.
    ''' </summary>
    Private Sub VBetaText(ByRef T As String)
        T = T + "***Beta Version firmware V" + Format$(BetaFirmware / 100, "0.00") + "***"
    End Sub
    Private Sub V111Text(ByRef T As String)
        T = T + "***VERSION 1.11 March-15-15*** Initial alpha release."
    End Sub
    Private Sub V112Text(ByRef T As String)

        T = T + "***VERSION 1.12 Mar-17-15*** Fixed flash write bug on upgrade"
    End Sub




    ''' <summary>
    ''' Records the designed window size and control positions before anything moves, then restores
    ''' the saved window from the registry.
    ''' </summary>
    Private Sub GetObjectLocations()

        ' MFW and MFH must be read before Me.Width and Me.Height are changed below, because they
        ' then serve as the minimum size.
        MFW = Me.Width
        MFH = Me.Height
        GraphChangedOUTX = GraphChangedOUT.Location.X
        GraphChangedOUTY = GraphChangedOUT.Location.Y
        PresetsChangedOUTX = PresetsChangedOUT.Location.X
        PresetsChangedOUTY = PresetsChangedOUT.Location.Y

        UpdateButX = UpdateBut.Location.X
        UpdateButY = UpdateBut.Location.Y
        CancelButX = CancelBut.Location.X
        CancelButY = CancelBut.Location.Y

        CommLabelX = CommLabel.Location.X
        CommLabelY = CommLabel.Location.Y
        CommListX = CommList.Location.X
        CommListY = CommList.Location.Y

        Port1OpenX = Port1OPEN.Location.X
        Port1OpenY = Port1OPEN.Location.Y

        USBDriverLinkX = USBDriverLink.Location.X
        USBDriverLinkY = USBDriverLink.Location.Y

        PresetStatusX = PresetStatus.Location.X
        PresetStatusY = PresetStatus.Location.Y

        ChargerTabsW = ChargerTabs.Width
        ChargerTabsH = ChargerTabs.Height

        PresetsPanelH = PresetsPanel.Height
        PresetTabsW = PresetTabs.Width
        PresetTabsH = PresetTabs.Height

        StatusX = Status.Location.X
        StatusY = Status.Location.Y
        LogBoxX = LogBox.Location.X
        LogBoxY = LogBox.Location.Y
        WebFilterY = WebFilter.Location.Y
        UploadGraphY = UploadGraph.Location.Y
        DownloadPresetsButY = DownloadPresetsBut.Location.Y
        SaveWebButY = SaveWebBut.Location.Y
        DataFilterY = DataFilter.Location.Y
        ErrorLogFilterY = ErrorLogFilter.Location.Y
        CountErrorButY = CountErrorBut.Location.Y
        SaveErrorButY = SaveErrorBut.Location.Y
        DownloadErrorsButY = DownloadErrorsBut.Location.Y
        DownloadPCErrorsButY = DownloadPCErrorsBut.Location.Y

        TreeViewWebH = TreeViewWeb.Height
        DataGridWebW = DataGridWeb.Width
        DataGridWebH = DataGridWeb.Height

        Dim x1, y1 As Integer
        Dim w2, h2 As Integer

        ' Missing settings fall back to the current size and to a position of 0,0. Val gives 0 for
        ' text that is not a number.
        w2 = Val(GetSetting(RegTitle, "config", "MainFormW", Format(MFW, "0")))
        h2 = Val(GetSetting(RegTitle, "config", "MainFormH", Format(MFH, "0")))
        x1 = Val(GetSetting(RegTitle, "config", "MainFormX", "0"))
        y1 = Val(GetSetting(RegTitle, "config", "MainFormY", "0"))


        ' The window is never made smaller than its designed size. Its corner is clamped to 0 to
        ' 1000 on each axis, so a saved X of 1500 becomes 1000.
        If w2 < MFW Then w2 = MFW
        If h2 < MFH Then h2 = MFH
        Me.Width = w2
        Me.Height = h2
        If x1 < 0 Then x1 = 0
        If x1 > 1000 Then x1 = 1000
        If y1 < 0 Then y1 = 0
        If y1 > 1000 Then y1 = 1000

        Me.Location = New Point(x1, y1)

    End Sub



End Class
