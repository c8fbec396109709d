' Part of the main window: it keeps the layout in step with the window size, closes the serial
' port and helper windows when the form closes, and runs one step of serial work each time DoWork
' is called. DoWork checks a fixed order of pending requests (core dump, charge commands, preset
' and info reloads, memory dump, error-log read and delete) and acts on the first one it finds.
' When none is pending, it polls the next slave and checks the reply's header and CRC. Valid
' payloads go into MSInBytes; rejected replies are counted in BadFrames and BadFramesCRC. Window
' size, position and web-view values are saved with SaveSetting under RegTitle.
Option Strict On
Imports System.Math
Imports Microsoft.VisualBasic.Strings
Imports Microsoft.VisualBasic.Interaction
Imports System.IO.Ports
Imports System.Threading
Imports System.Threading.Thread

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Firmware Globals
    ''' <summary>
    ''' SaveSetting stores every setting under this name in the current user's registry, so renaming
    ''' RegTitle loses all saved settings.
    ''' </summary>
    Public Const RegTitle As String = "CHGMPLC Viewer"
    ''' <summary>
    ''' Set by DoWork: the slave whose frame last passed the header and CRC checks, -1 after a poll
    ''' that failed, and 0 after a core dump.
    ''' </summary>
    Public SlaveRecievedNum As Short
    Public SlaveReadNum As Short
    ''' <summary>
    ''' True only while DoWork runs; it is set at entry and cleared at exit.
    ''' </summary>
    Private DoWorkBusy As Boolean
    ''' <summary>
    ''' DoWork sets this to 2 whenever it sends a charge or fuel-wizard command.
    ''' </summary>
    Private SkipButtonUpdateCNT As Short
    Public Shared EnterButtonNow As Boolean
    ''' <summary>
    ''' DoWork sets ShowSafetyScreens and clears all three Shown flags with every charge or
    ''' fuel-wizard command, so the safety screens can appear again for the new run.
    ''' </summary>
    Private ShowSafetyScreens As Boolean
    Private Safety5Shown As Boolean
    Private Safety6Shown As Boolean
    Private Safety110Shown As Boolean
    Public FirmVersion As Integer
    Private LastDebug As Short
    Private PresetsLoaded As Boolean
    Private OptionsLoaded As Boolean
    Private ShowStartPacksUpgrade As Boolean
    Public Shared PopulateOptions As Boolean
    Public Shared PopulateLoadedPresets As Boolean
    ''' <summary>
    ''' Rejected polls: BadFrames counts replies with a wrong header, BadFramesCRC counts checksum
    ''' mismatches. DoWork stops each count at 10000.
    ''' </summary>
    Private BadFrames As Integer
    Private BadFramesCRC As Integer
    Private StartupDone As Boolean
    Public Shared ShowTechnical As Boolean
    ''' <summary>
    ''' The reload branches of DoWork run only while NoDataCNT &lt; NoDataMAX. A successful reload
    ''' sets it to -3; three failed preset reads set it to NoDataMAX, which blocks both reload
    ''' branches.
    ''' </summary>
    Public NoDataCNT As Short
    Public NoDataMAX As Short
    Private PresetCRCErrorsFound As Boolean
    Private SegmentCRCErrorsFound As Boolean
    Private InfoErrorsFound As Boolean
    ''' <summary>
    ''' Saved by MainForm_Closing on every close attempt, including a cancelled one.
    ''' </summary>
    Private WebViewN1 As Integer
    Private WebViewN2 As Integer
    Private WebViewN3 As Integer

    'Class Form Globals
    Private PrintBuff As String
    ''' <summary>
    ''' While True, closing the form first asks for confirmation; any answer but Yes cancels the
    ''' close.
    ''' </summary>
    Public Shared SendCode As Boolean

    'Sub Windows
    Private ShowStartWin As Boolean
    ''' <summary>
    ''' Each flag records whether its sub-window was visible when MainForm_Resize hid it, so only
    ''' those windows reappear on restore.
    ''' </summary>
    Private ShowChooseCycleWin As Boolean
    Private ShowFuelWizardWin As Boolean
    Private ShowWebSubmitWin As Boolean
    Private ShowWebEditWin As Boolean
    Private ShowSubmitWin As Boolean
    Private ShowSubmitPCWin As Boolean
    Private ShowGraphsWin As Boolean
    Private ShowCalibrationWin As Boolean
    Private ShowVersionWin As Boolean
    Private ShowBanannaWin As Boolean


    'Window SIZE Setup
    Private MFW As Integer
    ''' <summary>
    ''' The control positions and sizes below pair with MFW/MFH as reference values. ScaleForm adds
    ''' the form's growth beyond MFW/MFH to them.
    ''' </summary>
    Private MFH As Integer

    Private GraphChangedOUTX As Integer
    Private GraphChangedOUTY As Integer
    Private PresetsChangedOUTX As Integer
    Private PresetsChangedOUTY As Integer

    Private UpdateButX As Integer
    Private UpdateButY As Integer
    Private CancelButX As Integer
    Private CancelButY As Integer
    Private CommLabelX As Integer
    Private CommLabelY As Integer
    Private CommListX As Integer
    Private CommListY As Integer
    Private Port1OpenX As Integer
    Private Port1OpenY As Integer
    Private USBDriverLinkX As Integer
    Private USBDriverLinkY As Integer
    Private PresetStatusX As Integer
    Private PresetStatusY As Integer
    Private ChargerTabsW As Integer
    Private ChargerTabsH As Integer
    Private PresetsPanelH As Integer
    Private PresetTabsW As Integer
    Private PresetTabsH As Integer
    Private StatusX As Integer
    Private StatusY As Integer
    Private LogBoxX As Integer
    Private LogBoxY As Integer
    Private WebFilterY As Integer
    Private UploadGraphY As Integer
    Private DownloadPresetsButY As Integer
    Private SaveWebButY As Integer
    Private DataFilterY As Integer
    Private ErrorLogFilterY As Integer
    Private CountErrorButY As Integer
    Private SaveErrorButY As Integer
    Private DownloadErrorsButY As Integer
    Private DownloadPCErrorsButY As Integer
    Private TreeViewWebH As Integer
    Private DataGridWebW As Integer
    Private DataGridWebH As Integer

    ''' <summary>
    ''' Moves and sizes controls by how far the form differs from MFW x MFH. Right-anchored controls
    ''' shift by the full width change; centred controls shift by half of it. Bottom-anchored
    ''' controls shift by the height change. Example: MFW 800 and a width of 1000 move LogBox 200 px
    ''' right and UpdateBut 100 px right.
    ''' </summary>
    Private Sub ScaleForm()
        Dim TW As Integer
        Dim TH As Integer
        TW = Me.Width
        TH = Me.Height
        'clamp to minimum size
        If TW < 760 Then
            TW = 760
        End If
        If TH < 650 Then
            TH = 650
        End If
        GraphChangedOUT.Location = New Point(GraphChangedOUTX + TW - MFW, GraphChangedOUTY + TH - MFH)
        PresetsChangedOUT.Location = New Point(PresetsChangedOUTX + TW - MFW, PresetsChangedOUTY + TH - MFH)
        ' TW / 2 is a Double, so CInt rounds half-values to even. With an odd width of 1001
        ' against 800, the offset 100.5 becomes 100.
        UpdateBut.Location = New Point(CInt(UpdateButX + (TW / 2) - (MFW / 2)), UpdateButY + TH - MFH)
        CancelBut.Location = New Point(CInt(CancelButX + (TW / 2) - (MFW / 2)), CancelButY + TH - MFH)
        CommLabel.Location = New Point(CommLabelX, CommLabelY + TH - MFH)
        CommList.Location = New Point(CommListX, CommListY + TH - MFH)
        Port1OPEN.Location = New Point(Port1OpenX, Port1OpenY + TH - MFH)
        USBDriverLink.Location = New Point(USBDriverLinkX, USBDriverLinkY + TH - MFH)
        PresetStatus.Location = New Point(CInt(PresetStatusX + (TW / 2) - (MFW / 2)), PresetStatusY + TH - MFH)
        ChargerTabs.Width = ChargerTabsW + TW - MFW
        ChargerTabs.Height = ChargerTabsH + TH - MFH
        PresetsPanel.Height = PresetsPanelH + TH - MFH
        PresetTabs.Width = PresetTabsW + TW - MFW
        PresetTabs.Height = PresetTabsH + TH - MFH
        Status.Location = New Point(CInt(StatusX + (TW / 2) - (MFW / 2)), StatusY)
        LogBox.Location = New Point(LogBoxX + TW - MFW, LogBoxY)
        WebFilter.Location = New Point(WebFilter.Location.X, WebFilterY + TH - MFH)
        UploadGraph.Location = New Point(UploadGraph.Location.X, UploadGraphY + TH - MFH)
        DownloadPresetsBut.Location = New Point(DownloadPresetsBut.Location.X, DownloadPresetsButY + TH - MFH)
        SaveWebBut.Location = New Point(SaveWebBut.Location.X, SaveWebButY + TH - MFH)
        ' DownloadInstruction follows the button's new bottom edge, not a stored offset, so
        ' ScaleForm must move DownloadPresetsBut first.
        DownloadInstruction.Top = DownloadPresetsBut.Bottom + 5
        DataFilter.Location = New Point(DataFilter.Location.X, DataFilterY + TH - MFH)
        ErrorLogFilter.Location = New Point(ErrorLogFilter.Location.X, ErrorLogFilterY + TH - MFH)
        CountErrorBut.Location = New Point(CountErrorBut.Location.X, CountErrorButY + TH - MFH)
        SaveErrorBut.Location = New Point(SaveErrorBut.Location.X, SaveErrorButY + TH - MFH)
        DownloadErrorsBut.Location = New Point(DownloadErrorsBut.Location.X, DownloadErrorsButY + TH - MFH)
        DownloadPCErrorsBut.Location = New Point(DownloadPCErrorsBut.Location.X, DownloadPCErrorsButY + TH - MFH)
        TreeViewWeb.Height = TreeViewWebH + TH - MFH
        DataGridWeb.Width = DataGridWebW + TW - MFW
        DataGridWeb.Height = DataGridWebH + TH - MFH
        ' Size and position are saved only when both coordinates are positive. A minimized window
        ' on Windows reports large negative coordinates, so those are never stored; a window at x
        ' = 0 or y = 0 is not saved either.
        If (Me.Location.X > 0) And (Me.Location.Y > 0) Then
            SaveSetting(RegTitle, "config", "MainFormW", Format(TW, "0"))
            SaveSetting(RegTitle, "config", "MainFormH", Format(TH, "0"))
            SaveSetting(RegTitle, "config", "MainFormX", Format(Me.Location.X, "0"))
            SaveSetting(RegTitle, "config", "MainFormY", Format(Me.Location.Y, "0"))
        End If
    End Sub

    ''' <summary>
    ''' Closing is decided in two steps: the download warning, then CheckCloseData. CheckCloseData
    ''' runs only if the warning did not cancel, and its return value becomes e.Cancel.
    ''' </summary>
    Private Sub MainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If SendCode Then
            If MsgBox("Canceling Download will require a download later." & vbCrLf & "Are you sure you want to close?", MsgBoxStyle.YesNoCancel, "Update") <> MsgBoxResult.Yes Then
                e.Cancel = True
            End If
        End If
        If Not e.Cancel Then
            e.Cancel = CheckCloseData()
        End If

        SaveSetting(RegTitle, "config", "WebViewN1", Format(WebViewN1, "0"))
        SaveSetting(RegTitle, "config", "WebViewN2", Format(WebViewN2, "0"))
        SaveSetting(RegTitle, "config", "WebViewN3", Format(WebViewN3, "0"))
        ' Teardown runs only after the close is confirmed. The timers stop before the port closes
        ' so they do not touch a closed port.
        If Not e.Cancel Then
            FormClosingNow = True
            'End Timers
            Timer1.Enabled = False
            TXTimer.Enabled = False
            'Close Comm Port
            Try
                SerialPort1.Close()
            Catch ex As Exception
            End Try
            Try
                SerialPort1.Dispose()
            Catch ex As Exception
            End Try
            Try
                GraphsWin.Close()
            Catch ex As Exception
            End Try
            Try
                StartWin.Close()
            Catch ex As Exception
            End Try
            Try
                ChooseCycleWin.Close()
            Catch ex As Exception
            End Try
            Try
                FuelWizardWin.Close()
            Catch ex As Exception
            End Try
            Try
                WebSubmitWin.Close()
            Catch ex As Exception
            End Try
            Try
                WebEditWin.Close()
            Catch ex As Exception
            End Try
            Try
                SubmitWin.Close()
            Catch ex As Exception
            End Try
            Try
                SubmitPCWin.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A height below 50 counts as minimized. Each sub-window's visibility is remembered in its
    ''' Show flag and the window is hidden. When the height is back, only windows whose flag is set
    ''' are shown again, and the flag is cleared so a later resize does not show them again.
    ''' </summary>
    Private Sub MainForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.Height < 50 Then
            ShowGraphsWin = GraphsWin.Visible
            GraphsWin.Hide()
        Else
            If ShowGraphsWin = True Then
                GraphsWin.Show()
                ShowGraphsWin = False
            End If
        End If

        If Me.Height < 50 Then
            ShowStartWin = StartWin.Visible
            StartWin.Hide()
        Else
            If ShowStartWin = True Then
                StartWin.Show()
                ShowStartWin = False
            End If
        End If

        If Me.Height < 50 Then
            ShowChooseCycleWin = ChooseCycleWin.Visible
            ChooseCycleWin.Hide()
        Else
            If ShowChooseCycleWin = True Then
                ChooseCycleWin.Show()
                ShowChooseCycleWin = False
            End If
        End If

        If Me.Height < 50 Then
            ShowFuelWizardWin = FuelWizardWin.Visible
            FuelWizardWin.Hide()
        Else
            If ShowFuelWizardWin = True Then
                FuelWizardWin.Show()
                ShowFuelWizardWin = False
            End If
        End If

        If Me.Height < 50 Then
            ShowWebSubmitWin = WebSubmitWin.Visible
            WebSubmitWin.Hide()
        Else
            If ShowWebSubmitWin = True Then
                WebSubmitWin.Show()
                ShowWebSubmitWin = False
            End If
        End If

        If Me.Height < 50 Then
            ShowWebEditWin = WebEditWin.Visible
            WebEditWin.Hide()
        Else
            If ShowWebEditWin = True Then
                WebEditWin.Show()
                ShowWebEditWin = False
            End If
        End If

        If Me.Height < 50 Then
            ShowSubmitWin = SubmitWin.Visible
            SubmitWin.Hide()
        Else
            If ShowSubmitWin = True Then
                SubmitWin.Show()
                ShowSubmitWin = False
            End If
        End If

        If Me.Height < 50 Then
            ShowSubmitPCWin = SubmitPCWin.Visible
            SubmitPCWin.Hide()
        Else
            If ShowSubmitPCWin = True Then
                SubmitPCWin.Show()
                ShowSubmitPCWin = False
            End If
        End If

        If Me.Height < 50 Then
            ShowCalibrationWin = CalibrationWin.Visible
            CalibrationWin.Hide()
        Else
            If ShowCalibrationWin = True Then
                CalibrationWin.Show()
                ShowCalibrationWin = False
            End If
        End If

        If Me.Height < 50 Then
            ShowVersionWin = VersionWin.Visible
            VersionWin.Hide()
        Else
            If ShowVersionWin = True Then
                VersionWin.Show()
                ShowVersionWin = False
            End If
        End If

        If Me.Height < 50 Then
            ShowBanannaWin = BanannaWin.Visible
            BanannaWin.Hide()
        Else
            If ShowBanannaWin = True Then
                BanannaWin.Show()
                ShowBanannaWin = False
            End If
        End If

        ' The layout is rescaled only after StartupDone is set.
        If StartupDone Then
            ScaleForm()
        End If
    End Sub

    ''' <summary>
    ''' On the first run of a network-deployed (ClickOnce) install, this copies the .appref-ms
    ''' shortcut from the Programs menu folder to the desktop, overwriting any existing copy. Copy
    ''' failures, such as a missing source shortcut, are ignored. Other runs do nothing.
    ''' </summary>
    Private Sub CreateDesktopIcon()
        Dim AppDeploymentIcon As String
        Dim AppDeploymentPath As String
        If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
            If System.Deployment.Application.ApplicationDeployment.CurrentDeployment.IsFirstRun Then
                AppDeploymentIcon = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\\" &
                                    "Bump Controller.appref-ms"
                AppDeploymentPath = Environment.GetFolderPath(Environment.SpecialFolder.Programs) & "\ZENVIVIA Direct\" &
                                     "Bump Controller.appref-ms"
                Try
                    System.IO.File.Copy(AppDeploymentPath, AppDeploymentIcon, True)
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each call does exactly one action, picked in the order of the ElseIf chain. A pending
    ''' command therefore delays polling by one call.
    ''' </summary>
    Private Sub DoWork()
        Dim LoopCNT As Short
        Dim CRC As Integer
        Dim CMSG As String
        'check points to do work:
        DoWorkBusy = True
        ' This branch comes before the port-open check, so a core dump is attempted even while
        ' SerialPort1 is closed.
        If (SubmitWin.Visible And SubmitWin.ShowCoreDump.Checked) = True Then
            SubmitWin.GetTelemetry()
            SubmitWin.GetEEPROM()
            PopulateOptions = True
            SlaveRecievedNum = 0
        ElseIf SerialPort1.IsOpen = False Then
            'do nothing
        ElseIf (SubmitWin.Visible And ShowTechnical) = True Then
            'do nothing
        ElseIf EnterButtonNow Then
            EnterButtonNow = False
            SetButton("l"c, "E"c)
        ElseIf StartWin.Command = 1 Then
            StartWin.Command = 0
            SkipButtonUpdateCNT = 2
            If StartWin.UseBananas.Checked Then
                SetButton(StartWin.PackStr, "C"c)
            Else
                SetButton(StartWin.PackStr, "c"c)
            End If
            ShowSafetyScreens = True
            Safety5Shown = False
            Safety6Shown = False
            Safety110Shown = False
        ElseIf StartWin.Command = 2 Then
            StartWin.Command = 0
            SkipButtonUpdateCNT = 2
            If StartWin.UseBananas.Checked Then
                SetButton(StartWin.PackStr, "D"c)
            Else
                SetButton(StartWin.PackStr, "d"c)
            End If
            ShowSafetyScreens = True
            Safety5Shown = False
            Safety6Shown = False
            Safety110Shown = False
        ElseIf StartWin.Command = 3 Then
            StartWin.Command = 0
            SkipButtonUpdateCNT = 2
            If StartWin.UseBananas.Checked Then
                SetButton(StartWin.PackStr, "M"c)
            Else
                SetButton(StartWin.PackStr, "m"c)
            End If
            ShowSafetyScreens = True
            Safety5Shown = False
            Safety6Shown = False
            Safety110Shown = False
        ElseIf StartWin.Command = 4 Then
            StartWin.Command = 0
            SkipButtonUpdateCNT = 2
            If StartWin.UseBananas.Checked Then
                SetButton(StartWin.PackStr, "Y"c)
            Else
                SetButton(StartWin.PackStr, "y"c)
            End If
            ShowSafetyScreens = True
            Safety5Shown = False
            Safety6Shown = False
            Safety110Shown = False
        ElseIf FuelWizardWin.Command = 2 Then
            ' Advancing Command from 2 to 3 keeps this branch from firing again on the next call.
            FuelWizardWin.Command = 3
            SkipButtonUpdateCNT = 2
            SetButton("l"c, "F"c)
            ShowSafetyScreens = True
            Safety5Shown = False
            Safety6Shown = False
            Safety110Shown = False
        ElseIf (NoDataCNT < NoDataMAX) And (PresetsLoaded = False) And (PresetCRCErrorsFound = False) And (SegmentCRCErrorsFound = False) Then
            Dim I As Short
            'Reload Presets Requested
            I = 1
            Do
                If ReadPresetSegments() Then
                    NoDataCNT = -3
                    PresetsLoaded = True
                    PopulateLoadedPresets = True
                    I = 10
                Else
                    Thread.Sleep(1000)
                End If
                I += 1S
            Loop While I <= 3
            If I = 4 Then
                NoDataCNT = NoDataMAX
            Else
                ' For firmware above 300 and up to 326, any LoadStartPacksVal entry from 1 to 75
                ' equal to 8 sets ShowStartPacksUpgrade.
                If (FirmVersion > 300) And (FirmVersion <= 326) Then
                    For I = 1 To 75
                        If LoadStartPacksVal(I) = 8 Then
                            ShowStartPacksUpgrade = True
                            Exit For
                        End If
                    Next I
                End If
            End If
            LastDebug = 1
        ElseIf (NoDataCNT < NoDataMAX) And OptionsLoaded = False And InfoErrorsFound = False Then
            'Reload Info Requested
            InfoErrorsFound = True
            For I As Short = 1 To 3
                If ReadInfoSegments() Then
                    NoDataCNT = -3
                    OptionsLoaded = True
                    PopulateOptions = True
                    InfoErrorsFound = False
                    Exit For
                Else
                    Thread.Sleep(1000)
                End If
            Next I
        ElseIf MemoryDumpNext(0) Then
            ' Each request flag is cleared before its action runs, so a request is handled once
            ' unless the action re-arms it.
            MemoryDumpNext(0) = False
            MemoryDumpNow(0)
        ElseIf ReadErrorLog(0) Then
            ReadErrorLog(0) = False
            If ReadErrorLogs(0) Then  'good data on screen
            End If
        ElseIf DeleteErrorLog(0) Then
            DeleteErrorLog(0) = False
            ' The attempt count stops at 1000 so the Short cannot overflow. A failed delete
            ' re-arms itself while the count is 3 or less. Starting from 0, that allows four
            ' attempts: counts 1 to 3 re-arm and count 4 does not.
            If DeleteLogCNT(0) < 1000 Then
                DeleteLogCNT(0) += 1S
            End If
            If DeleteErrorLogs(0) = False Then
                If DeleteLogCNT(0) <= 3S Then
                    DeleteErrorLog(0) = True
                End If
            End If
        Else
            LastDebug = 2S
            ' Default action: advance to the next slave and poll it.
            SlaveReadNum = NextSlave(SlaveReadNum, True)
            Try
            Catch ex As Exception
            End Try

            Try
                RXThresholdNum(152S)
                If HKing.Checked Then
                    ' The request is the three characters "Ham" or "Ram", chosen by HKing,
                    ' followed by the slave number as one character.
                    SerialPort1.Write("Ham" & Chr(SlaveReadNum))
                Else
                    SerialPort1.Write("Ram" & Chr(SlaveReadNum))
                End If
            Catch ex As Exception
            End Try

            WaitRXData(10)

            ' The buffer is cleared first, so a short or failed read leaves zeros behind instead
            ' of the previous frame.
            For LoopCNT = 0 To 184S 'Internal Read Buffer
                InBytes(LoopCNT) = 0
            Next LoopCNT

            'ReadProcessing -----------------------------------------------------------------
            SlaveRecievedNum = -1S
            Try
                ' A read error is swallowed. The header check below then rejects whatever is left
                ' in the buffer.
                SerialPort1.Read(InBytes, 0, 153S)
            Catch ex As Exception
            End Try

            CMSG = "R"
            If HKing.Checked Then
                CMSG = "H"
            End If

            ' A valid reply echoes the request: the same H or R, then 97 and 109 (ASCII "am"),
            ' then the polled slave number.
            If InBytes(0) = (Asc(CMSG)) And InBytes(1) = 97 And InBytes(2) = 109 And InBytes(3) = SlaveReadNum Then
                'Only perform the checksum if the first 4 bytes are right
                CRC = &H926 'perform the checksum
                PrintBuff = ""
                For LoopCNT = 4 To 150S
                    CRC16Byte(InBytes(LoopCNT), CRC)
                Next LoopCNT
                If InBytes(151S) * 256 + InBytes(152S) = CRC Then
                    'Only perform these checks if the data has at least good comms
                    For LoopCNT = 0 To 172S
                        MSInBytes(SlaveReadNum, LoopCNT) = InBytes(4S + LoopCNT)
                    Next LoopCNT
                    SlaveRecievedNum = SlaveReadNum
                Else
                    If BadFramesCRC < 10000 Then
                        BadFramesCRC += 1
                    End If
                End If
            Else
                If BadFrames < 10000 Then
                    BadFrames += 1
                End If
            End If
        End If
        DoWorkBusy = False
    End Sub

    ''' <summary>
    ''' Moves BV toward Bavg, by at most 90 per call. A difference within ±90 sets BV to Bavg; a
    ''' larger one moves it 90 closer. Example: BV 1000 and Bavg 800 give a difference of 200,
    ''' capped to 90, so BV becomes 910. Nothing changes when BV ≤ 0 or Show4Decimals is checked.
    ''' </summary>
    Private Sub BAverage(ByRef BV As Integer, ByVal Bavg As Integer)
        Dim BV2 As Single
        If (BV > 0) And (Not Show4Decimals.Checked) Then
            BV2 = BV - Bavg
            If BV >= Bavg Then
                If BV2 > 90 Then
                    BV2 = 90
                End If
            Else
                If BV2 < -90 Then
                    BV2 = -90
                End If
            End If
            BV = CInt(BV - BV2)
        End If
    End Sub


#Region " Windows Form Designer generated code "


#End Region

End Class
