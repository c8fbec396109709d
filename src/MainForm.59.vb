' Restores factory or OEM default options and presets from library files, lists the user presets
' for selection, and drives the charger over the serial port to change the active preset or press
' a button. It also gates the START/RESET/STOP button and prepares the graph upload window. The
' presets live as 16-bit rows in PresetData, indexed through PStart, and are staged in PresetTemp
' so they can be checksum-checked before being copied in. LoadPresetRange fills UserPresetNum,
' which maps each dropdown index to a preset number, so it must run before the selection handler
' reads that array. Serial exchanges raise CommandBusy for their whole duration.
Imports System.IO.Ports
Imports System.IO
Imports System.Windows
Imports System.Security.Cryptography

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Set when the loaded graph came from the web database; UploadGraph_Click refuses to upload
    ''' such a graph.
    ''' </summary>
    Public Shared WebGraph As Boolean

    ''' <summary>
    ''' Chooses the discharge button caption in the start window: regenerative discharge when set,
    ''' plain discharge otherwise.
    ''' </summary>
    Dim RegenPossible As Boolean

    Dim SkipPresetUpdateCNT As Short

    ''' <summary>
    ''' True from the start to the end of each SetPreset or SetButton exchange, including when the
    ''' port is closed and nothing is sent.
    ''' </summary>
    Public Shared CommandBusy As Boolean
    ''' <summary>
    ''' Unsaved options or presets block both starting a charge and changing the active preset.
    ''' </summary>
    Public Shared OptionsChanged As Boolean
    Public Shared PresetsChanged As Boolean

    Dim WaitForPreset As Boolean        'Must wait for preset value to be read before Gui updates

    ''' <summary>
    ''' Runs three stages in order: options file, user presets 1 to 25, library presets 26 to 75.
    ''' Each stage runs only if every earlier one succeeded, then all presets are reloaded and sent
    ''' to the charger.
    ''' </summary>
    Private Sub FactoryRestoreAll()
        Dim FN As String = ""
        Dim ABORTED As Boolean
        Dim i, cnt As Short
        Dim fNum As Short
        Dim E As String
        Dim F As String
        Dim G As String

        ABORTED = False
        Dim PresetOk As Boolean
        ' ABORTED starts True on purpose, so the options stage counts as failed unless a save to
        ' the charger succeeds inside the retry loop.
        ABORTED = True

        UpdateBut.Enabled = False


        ' Select Case True takes the first true case, so the OEM file is used only when
        ' OEMPassword matches OEMPassword1 and the factory file otherwise.
        Select Case True
            Case OEMPassword = OEMPassword1
                FN = LibraryDirectory & "\OEM Defaults\Lormenex 6s Options.8OP"
            Case True
                FN = LibraryDirectory & "\Factory Defaults\Factory Default Options.8OP"
        End Select
        If File.Exists(FN) Then
            PresetOk = LoadFileToOptions(FN, True)
            If PresetOk = True Then
                ' Up to 10 save attempts, each failure followed by a 500 ms pause; on success the
                ' flags are cleared and the loop exits at once.
                cnt = 1
                Do
                    PresetOk = SaveInfoSegmentC()
                    If PresetOk = True Then
                        OptionsChanged = False
                        InfoErrorsFound = False
                        ABORTED = False
                        ' After a successful save, pending preset changes add one more 500 ms wait
                        ' before the preset stages begin.
                        If PresetsChanged = True Then
                            System.Threading.Thread.Sleep(500)
                        End If
                        Exit Do
                    Else
                        System.Threading.Thread.Sleep(500)
                    End If
                    cnt = cnt + 1
                Loop While cnt <= 10
                If ABORTED = True Then
                    MsgBox("Could not Save Options", vbExclamation + vbOKOnly, Title)
                End If
            Else
                MsgBox("Could Not Open the Default Options File." & ControlChars.CrLf & "Try re-installing the PC software to re-load the file.", vbInformation + vbOKOnly, Title)
            End If
        Else
            MsgBox("Could Not Find the Default Options File." & ControlChars.CrLf & "Try re-installing the PC software to re-load the file.", vbInformation + vbOKOnly, Title)
        End If

        If ABORTED = False Then

            Select Case True
                Case OEMPassword = OEMPassword1
                    FN = LibraryDirectory & "\OEM Defaults\Lormenex 6s User Presets.PB8"
                Case True
                    FN = LibraryDirectory & "\Factory Defaults\Factory Default User Presets.PB8"
            End Select

            If File.Exists(FN) Then
                ' The file is loaded into PresetTemp starting at preset 1, and every one of the 25
                ' checksums is tested before anything is copied. This way a bad file never leaves
                ' PresetData partly overwritten, and E collects the names of all failing presets
                ' for one message.
                LoadPresetToTemp(FN, 1)
                E = ""
                For fNum = 1 To 25
                    If ValidPresetChecksum(fNum, True) = False Then
                        ABORTED = True
                        E = E & "  " & PresetNumText(fNum)
                    End If
                Next
                If ABORTED = True Then
                    MsgBox("Bad checksum(s) were found on preset(s)" & ControlChars.CrLf & E & ControlChars.CrLf & "The file cannot be opened.", vbOKOnly + vbCritical, Title)
                End If
                If ABORTED = False Then
                    ' User presets occupy rows 0 to PStart(26)-1, each row holding 16 bit values.
                    For fNum = 0 To (PStart(26) - 1)
                        For i = 0 To 15
                            PresetData(fNum, i) = PresetTemp(fNum, i)
                        Next
                    Next
                Else
                    ABORTED = True
                    MsgBox("File " & FN & " did not read correctly." & ControlChars.CrLf & "The file may be corrupted.", vbCritical + vbOKOnly, Title)
                End If
            Else
                ABORTED = True
                MsgBox("File " & FN & " could not be opened.", vbCritical + vbOKOnly, Title)
            End If
        End If

        If ABORTED = False Then

            Select Case True
                Case OEMPassword = OEMPassword1
                    FN = LibraryDirectory & "\OEM Defaults\Empty Library Presets.LB8"
                Case True
                    FN = LibraryDirectory & "\Factory Defaults\Factory Default Library Presets.LB8"
            End Select

            If File.Exists(FN) Then
                ' Same staging and checksum pass as for the user presets, applied to the library
                ' block of presets 26 to 75, rows PStart(26) to PStart(76)-1.
                LoadPresetToTemp(FN, 26)
                F = ""
                For fNum = 26 To 75
                    If ValidPresetChecksum(fNum, True) = False Then
                        ABORTED = True
                        F = F & "  " & PresetNumText(fNum)
                    End If
                Next
                If ABORTED = True Then
                    MsgBox("Bad checksum(s) were found on presets(s)" & ControlChars.CrLf & F & ControlChars.CrLf & "The file cannot be opened.", vbOKOnly + vbCritical, Title)
                End If
                If ABORTED = False Then
                    For fNum = PStart(26) To (PStart(76) - 1)
                        For i = 0 To 15
                            PresetData(fNum, i) = PresetTemp(fNum, i)
                        Next
                    Next
                Else
                    ABORTED = True
                    MsgBox("File " & FN & " did not read correctly." & ControlChars.CrLf & "The file may be corrupted.", vbCritical + vbOKOnly, Title)
                End If
            Else
                ABORTED = True
                MsgBox("File " & FN & " could not be opened.", vbCritical + vbOKOnly, Title)
            End If
        End If

        If ABORTED = False Then
            ' After the copy, preset 1 is selected and every preset is reloaded from PresetData
            ' before the whole set is sent to the charger. The success message names OEMPassword
            ' whenever it is non-empty.
            PresetSelected = 1
            LoadAllPresets(True, False)
            WriteStatus("All Presets Restored from file")
            If SendPresetsToCharger() = True Then
                G = ""
                Select Case True
                    Case OEMPassword <> ""
                        G = "The " & OEMPassword & " " & Title & " has been Factory Restored."
                    Case True
                        G = "The " & Title & " has been Factory Restored."
                End Select
                MsgBox(G, vbOKOnly + vbInformation, Title)
            Else
                MsgBox("ERROR Could not save presets", vbOKOnly + vbCritical, Title)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces only the library presets 26 to 75 from the default library file, using the same
    ''' staging, checksum check and send path as the last stage of FactoryRestoreAll.
    ''' </summary>
    Private Sub FactoryRestoreLibrary()
        Dim FN As String = ""
        Dim ABORTED As Boolean
        Dim i, cnt As Short
        Dim fNum As Short
        Dim F As String
        Dim G As String

        ABORTED = False

        UpdateBut.Enabled = False

        Select Case True
            Case OEMPassword = OEMPassword1
                FN = LibraryDirectory & "\Factory Defaults\Empty 6s Library Presets.LB8"
            Case True
                FN = LibraryDirectory & "\Factory Defaults\Factory Default Library Presets.LB8"
        End Select
        If File.Exists(FN) Then
            LoadPresetToTemp(FN, 26)
            F = ""
            For fNum = 26 To 75
                If ValidPresetChecksum(fNum, True) = False Then
                    ABORTED = True
                    F = F & "  " & PresetNumText(fNum)
                End If
            Next
            If ABORTED = True Then
                MsgBox("Bad checksum(s) were found on presets(s)" & ControlChars.CrLf & F & ControlChars.CrLf & "The file cannot be opened.", vbOKOnly + vbCritical, Title)
            End If
            If ABORTED = False Then
                For fNum = PStart(26) To (PStart(76) - 1)
                    For i = 0 To 15
                        PresetData(fNum, i) = PresetTemp(fNum, i)
                    Next
                Next
            Else
                ABORTED = True
                MsgBox("File " & FN & " did not read correctly." & ControlChars.CrLf & "The file may be corrupted.", vbCritical + vbOKOnly, Title)
            End If
        Else
            ABORTED = True
            MsgBox("File " & FN & " could not be opened.", vbCritical + vbOKOnly, Title)
        End If

        If ABORTED = False Then
            PresetSelected = 1
            LoadAllPresets(True, False)
            WriteStatus("All Library Presets updated from file")
            If SendPresetsToCharger() = True Then
                G = ""
                Select Case True
                    Case OEMPassword <> ""
                        G = "The " & OEMPassword & " Library has been updated"
                    Case True
                        G = "The " & Title & " Library has been updated."
                End Select
                MsgBox(G, vbOKOnly + vbInformation, Title)
            Else
                MsgBox("ERROR Could not save library presets", vbOKOnly + vbCritical, Title)
            End If
        End If
    End Sub


    'Load string array selection list based on the preceding user programmed presets
    Public Function LoadPresetRange() As String()
        ' The array starts with one slot and grows with ReDim Preserve only after the first entry.
        ' With no qualifying preset, that single slot carries the "No User Presets Found" text.
        Dim I As String() = New String(0) {}
        Dim J As Short
        Dim K As Short
        Dim L1 As String
        Dim L2 As String
        Dim L3 As String


        ' Clearing all 76 entries leaves 0 for every dropdown index without a preset. The
        ' selection handler relies on that 0 to reject such indexes.
        For K = 0 To 75
            UserPresetNum(K) = 0
        Next K

        K = 0
        For J = 1 To 25
            L1 = Trim(PresetChem4(J))
            L2 = Trim(PresetNameL1Text(J))
            L3 = Trim(PresetNameL2AutoText(J))
            ' A preset is listed only if at least one name line is non-blank, it is not empty, and
            ' its show value is 1.
            If ((L2 <> "") Or (L3 <> "")) And Not (PresetEmpty(J)) And (PresetShowVal(J)) = 1 Then
                If K > 0 Then
                    ReDim Preserve I(K)
                End If
                I(K) = Format(J, "0")
                ' Single-digit numbers get an extra space so the text lines up with two-digit
                ' ones. Preset 3 gives "3 " followed by two spaces, the chemistry, the first name
                ' and the second name in parentheses.
                If J < 10 Then
                    I(K) = I(K) & " "
                End If
                I(K) = I(K) & "  " & L1 & " " & L2 & "     (" & L3 & ")"
                UserPresetNum(K) = J
                K = K + 1
            End If
        Next J

        If K = 0 Then
            I(0) = "No User Presets Found"
        End If

        LoadPresetRange = I
    End Function

    Private Sub EditPresetBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditPresetBut.Click

        'Make sure window gets activated
        ChargerTabs.SelectTab("TabPresets")
        ' Switches the preset editor to the preset the charger is currently running, Preset(0).
        ChangePreset(Preset(0), False)
        SelectPreset(Preset(0))
    End Sub

    Private Sub CurrentPresetOUTL1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrentPresetOUTL1.GotFocus
        ' The list is rebuilt each time it gains focus, so it shows current names, and
        ' UserPresetNum is refreshed in the same call so indexes match the items.
        CurrentPresetOUTL1.Items.Clear()
        CurrentPresetOUTL1.Items.AddRange(LoadPresetRange())
    End Sub

    Private Sub CurrentPresetOUTL1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CurrentPresetOUTL1.DropDownClosed
        'This command will change the preset on the charger through the serial port

        Select Case True
            ' Select Case True: the first blocking condition shows its message and nothing is
            ' sent. A closed dropdown with no selection (index -1) falls into an empty case and
            ' does nothing.
            Case PresetsChanged
                MsgBox("Please Update or Cancel the changed presets to the " & Title & " first.", vbOKOnly + vbInformation, Title)
            Case Mode(0) = 99
                MsgBox("Please reset the " & Title & " to clear the error code first.", vbOKOnly + vbInformation, Title)
            Case Mode(0) <> 0
                MsgBox("The " & Title & " must not be charging." & ControlChars.CrLf & "Please stop the charge first.", vbInformation + vbOKOnly, Title)
            Case CurrentPresetOUTL1.SelectedIndex = -1
            ' Only indexes mapped to presets 1 to 25 act. The placeholder "No User Presets Found"
            ' item maps to 0 and is ignored.
            Case UserPresetNum(CurrentPresetOUTL1.SelectedIndex) > 0 And _
            UserPresetNum(CurrentPresetOUTL1.SelectedIndex) <= 25

                Preset(0) = UserPresetNum(CurrentPresetOUTL1.SelectedIndex)

                CurrentPresetOUTL1.Text = ""
                CurrentPresetOUTL1.SelectedText = ""

                ' The start button stays disabled and the label shows a wait text, and both flags
                ' are set before Refresh and the serial command run.
                CurrentPresetOUTL2.Text = "Please Wait.."
                StartStopBut.Enabled = False

                WaitForPreset = True
                SkipPresetUpdateCNT = 2
                Me.Refresh()
                SetPreset(Preset(0))

        End Select

        Exit Sub
    End Sub

    ''' <summary>
    ''' Asks the charger to make preset P (1 to 25) active. Outside that range, or with the port
    ''' closed, nothing is sent.
    ''' </summary>
    Sub SetPreset(ByVal P As Short)
        ' Create a byte array to hold the awaiting data.
        CommandBusy = True
        Dim returnBytes(100) As Byte
        Dim sendBytes(100) As Byte

        Dim i As Short
        Dim j As Short

        If SerialPort1.IsOpen = True And P >= 1 And P <= 25 Then
            For j = 0 To 100
                sendBytes(j) = 0
            Next

            ' The command is four ASCII characters followed by one byte holding the zero-based
            ' preset index, so preset 1 is sent as 0. Only these 5 bytes are written.
            sendBytes(0) = Asc("S")
            sendBytes(1) = Asc("e")
            sendBytes(2) = Asc("l")
            sendBytes(3) = Asc("P")
            Dim tmpCRC32 As Integer = 4372   'HEX 1114 order changed to 1114 because low byte is sent first
            sendBytes(4) = CType(P - 1, Byte)
            ' The preset index is passed to CRC16Byte together with tmpCRC32 before the reply is
            ' compared against tmpCRC32.
            CRC16Byte(P - 1, tmpCRC32)

            ' Up to three attempts. Write and Read exceptions are swallowed, so a failed attempt
            ' just shows up as a reply that does not match.
            For i = 1 To 3
                Try
                    ' Set to the 7-byte reply length that the Read below takes.
                    RXThresholdNum(7)
                    SerialPort1.Write(sendBytes, 0, 5)
                Catch ex As Exception
                End Try

                WaitRXData(10)
                ' Clearing the reply bytes each attempt keeps bytes from an earlier attempt from
                ' passing the check.
                For j = 0 To 10
                    returnBytes(j) = 0
                Next

                Try
                    SerialPort1.Read(returnBytes, 0, 7)
                Catch ex As Exception
                End Try
                'Check for CRC error
                If CInt(returnBytes(5)) * 256 + CInt(returnBytes(6)) = tmpCRC32 Then
                    ' A matching reply resets NoDataCNT and stops the retries. After three
                    ' mismatches the routine returns without any error report.
                    NoDataCNT = 0
                    Exit For
                End If
            Next

        End If

        CommandBusy = False
    End Sub

    ''' <summary>
    ''' Sends a four-byte button command made of two fixed letters followed by LChr and StartChr. It
    ''' uses the same three-try write, wait, read and compare pattern as SetPreset, with a 6-byte
    ''' reply.
    ''' </summary>
    Private Sub SetButton(ByVal LChr As Char, ByVal StartChr As Char)
        ' Create a byte array to hold the awaiting data.
        CommandBusy = True
        Dim returnBytes(100) As Byte
        Dim sendBytes(100) As Byte

        Dim i As Short
        Dim j As Short

        If SerialPort1.IsOpen = True Then
            For j = 0 To 100
                sendBytes(j) = 0
            Next

            sendBytes(0) = Asc("S")
            sendBytes(1) = Asc("e")
            sendBytes(2) = Asc(LChr)
            sendBytes(3) = Asc(StartChr)

            Dim tmpCRC32 As Integer = 1500  'order reversed to read lo byte first

            For i = 1 To 3
                Try
                    RXThresholdNum(6)
                    SerialPort1.Write(sendBytes, 0, 4)
                Catch ex As Exception
                End Try

                WaitRXData(10)

                For j = 0 To 10
                    returnBytes(j) = 0
                Next

                Try
                    SerialPort1.Read(returnBytes, 0, 6)
                Catch ex As Exception
                End Try

                'Check for CRC error

                If CInt(returnBytes(4)) * 256 + CInt(returnBytes(5)) = tmpCRC32 Then
                    NoDataCNT = 0
                    Exit For
                End If
            Next

        End If
        CommandBusy = False
    End Sub


    Private Sub StartStopBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartStopBut.Click
        ' Start-Stop programming routine
        Dim i As Short

        ' The first true case wins, so each START check is tested in order: empty, hidden, not
        ' validated, unsaved presets, unsaved options. The start window opens only when none of
        ' them applies.
        Select Case CBool(True)
            Case StartStopBut.Text = "START" And PresetEmpty(Preset(0))
                MsgBox("The Preset is Empty.", vbOKOnly + vbInformation, Title)
            Case StartStopBut.Text = "START" And Not (PresetShowVal(Preset(0)) = 1)
                MsgBox("The Preset is Hidden.", vbOKOnly + vbInformation, Title)
            Case StartStopBut.Text = "START" And Not (LoadValidatedVal(Preset(0)) = 1)
                MsgBox("The Preset is not Validated.", vbOKOnly + vbInformation, Title)
            Case StartStopBut.Text = "START" And PresetsChanged
                MsgBox("Please Update or Cancel the changed presets to the " & Title & " first.", vbOKOnly + vbInformation, Title)
            Case StartStopBut.Text = "START" And OptionsChanged
                MsgBox("Please Update or Cancel the changed options first.", vbOKOnly + vbInformation, Title)
            ' RESET and STOP both disable the button and set SkipButtonUpdateCNT to 2 and
            ' EnterButtonNow to True. STOP also sets a fuel wizard running command 2 or 3 to
            ' command 97.
            Case StartStopBut.Text = "RESET"
                StartStopBut.Enabled = False
                SkipButtonUpdateCNT = 2
                EnterButtonNow = True
                ShowSafetyScreens = False

            Case StartStopBut.Text = "START"
                StartWin.Command = 0
                ' Charge, discharge and cycle buttons are offered only when the preset's store
                ' value is not 1 and the matching power or discharge mode is non-zero. Cycle also
                ' needs a cycle count above 0, and Store needs store equal to 1 plus both modes.
                StartWin.ChargeBut.Visible = LoadStoreChgDschVal(Preset(0)) <> 1 And LoadPowerModeVal(Preset(0)) <> 0
                StartWin.DisChargeBut.Visible = LoadStoreChgDschVal(Preset(0)) <> 1 And LoadDischargeModeVal(Preset(0)) <> 0
                If RegenPossible Then
                    StartWin.DisChargeBut.Text = "REGEN. &DSCH. ONLY"
                Else
                    StartWin.DisChargeBut.Text = "&DISCHARGE ONLY"
                End If
                StartWin.MonitorBut.Visible = True
                StartWin.CycleBut.Visible = LoadStoreChgDschVal(Preset(0)) <> 1 And LoadPowerModeVal(Preset(0)) <> 0 And _
                                            LoadDischargeModeVal(Preset(0)) <> 0 And LoadCyclesVal(Preset(0)) > 0

                StartWin.CycleBut.Text = PrtButtonCycles(LoadCyclesVal(Preset(0)))
                StartWin.StoreBut.Visible = LoadStoreChgDschVal(Preset(0)) = 1 And LoadPowerModeVal(Preset(0)) <> 0 And LoadDischargeModeVal(Preset(0)) <> 0

                StartWin.PacksList.Text = LoadStartPacksText(Preset(0))
                i = LoadChemistryVal(Preset(0))
                ' The pack list is editable only for chemistry codes 1 to 5, 8 and 9.
                StartWin.PacksList.Enabled = i = 1 Or i = 2 Or i = 3 Or i = 4 Or i = 5 Or i = 8 Or i = 9


                StartWin.UseBananas.Checked = True
                ' The banana option is always checked, but it is hidden and replaced by a warning
                ' when suppression is ticked or XH/EH wiring is shown.
                If SuppressUseBananas.Checked = True Or XHNodeWiring.Text = "XH/EH Wiring" Then
                    StartWin.UseBananas.Visible = False
                    StartWin.BananaWarning.Visible = True
                Else
                    StartWin.UseBananas.Visible = True
                    StartWin.BananaWarning.Visible = False
                End If


                StartWin.UpdateAmps()

                StartWin.DschLabel.Visible = LoadDischargeModeVal(Preset(0)) > 0
                StartWin.DschAmpsOUT.Visible = LoadDischargeModeVal(Preset(0)) > 0

                StartWin.ChgLabel.Visible = LoadPowerModeVal(Preset(0)) > 0
                StartWin.ChgAmpsOUT.Visible = LoadPowerModeVal(Preset(0)) > 0

                StartWin.Show()
                StartWin.BringToFront()
                ' The start button stays disabled while the start window is open.
                StartStopBut.Enabled = False

            'Path for fuel gauge wizard
            Case StartStopBut.Text = "STOP"
                If FuelWizardWin.Command = 3 Or FuelWizardWin.Command = 2 Then
                    FuelWizardWin.Command = 97
                End If
                StartStopBut.Enabled = False
                SkipButtonUpdateCNT = 2
                EnterButtonNow = True
                ShowSafetyScreens = False
        End Select
    End Sub

    ''' <summary>
    ''' Maps a cycle count to a caption in which &amp; marks the access key. 1 gives the singular
    ''' form, 7 gives "INFINITE &amp;CYCLES", and any other value, such as 3, gives "3 &amp;CYCLES".
    ''' </summary>
    Function PrtButtonCycles(ByVal C As Short) As String
        PrtButtonCycles = ""
        Select Case True
            Case C = 1
                PrtButtonCycles = "1 &CYCLE"
            Case C = 7
                PrtButtonCycles = "INFINITE &CYCLES"
            Case True
                PrtButtonCycles = Format(C, "0") & " &CYCLES"
        End Select
    End Function


    ''' <summary>
    ''' Packs preset PNum's 51 rows of 16 bits into PData, two bytes per row (bits 0 to 7, then bits
    ''' 8 to 15), so PData needs at least 102 bytes.
    ''' </summary>
    Private Sub PresetToBytes(ByVal PNum As Short, _
                                 ByRef PData() As Byte, _
                                 ByRef CRC32 As Long)
        Dim BITS(7) As Boolean
        Dim PBegin As Short
        Dim K, l As Short

        PBegin = PStart(PNum)

        ' The running value starts at &H3C and is updated with the first 100 bytes only, covering
        ' rows PBegin to PBegin+49.
        CRC32 = &H3C
        l = 0

        For K = PBegin To PBegin + 51 - 1 - 1
            BITS(0) = PresetData(K, 0)
            BITS(1) = PresetData(K, 1)
            BITS(2) = PresetData(K, 2)
            BITS(3) = PresetData(K, 3)
            BITS(4) = PresetData(K, 4)
            BITS(5) = PresetData(K, 5)
            BITS(6) = PresetData(K, 6)
            BITS(7) = PresetData(K, 7)
            PData(l) = bintoDec(BITS)
            CRC16Val(PData(l), CRC32)
            l = l + 1
            BITS(0) = PresetData(K, 8)
            BITS(1) = PresetData(K, 9)
            BITS(2) = PresetData(K, 10)
            BITS(3) = PresetData(K, 11)
            BITS(4) = PresetData(K, 12)
            BITS(5) = PresetData(K, 13)
            BITS(6) = PresetData(K, 14)
            BITS(7) = PresetData(K, 15)
            PData(l) = bintoDec(BITS)
            CRC16Val(PData(l), CRC32)
            l = l + 1
        Next
        ' On leaving the For loop, K equals PBegin+50, so these bytes come from the 51st row and
        ' are stored without being fed to CRC16Val.
        BITS(0) = PresetData(K, 0)
        BITS(1) = PresetData(K, 1)
        BITS(2) = PresetData(K, 2)
        BITS(3) = PresetData(K, 3)
        BITS(4) = PresetData(K, 4)
        BITS(5) = PresetData(K, 5)
        BITS(6) = PresetData(K, 6)
        BITS(7) = PresetData(K, 7)
        PData(l) = bintoDec(BITS)
        l = l + 1
        BITS(0) = PresetData(K, 8)
        BITS(1) = PresetData(K, 9)
        BITS(2) = PresetData(K, 10)
        BITS(3) = PresetData(K, 11)
        BITS(4) = PresetData(K, 12)
        BITS(5) = PresetData(K, 13)
        BITS(6) = PresetData(K, 14)
        BITS(7) = PresetData(K, 15)
        PData(l) = bintoDec(BITS)
        l = l + 1
        ' The running value moves to the high 16 bits and the preset's stored checksum is added
        ' below it. For example, &H1234 and &H5678 combine to &H12345678.
        CRC32 = CRC32 * 65536
        CRC32 = CRC32 + LoadChecksumVal(PNum, False)

    End Sub

    Private Sub UploadGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadGraph.Click
        Select Case True
            Case DataSetChg.Data.Rows.Count = 0
                MsgBox("The graph has no data.", vbOKOnly + vbInformation, Title)
            Case DataSetChg.Info.Rows.Count = 0
                MsgBox("The graph file is corrupted.", vbOKOnly + vbInformation, Title)
            ' A charge blocks the upload only while data is still arriving (NoDataCNT below
            ' NoDataMAX), the mode is non-zero and the charge is not marked complete.
            Case NoDataCNT < NoDataMAX And Not (Mode(0) = 0) And Not CBool(CDComplete(0))
                MsgBox("Please stop the charge before uploading a graph.", vbOKOnly + vbInformation, Title)
            Case WebGraph = True
                MsgBox("Please only upload graphs that have been generated by you.  This graph is already from the web database.", vbOKOnly + vbInformation, Title)
            Case True
                ' The preset is copied and the submission tree is built and positioned on the
                ' current web node before the window's fields are filled. The window also gets a
                ' fresh random ID in its CRC32 field.
                WebSubmitCopyPreset(True)

                PopulateWebSubmitTree()

                WebSubmitWin.SelectWebNode(WebViewN1, WebViewN2, WebViewN3)
                WebSubmitWin.ColorTreeView()

                WebSubmitWin.GetSelectedNode()
                WebSubmitWin.CRC32 = RandomIDNum()

                WebSubmitWin.DescriptionBox.Text = ""
                WebSubmitWin.ManLinkBox.Text = ""
                WebSubmitWin.DistLinkBox.Text = ""

                ' Watt-hours per cell are discharge volts times discharge amp-hours, for example
                ' 3.7 V times 2.2 Ah gives 8.14. The value is 0 when the info row reports no
                ' cells.
                If DataSetChg.Info(0).Cells > 0 Then
                    WebSubmitWin.WhrPerCell = DataSetChg.Info(0).DschVolts * DataSetChg.Info(0).DschAhr
                Else
                    WebSubmitWin.WhrPerCell = 0
                End If

                WebSubmitWin.PackCostBox.Text = "$0.00"
                WebSubmitWin.CostPerCellBox.Text = "$0.00"

                WebSubmitWin.Cells = DataSetChg.Info(0).Cells
                WebSubmitWin.ChgMinutes = CInt(DataSetChg.Info(0).ChgMinCyc2)
                WebSubmitWin.DschAhr = DataSetChg.Info(0).DischargeAhrCyc1
                WebSubmitWin.DschC = DataSetChg.Info(0).DschC

                ' The user name comes from the registry under RegTitle, with an empty default.
                WebSubmitWin.UserNameBox.Text = GetSetting(RegTitle, "config", "UserName", "")

                WebSubmitWin.Temperature.Text = "70 °F  (21" & vbTab & "°C)"
                WebSubmitWin.RatedDschC.Text = ""

                ' The custom fuel list is active only for graphs recorded with the fuel gauge in
                ' use; otherwise it shows n/a and is disabled.
                If DataSetChg.Info(0).UseFuel = True Then
                    WebSubmitWin.CustomFuelList.Text = "Factory Default"
                    WebSubmitWin.CustomFuelList.Enabled = True
                Else
                    WebSubmitWin.CustomFuelList.Text = "n/a"
                    WebSubmitWin.CustomFuelList.Enabled = False
                End If


                WebSubmitWin.ShowSelectedNode()

                WebSubmitWin.Show()
                WebSubmitWin.BringToFront()

                AppendStatus("Done")

        End Select
    End Sub

End Class
