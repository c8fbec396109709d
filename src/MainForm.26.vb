' Handles the main form's option toggles, its two information boxes and the choice of which preset
' is shown. Every label, list and number control in each preset row has a small handler that calls
' ChangePreset with that row's fixed number. ChangePreset checks and checksums the outgoing
' preset, moves the shared PresetSelected, and refreshes the highlight and details panel.
' LoadAllPresets builds the whole preset view around PresetSelected without saving anything.
' UpdateAllPresets forces a refresh of the current preset before saving every checksum. The
' balance-current and charge-current display options exclude each other and are kept with
' SaveSetting.
Option Explicit On
Imports Microsoft.VisualBasic.ControlChars
Imports System.IO
Imports System.IO.Ports
Imports System.Convert
Imports System.Threading
Imports System.ComponentModel
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports System.Deployment.Application
Imports System.Data.OleDb
Imports System.Drawing.Printing


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CommLabel_Click reports this count with Format(..., "0"), which prints a whole number with
    ''' no digit grouping, so 1234 shows as 1234.
    ''' </summary>
    Private GoodFrames As Integer              'The number of data frames received correctly
    ''' <summary>
    ''' Shown in the serial information box as "Link was lost N times." The same box tells the user
    ''' that losing the link while a pack is being identified is normal, so a count above zero is
    ''' not by itself an error.
    ''' </summary>
    Private LinkLost As Integer

    ''' <summary>
    ''' While this is True, ChangePreset ignores requests to move to a different preset. A call with
    ''' ForceUpdate set still runs the whole refresh whatever this flag holds.
    ''' </summary>
    Private SkipPresetDetails As Boolean       'used to avoid looping in the details sub which can be called indirectly from the details sub
    ''' <summary>
    ''' Being Shared, this is one value for every MainForm instance. The row handlers here pass 1 to
    ''' 25 for the numbered rows and 26 to 30 for the T rows.
    ''' </summary>
    Public Shared PresetSelected As Short      'The presetSelected is index+1 so that it matches with the display value
    ''' <summary>
    ''' ChangePreset rebuilds the properties tab and removes hidden properties only when this is
    ''' True. While it stays False, a preset switch leaves the properties tab as it was.
    ''' </summary>
    Private DetailsVisibleChanged As Boolean

    ''' <summary>
    ''' Holds 30, the preset number that the T5 row handlers pass to ChangePreset, next after T1 to
    ''' T4 (26 to 29). The Integer is narrowed to ChangePreset's Short parameter, and 30 fits that
    ''' range.
    ''' </summary>
    Private Const TrickleTimeout1Val As Integer = 30

    ''' <summary>
    ''' Builds one multi-line report and shows it in a modal box. The port state, frame counts and
    ''' link-loss count are read at click time, so the box is a snapshot and does not update while
    ''' it is open.
    ''' </summary>
    Private Sub CommLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommLabel.Click
        Dim s As String

        s = "Seial Port Technical Information"
        s = s & vbCrLf
        ' PortName is printed in both branches, so the configured port name appears even when the
        ' port is closed.
        If (SerialPort1.IsOpen = True) Then
            s = s & vbCrLf & "Comm " & SerialPort1.PortName & " is OPEN"
        Else
            s = s & vbCrLf & "Comm " & SerialPort1.PortName & " is not open"
        End If
        ' Good frames, bad headers and bad checksums are formatted the same way, so the three
        ' counts line up as plain integers.
        s = s & vbCrLf & "Good Frames from " & Title & " = " & Format(GoodFrames, "0")
        s = s & vbCrLf & "Bad Frames Headers = " & Format(BadFrames, "0")
        s = s & vbCrLf & "Bad Frame Checksums = " & Format(BadFramesCRC, "0")
        s = s & vbCrLf & "Link was lost " & Format(LinkLost, "0") & " times."
        s = s & vbCrLf & "It is normal to loose the link when the " & Title & " is identifying the pack right after pressing the start button."
        ' MsgBox is modal, so the form stops taking input until the box is dismissed.
        MsgBox(s, MsgBoxStyle.Information, Title)

    End Sub

    ''' <summary>
    ''' The handler flips Checked itself and then acts on the new state. Balance-current and
    ''' charge-current display exclude each other. Turning this one on clears the other item and
    ''' writes both registry values, so these handlers never leave both saved as "True". Turning it
    ''' off writes only its own value, because the other is already off.
    ''' </summary>
    Private Sub ShowBalanceCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowBalanceCurrent.Click
        ShowBalanceCurrent.Checked = Not ShowBalanceCurrent.Checked
        If (ShowBalanceCurrent.Checked = True) Then
            ShowChargeCurrent.Checked = False
            ' The explanation appears each time the option is turned on, never when it is turned
            ' off.
            MsgBox("The " & Title & " can balance up to 1 Amp of current across any cell in the pack.  One amp balance is 3 to 10 times larger than competitors chargers.  One amp balance allows independent charge of any combination of cell(s) in the pack." & vbCrLf & vbCrLf & "The balance current will show next to the cell voltage while the pack is charging.", MsgBoxStyle.Information, Title)
            ' SaveSetting writes under the current user's Visual Basic program-settings registry
            ' area, keyed by RegTitle and section "config". The values are the strings "True" and
            ' "False", so any code reading them back compares text.
            SaveSetting(RegTitle, "config", "Show Balance Current", "True")
            SaveSetting(RegTitle, "config", "Show Charge Current", "False")
        Else
            SaveSetting(RegTitle, "config", "Show Balance Current", "False")
        End If
    End Sub

    ''' <summary>
    ''' Does not interact with the two current-display options. It only flips its own check mark and
    ''' stores the new state as "True" or "False".
    ''' </summary>
    Private Sub Show4Decimals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Show4Decimals.Click
        Show4Decimals.Checked = Not Show4Decimals.Checked
        If (Show4Decimals.Checked = True) Then
            SaveSetting(RegTitle, "config", "Show 4 Decimals", "True")
        Else
            SaveSetting(RegTitle, "config", "Show 4 Decimals", "False")
        End If
    End Sub

    ''' <summary>
    ''' Mirrors ShowBalanceCurrent_Click. For example, with balance current on, clicking this item
    ''' gives Charge = True and Balance = False, and it stores "True" and "False" under the two keys
    ''' in that order.
    ''' </summary>
    Private Sub ShowChargeCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowChargeCurrent.Click
        ShowChargeCurrent.Checked = Not ShowChargeCurrent.Checked
        If (ShowChargeCurrent.Checked = True) Then
            ShowBalanceCurrent.Checked = False
            ' The per-cell figure described here is the pack series current minus that cell's
            ' balance current.
            MsgBox("Pack series current minus balance current will show next to each cell in the pack while charging.", MsgBoxStyle.Information, Title)
            SaveSetting(RegTitle, "config", "Show Charge Current", "True")
            SaveSetting(RegTitle, "config", "Show Balance Current", "False")
        Else
            SaveSetting(RegTitle, "config", "Show Charge Current", "False")
        End If
    End Sub

    ''' <summary>
    ''' Reuses the VersionWin form rather than creating one. The caption and text are set on every
    ''' click, so repeated clicks show the same content. Show followed by BringToFront brings an
    ''' already-open window to the front.
    ''' </summary>
    Private Sub HelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpAbout.Click
        Dim s As String

        ' The text starts with two empty lines, which puts the centred title a little below the
        ' top of the box.
        s = vbCrLf & vbCrLf
        s = s & Title & " PC SOFTWARE"
        s = s & vbCrLf & vbCrLf & "This software is automatically updated with an internet connection."
        s = s & vbCrLf
        s = s & vbCrLf & "Copyright 2008-2015"
        s = s & vbCrLf
        s = s & vbCrLf & "Example Company"
        s = s & vbCrLf & "100 Example Road, Suite 1"
        s = s & vbCrLf & "Springfield, ST  00000"
        s = s & vbCrLf
        s = s & vbCrLf & "www.charger.example"

        ' The caption is set before Show, so the window never appears with an older caption.
        VersionWin.Text = "About Charge Control Software"
        s = s & vbCrLf
        ' The history entries that follow run newest first, and each one is followed by an empty
        ' line to space them apart.
        s = s & vbCrLf & "**************** PC SOFTWARE VERSION HISTORY ****************"

        s = s & vbCrLf & "Version 1.14 (Dec-15-14) - Added LiHV Chemistry."
        s = s & vbCrLf
        s = s & vbCrLf & "Version 1.13 (Jan-31-14) - Added an option to disable data file compression."
        s = s & vbCrLf
        s = s & vbCrLf & "Version 1.11 (9-12-13) - Increased A123 max timeout."
        s = s & vbCrLf
        s = s & vbCrLf & "Version 1.11 (10-10-12) - Allowed higher safety charge voltage diff. for A123."
        s = s & vbCrLf
        s = s & vbCrLf & "Version 1.10 (4-18-12) - Fixed Amp hour indication for parallel packs."
        s = s & vbCrLf
        s = s & vbCrLf & "Version 1.09 (8-16-11) - Added charge summary screen in place of balancer screen (LCD).  Mah IN/OUT are on different lines.  Added A123 supply battery choices.  Added High Power Accurate to the preset library."
        s = s & vbCrLf
        s = s & vbCrLf & "Version 1.07 (4-27-11) - Added parallel packs to the preset parameters."
        s = s & vbCrLf
        s = s & vbCrLf & "Version 1.06 (4-13-11) - Disabling Low Volt Restore restricted to OEM."
        s = s & vbCrLf
        s = s & vbCrLf & "Version 1.05 (12-9-10) - Added XH compatibility and network disable."
        s = s & vbCrLf
        s = s & vbCrLf & "Version 1.04 (11-8-10) - Added bananna warning."
        s = s & vbCrLf
        s = s & vbCrLf & "Version 1.03 (9-30-10) - Added supply volts/amps graphs."
        s = s & vbCrLf
        s = s & vbCrLf & "Version 1.02 (9-24-10) - First public release of V2."
        s = s & vbCrLf
        s = s & vbCrLf & "Version 1.00 (4-29-10) - Alpha release"

        ' The whole text is assigned in one step, so the box repaints once instead of once per
        ' appended line.
        VersionWin.List.Text = s
        ' Centring applies to the whole text, including the history entries.
        VersionWin.List.TextAlign = HorizontalAlignment.Center
        VersionWin.Show()
        VersionWin.BringToFront()
        ' A zero-length selection at position 0 puts the caret at the start with nothing
        ' highlighted when the window takes focus.
        VersionWin.List.Select(0, 0) 'dont allow user to move it.
    End Sub

    ''' <summary>
    ''' Calls ChangePreset with the preset already shown and ForceUpdate True. That runs the full
    ''' refresh even though the number does not change: names, highlight, details and the checksum
    ''' of the current preset. Only after that does SaveAllChecksums store the rest. The elapsed
    ''' time goes to the log box.
    ''' </summary>
    Public Sub UpdateAllPresets()
        Dim sw As New Stopwatch()

        sw.Start()
        ' Runs first, so ChangePreset has already saved the current preset's checksum from its
        ' present details before SaveAllChecksums runs.
        ChangePreset(PresetSelected, True)
        SaveAllChecksums()
        sw.Stop()
        ' ElapsedMilliseconds is a whole number, so a refresh under 1 ms logs as 0mS.
        WriteLogBox("******UpdateAllPresets " & sw.ElapsedMilliseconds.ToString & "mS******")
    End Sub

    ''' <summary>
    ''' Builds the full preset view around PresetSelected without changing it and without saving any
    ''' checksum. Unlike ChangePreset, it also filters the preset tabs and passes True to
    ''' FilterPresetDetails. LoadAll is passed to UpdatePresetNames. ShowPresetNow decides whether
    ''' SelectPreset runs at the end.
    ''' </summary>
    Public Sub LoadAllPresets(ByVal LoadAll As Boolean, ByVal ShowPresetNow As Boolean)
        Dim sw As New Stopwatch()

        sw.Start()
        ' The preset number display is updated before the names and highlight, matching the order
        ' ChangePreset uses after it assigns PresetSelected.
        ShowPresetNumber()

        'Select the preset to be shown by default.  Must also show the preset line.
        UpdatePresetNames(PresetSelected, LoadAll)
        HilightSelectedPreset(PresetSelected)

        ' Tab filtering happens only on this full load; ChangePreset never calls FilterPresetTabs.
        FilterPresetTabs()
        ' Filtering, enabling and the error check run after the details are filled, the same order
        ' ChangePreset follows.
        PopulatePresetDetails()
        FilterPresetDetails(True)
        EnablePresetDetails()
        CheckPresetErrors(PresetSelected, True)

        ' SetupPropertiesTab runs only while AdvancedProperties is unchecked, but
        ' RemoveHiddenProperties always runs. ChangePreset uses the same pair.
        If AdvancedProperties.Checked = False Then
            SetupPropertiesTab()
        End If
        RemoveHiddenProperties()

        ' When ShowPresetNow is False the preset is still highlighted above; only the SelectPreset
        ' step is skipped.
        If ShowPresetNow Then
            SelectPreset(PresetSelected)
        End If
        ' Clearing the text selection is the last step both here and in ChangePreset.
        ClearSelectedText()

        sw.Stop()
        WriteLogBox("******LoadAllPresets " & sw.ElapsedMilliseconds.ToString & "mS******")
    End Sub

    ''' <summary>
    ''' Switches the form to NewPreset, or refreshes the current one when ForceUpdate is True.
    ''' Example: PresetSelected = 3, a row-5 click calls (5, False). The outgoing preset 3 is
    ''' error-checked and its checksum saved. Then PresetSelected becomes 5, 5 is highlighted, its
    ''' details are filled, filtered and enabled, and 5 is error-checked. A second call (5, False)
    ''' does nothing except log the time.
    ''' </summary>
    Public Sub ChangePreset(ByVal NewPreset As Short, ByVal ForceUpdate As Boolean)
        Dim PresetChange As Boolean
        Dim sw As New Stopwatch()

        ' Taken before PresetSelected is overwritten. The later tests use this snapshot, not a
        ' fresh comparison.
        PresetChange = NewPreset <> PresetSelected

        sw.Start()

        ' VB's Or and And evaluate both sides; every operand here is a plain Boolean, so that has
        ' no side effect. Unforced calls do work only when the number differs and
        ' SkipPresetDetails is False. Forced calls always do work.
        If ForceUpdate Or (NewPreset <> PresetSelected And SkipPresetDetails = False) Then
            ' The error check and checksum save apply to the outgoing preset, so they must stay
            ' before the assignment. Moving the assignment above them would checksum the new
            ' preset instead.
            CheckPresetErrors(PresetSelected, True)
            SaveChecksum(PresetSelected, CalcPresetChecksum(PresetSelected, False))
            PresetSelected = NewPreset
            ShowPresetNumber()
            ' Names are rewritten only on forced updates; an ordinary switch leaves the name
            ' labels as they are and only moves the highlight.
            If ForceUpdate Then  'Preset xx preset name change flickers if called every time
                UpdatePresetNames(PresetSelected, False)
            End If
            HilightSelectedPreset(PresetSelected)
            ' The block runs only when ForceUpdate is True or the number changed. One of the two
            ' is therefore True on every pass, and the details are filled each time.
            If PresetChange Or ForceUpdate Then
                PopulatePresetDetails()  'need this
            End If
            ' Passes False here, whereas LoadAllPresets passes True for its full load.
            FilterPresetDetails(False)
            EnablePresetDetails()
            ' The incoming preset is checked only when the number changed. A forced refresh of the
            ' same preset relies on the check made before the assignment.
            If PresetChange Then CheckPresetErrors(PresetSelected, True)
            ' The properties tab is rebuilt only when the details visibility has changed, which
            ' saves the rebuild on most switches.
            If DetailsVisibleChanged Then
                If AdvancedProperties.Checked = False Then
                    SetupPropertiesTab()
                End If
                RemoveHiddenProperties()
            End If
            ClearSelectedText()
        End If

        sw.Stop()
        ' Logged even when the block above was skipped, so clicking the preset already shown still
        ' adds a log entry with a near-zero time.
        WriteLogBox("******ChangePreset " & sw.ElapsedMilliseconds.ToString & "mS******")
    End Sub

    'Description: In case the user manually keys in the number, then change the screen.
    Private Sub Preset1NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset1NameL1.Enter
        ' Enter fires when focus reaches the control, whether by keyboard or by mouse. A mouse
        ' click that both focuses and clicks leads to two calls; the second finds NewPreset equal
        ' to PresetSelected and only logs.
        ChangePreset(1, False)
    End Sub

    Private Sub Preset1NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset1NameL1.Click
        ' Every control in row 1 (both name lines, chemistry label, list and number label) selects
        ' preset 1, so a click anywhere on the row switches to it.
        ChangePreset(1, False)
    End Sub

    Private Sub Preset1NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset1NameL2.Click
        ChangePreset(1, False)
    End Sub

    Private Sub Preset1Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset1Chem.Click
        ChangePreset(1, False)
    End Sub

    Private Sub Preset1ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset1ShowList.Enter
        ' The list has both an Enter and a Click handler, so reaching it by Tab selects the preset
        ' just as a click does.
        ChangePreset(1, False)
    End Sub

    Private Sub Preset1ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset1ShowList.Click
        ChangePreset(1, False)
    End Sub

    Private Sub PresetNum1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum1.Click
        ' The number label passes the same value it displays; there is no offset between the row
        ' number and the value given to ChangePreset.
        ChangePreset(1, False)
    End Sub


    Private Sub Preset2NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset2NameL1.Enter
        ' Row 2. Coming from preset 1, the call checksums preset 1 and then shows preset 2; coming
        ' from preset 2, it only logs.
        ChangePreset(2, False)
    End Sub

    Private Sub Preset2NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset2NameL1.Click
        ' The name line click repeats the Enter call when the click also focused the control; the
        ' repeat changes nothing.
        ChangePreset(2, False)
    End Sub

    Private Sub Preset2NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset2NameL2.Click
        ChangePreset(2, False)
    End Sub

    Private Sub Preset2Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset2Chem.Click
        ChangePreset(2, False)
    End Sub

    Private Sub Preset2ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset2ShowList.Enter
        ' Tabbing into row 2's list selects preset 2 without a mouse click.
        ChangePreset(2, False)
    End Sub

    Private Sub Preset2ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset2ShowList.Click
        ChangePreset(2, False)
    End Sub

    Private Sub PresetNum2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum2.Click
        ChangePreset(2, False)
    End Sub


    Private Sub Preset3NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset3NameL1.Enter
        ' Row 3. While SkipPresetDetails is True, these calls leave PresetSelected unchanged,
        ' because none of them passes ForceUpdate.
        ChangePreset(3, False)
    End Sub

    Private Sub Preset3NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset3NameL1.Click
        ' Clicking a row-3 name line switches the view to preset 3.
        ChangePreset(3, False)
    End Sub

    Private Sub Preset3NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset3NameL2.Click
        ChangePreset(3, False)
    End Sub

    Private Sub Preset3Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset3Chem.Click
        ' The chemistry label selects the preset; it does not change the preset's chemistry.
        ChangePreset(3, False)
    End Sub

    Private Sub Preset3ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset3ShowList.Enter
        ChangePreset(3, False)
    End Sub

    Private Sub Preset3ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset3ShowList.Click
        ChangePreset(3, False)
    End Sub

    Private Sub PresetNum3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum3.Click
        ChangePreset(3, False)
    End Sub

    Private Sub Preset4NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset4NameL1.Enter
        ' Row 4. Tabbing through row 4 raises Enter on its name line and list in turn. Only the
        ' first call switches the preset; the others see preset 4 already selected.
        ChangePreset(4, False)
    End Sub

    Private Sub Preset4NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset4NameL1.Click
        ChangePreset(4, False)
    End Sub

    Private Sub Preset4NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset4NameL2.Click
        ChangePreset(4, False)
    End Sub

    Private Sub Preset4Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset4Chem.Click
        ' Clicking the row-4 chemistry label selects preset 4.
        ChangePreset(4, False)
    End Sub

    Private Sub Preset4ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset4ShowList.Enter
        ChangePreset(4, False)
    End Sub

    Private Sub Preset4ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset4ShowList.Click
        ChangePreset(4, False)
    End Sub

    Private Sub PresetNum4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum4.Click
        ChangePreset(4, False)
    End Sub


    Private Sub Preset5NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset5NameL1.Enter
        ' Row 5. The literal 5 is narrowed to ChangePreset's Short parameter; every row number
        ' here fits.
        ChangePreset(5, False)
    End Sub

    Private Sub Preset5NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset5NameL1.Click
        ChangePreset(5, False)
    End Sub

    Private Sub Preset5NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset5NameL2.Click
        ChangePreset(5, False)
    End Sub

    Private Sub Preset5Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset5Chem.Click
        ChangePreset(5, False)
    End Sub

    Private Sub Preset5ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset5ShowList.Enter
        ChangePreset(5, False)
    End Sub

    Private Sub Preset5ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset5ShowList.Click
        ChangePreset(5, False)
    End Sub

    Private Sub PresetNum5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum5.Click
        ' Clicking the row-5 number label selects preset 5.
        ChangePreset(5, False)
    End Sub

    Private Sub Preset6NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset6NameL1.Enter
        ' Row 6. Because ForceUpdate is False, a switch to preset 6 does not rewrite the preset
        ' names, only the highlight and details.
        ChangePreset(6, False)
    End Sub

    Private Sub Preset6NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset6NameL1.Click
        ChangePreset(6, False)
    End Sub

    Private Sub Preset6NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset6NameL2.Click
        ChangePreset(6, False)
    End Sub

    Private Sub Preset6Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset6Chem.Click
        ' Clicking the row-6 chemistry label selects preset 6.
        ChangePreset(6, False)
    End Sub

    Private Sub Preset6ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset6ShowList.Enter
        ChangePreset(6, False)
    End Sub

    Private Sub Preset6ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset6ShowList.Click
        ChangePreset(6, False)
    End Sub

    Private Sub PresetNum6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum6.Click
        ChangePreset(6, False)
    End Sub

    Private Sub Preset7NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset7NameL1.Enter
        ' Row 7. Switching here error-checks the outgoing preset before preset 7 becomes current,
        ' then error-checks preset 7.
        ChangePreset(7, False)
    End Sub

    Private Sub Preset7NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset7NameL1.Click
        ChangePreset(7, False)
    End Sub

    Private Sub Preset7NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset7NameL2.Click
        ChangePreset(7, False)
    End Sub

    Private Sub Preset7Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset7Chem.Click
        ChangePreset(7, False)
    End Sub

    Private Sub Preset7ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset7ShowList.Enter
        ChangePreset(7, False)
    End Sub

    Private Sub Preset7ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset7ShowList.Click
        ChangePreset(7, False)
    End Sub

    Private Sub PresetNum7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum7.Click
        ' Clicking the row-7 number label selects preset 7.
        ChangePreset(7, False)
    End Sub

    Private Sub Preset8NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset8NameL1.Enter
        ' Row 8. Every handler for this row passes 8, so a click on any of its controls gives the
        ' same result.
        ChangePreset(8, False)
    End Sub

    Private Sub Preset8NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset8NameL1.Click
        ChangePreset(8, False)
    End Sub

    Private Sub Preset8NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset8NameL2.Click
        ChangePreset(8, False)
    End Sub

    Private Sub Preset8Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset8Chem.Click
        ChangePreset(8, False)
    End Sub

    Private Sub Preset8ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset8ShowList.Enter
        ChangePreset(8, False)
    End Sub

    Private Sub Preset8ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset8ShowList.Click
        ChangePreset(8, False)
    End Sub

    Private Sub PresetNum8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum8.Click
        ChangePreset(8, False)
    End Sub

    Private Sub Preset9NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset9NameL1.Enter
        ' Row 9. The checksum of whichever preset was showing is saved before preset 9 replaces
        ' it.
        ChangePreset(9, False)
    End Sub

    Private Sub Preset9NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset9NameL1.Click
        ChangePreset(9, False)
    End Sub

    Private Sub Preset9NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset9NameL2.Click
        ChangePreset(9, False)
    End Sub

    Private Sub Preset9Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset9Chem.Click
        ChangePreset(9, False)
    End Sub

    Private Sub Preset9ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset9ShowList.Enter
        ChangePreset(9, False)
    End Sub

    Private Sub Preset9ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset9ShowList.Click
        ChangePreset(9, False)
    End Sub

    Private Sub PresetNum9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum9.Click
        ChangePreset(9, False)
    End Sub

    Private Sub Preset10NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset10NameL1.Enter
        ' Row 10. From here on row numbers have two digits; the value passed is still the plain
        ' row number.
        ChangePreset(10, False)
    End Sub

    Private Sub Preset10NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset10NameL1.Click
        ChangePreset(10, False)
    End Sub

    Private Sub Preset10NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset10NameL2.Click
        ChangePreset(10, False)
    End Sub

    Private Sub Preset10Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset10Chem.Click
        ChangePreset(10, False)
    End Sub

    Private Sub Preset10ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset10ShowList.Enter
        ChangePreset(10, False)
    End Sub

    Private Sub Preset10ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset10ShowList.Click
        ChangePreset(10, False)
    End Sub

    Private Sub PresetNum10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum10.Click
        ChangePreset(10, False)
    End Sub

    Private Sub Preset11NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset11NameL1.Enter
        ' Row 11. The properties tab is rebuilt on this switch only if DetailsVisibleChanged is
        ' True.
        ChangePreset(11, False)
    End Sub

    Private Sub Preset11NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset11NameL1.Click
        ChangePreset(11, False)
    End Sub

    Private Sub Preset11NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset11NameL2.Click
        ChangePreset(11, False)
    End Sub

    Private Sub Preset11Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset11Chem.Click
        ChangePreset(11, False)
    End Sub

    Private Sub Preset11ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset11ShowList.Enter
        ChangePreset(11, False)
    End Sub

    Private Sub Preset11ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset11ShowList.Click
        ChangePreset(11, False)
    End Sub

    Private Sub PresetNum11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum11.Click
        ChangePreset(11, False)
    End Sub

    Private Sub Preset12NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset12NameL1.Enter
        ' Row 12. Details for preset 12 are filled, then filtered with False, then enabled, in
        ' that order.
        ChangePreset(12, False)
    End Sub

    Private Sub Preset12NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset12NameL1.Click
        ChangePreset(12, False)
    End Sub

    Private Sub Preset12NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset12NameL2.Click
        ChangePreset(12, False)
    End Sub

    Private Sub Preset12Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset12Chem.Click
        ChangePreset(12, False)
    End Sub

    Private Sub Preset12ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset12ShowList.Enter
        ChangePreset(12, False)
    End Sub

    Private Sub Preset12ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset12ShowList.Click
        ChangePreset(12, False)
    End Sub

    Private Sub PresetNum12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum12.Click
        ChangePreset(12, False)
    End Sub

    Private Sub Preset13NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset13NameL1.Enter
        ' Row 13. The highlight moves to row 13 through HilightSelectedPreset after PresetSelected
        ' is updated.
        ChangePreset(13, False)
    End Sub

    Private Sub Preset13NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset13NameL1.Click
        ChangePreset(13, False)
    End Sub

    Private Sub Preset13NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset13NameL2.Click
        ChangePreset(13, False)
    End Sub

    Private Sub Preset13Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset13Chem.Click
        ChangePreset(13, False)
    End Sub

    Private Sub Preset13ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset13ShowList.Enter
        ChangePreset(13, False)
    End Sub

    Private Sub Preset13ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset13ShowList.Click
        ChangePreset(13, False)
    End Sub

    Private Sub PresetNum13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum13.Click
        ChangePreset(13, False)
    End Sub

    Private Sub Preset14NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset14NameL1.Enter
        ' Row 14. A repeated call for preset 14 while it is shown performs no refresh and only
        ' logs the timing.
        ChangePreset(14, False)
    End Sub

    Private Sub Preset14NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset14NameL1.Click
        ChangePreset(14, False)
    End Sub

    Private Sub Preset14NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset14NameL2.Click
        ChangePreset(14, False)
    End Sub

    Private Sub Preset14Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset14Chem.Click
        ChangePreset(14, False)
    End Sub

    Private Sub Preset14ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset14ShowList.Enter
        ChangePreset(14, False)
    End Sub

    Private Sub Preset14ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset14ShowList.Click
        ChangePreset(14, False)
    End Sub

    Private Sub PresetNum14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum14.Click
        ChangePreset(14, False)
    End Sub

    Private Sub Preset15NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset15NameL1.Enter
        ' Row 15. Switching to preset 15 ends by clearing any selected text, like every switch.
        ChangePreset(15, False)
    End Sub

    Private Sub Preset15NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset15NameL1.Click
        ChangePreset(15, False)
    End Sub

    Private Sub Preset15NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset15NameL2.Click
        ChangePreset(15, False)
    End Sub

    Private Sub Preset15Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset15Chem.Click
        ChangePreset(15, False)
    End Sub

    Private Sub Preset15ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset15ShowList.Enter
        ChangePreset(15, False)
    End Sub

    Private Sub Preset15ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset15ShowList.Click
        ChangePreset(15, False)
    End Sub

    Private Sub PresetNum15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum15.Click
        ChangePreset(15, False)
    End Sub

    Private Sub Preset16NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset16NameL1.Enter
        ' Row 16. Switching to preset 16 error-checks it once the details are populated.
        ChangePreset(16, False)
    End Sub

    Private Sub Preset16NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset16NameL1.Click
        ChangePreset(16, False)
    End Sub

    Private Sub Preset16NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset16NameL2.Click
        ChangePreset(16, False)
    End Sub

    Private Sub Preset16Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset16Chem.Click
        ChangePreset(16, False)
    End Sub

    Private Sub Preset16ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset16ShowList.Enter
        ChangePreset(16, False)
    End Sub

    Private Sub Preset16ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset16ShowList.Click
        ChangePreset(16, False)
    End Sub

    Private Sub PresetNum16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum16.Click
        ChangePreset(16, False)
    End Sub

    Private Sub Preset17NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset17NameL1.Enter
        ' Row 17. Each Enter or Click on the row's controls passes 17 with ForceUpdate False.
        ChangePreset(17, False)
    End Sub

    Private Sub Preset17NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset17NameL1.Click
        ChangePreset(17, False)
    End Sub

    Private Sub Preset17NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset17NameL2.Click
        ChangePreset(17, False)
    End Sub

    Private Sub Preset17Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset17Chem.Click
        ChangePreset(17, False)
    End Sub

    Private Sub Preset17ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset17ShowList.Enter
        ChangePreset(17, False)
    End Sub

    Private Sub Preset17ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset17ShowList.Click
        ChangePreset(17, False)
    End Sub

    Private Sub PresetNum17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum17.Click
        ChangePreset(17, False)
    End Sub

    Private Sub Preset18NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset18NameL1.Enter
        ' Row 18. Selecting preset 18 updates the shared PresetSelected seen by all MainForm
        ' instances.
        ChangePreset(18, False)
    End Sub

    Private Sub Preset18NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset18NameL1.Click
        ChangePreset(18, False)
    End Sub

    Private Sub Preset18NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset18NameL2.Click
        ChangePreset(18, False)
    End Sub

    Private Sub Preset18Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset18Chem.Click
        ChangePreset(18, False)
    End Sub

    Private Sub Preset18ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset18ShowList.Enter
        ChangePreset(18, False)
    End Sub

    Private Sub Preset18ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset18ShowList.Click
        ChangePreset(18, False)
    End Sub

    Private Sub PresetNum18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum18.Click
        ChangePreset(18, False)
    End Sub

    Private Sub Preset19NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset19NameL1.Enter
        ' Row 19. ShowPresetNumber runs after the assignment, so the number display reads 19.
        ChangePreset(19, False)
    End Sub

    Private Sub Preset19NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset19NameL1.Click
        ChangePreset(19, False)
    End Sub

    Private Sub Preset19NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset19NameL2.Click
        ChangePreset(19, False)
    End Sub

    Private Sub Preset19Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset19Chem.Click
        ChangePreset(19, False)
    End Sub

    Private Sub Preset19ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset19ShowList.Enter
        ChangePreset(19, False)
    End Sub

    Private Sub Preset19ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset19ShowList.Click
        ChangePreset(19, False)
    End Sub

    Private Sub PresetNum19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum19.Click
        ChangePreset(19, False)
    End Sub

    Private Sub Preset20NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset20NameL1.Enter
        ' Row 20. A switch from preset 19 to 20 saves 19's checksum first.
        ChangePreset(20, False)
    End Sub

    Private Sub Preset20NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset20NameL1.Click
        ChangePreset(20, False)
    End Sub

    Private Sub Preset20NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset20NameL2.Click
        ChangePreset(20, False)
    End Sub

    Private Sub Preset20Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset20Chem.Click
        ChangePreset(20, False)
    End Sub

    Private Sub Preset20ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset20ShowList.Enter
        ChangePreset(20, False)
    End Sub

    Private Sub Preset20ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset20ShowList.Click
        ChangePreset(20, False)
    End Sub

    Private Sub PresetNum20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum20.Click
        ChangePreset(20, False)
    End Sub

    Private Sub Preset21NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset21NameL1.Enter
        ' Row 21. The same seven handlers apply as on every numbered row.
        ChangePreset(21, False)
    End Sub

    Private Sub Preset21NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset21NameL1.Click
        ChangePreset(21, False)
    End Sub

    Private Sub Preset21NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset21NameL2.Click
        ChangePreset(21, False)
    End Sub

    Private Sub Preset21Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset21Chem.Click
        ChangePreset(21, False)
    End Sub

    Private Sub Preset21ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset21ShowList.Enter
        ChangePreset(21, False)
    End Sub

    Private Sub Preset21ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset21ShowList.Click
        ChangePreset(21, False)
    End Sub

    Private Sub PresetNum21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum21.Click
        ChangePreset(21, False)
    End Sub

    Private Sub Preset22NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset22NameL1.Enter
        ' Row 22. Switching here refills the details panel with preset 22's values.
        ChangePreset(22, False)
    End Sub

    Private Sub Preset22NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset22NameL1.Click
        ChangePreset(22, False)
    End Sub

    Private Sub Preset22NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset22NameL2.Click
        ChangePreset(22, False)
    End Sub

    Private Sub Preset22Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset22Chem.Click
        ChangePreset(22, False)
    End Sub

    Private Sub Preset22ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset22ShowList.Enter
        ChangePreset(22, False)
    End Sub

    Private Sub Preset22ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset22ShowList.Click
        ChangePreset(22, False)
    End Sub

    Private Sub PresetNum22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum22.Click
        ChangePreset(22, False)
    End Sub

    Private Sub Preset23NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset23NameL1.Enter
        ' Row 23. The selected-text clear at the end of ChangePreset also applies here.
        ChangePreset(23, False)
    End Sub

    Private Sub Preset23NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset23NameL1.Click
        ChangePreset(23, False)
    End Sub

    Private Sub Preset23NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset23NameL2.Click
        ChangePreset(23, False)
    End Sub

    Private Sub Preset23Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset23Chem.Click
        ChangePreset(23, False)
    End Sub

    Private Sub Preset23ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset23ShowList.Enter
        ChangePreset(23, False)
    End Sub

    Private Sub Preset23ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset23ShowList.Click
        ChangePreset(23, False)
    End Sub

    Private Sub PresetNum23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum23.Click
        ChangePreset(23, False)
    End Sub

    Private Sub Preset24NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset24NameL1.Enter
        ' Row 24. Enter on the name line is enough to switch, so keyboard users can select this
        ' row.
        ChangePreset(24, False)
    End Sub

    Private Sub Preset24NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset24NameL1.Click
        ChangePreset(24, False)
    End Sub

    Private Sub Preset24NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset24NameL2.Click
        ChangePreset(24, False)
    End Sub

    Private Sub Preset24Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset24Chem.Click
        ChangePreset(24, False)
    End Sub

    Private Sub Preset24ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset24ShowList.Enter
        ChangePreset(24, False)
    End Sub

    Private Sub Preset24ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset24ShowList.Click
        ChangePreset(24, False)
    End Sub

    Private Sub PresetNum24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum24.Click
        ChangePreset(24, False)
    End Sub


    Private Sub Preset25NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset25NameL1.Enter
        ' Row 25, the last numbered row; the T rows below continue the numbering from 26.
        ChangePreset(25, False)
    End Sub

    Private Sub Preset25NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset25NameL1.Click
        ChangePreset(25, False)
    End Sub

    Private Sub Preset25NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset25NameL2.Click
        ChangePreset(25, False)
    End Sub

    Private Sub Preset25Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset25Chem.Click
        ChangePreset(25, False)
    End Sub

    Private Sub Preset25ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset25ShowList.Enter
        ChangePreset(25, False)
    End Sub

    Private Sub Preset25ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset25ShowList.Click
        ChangePreset(25, False)
    End Sub

    Private Sub PresetNum25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNum25.Click
        ChangePreset(25, False)
    End Sub


    Private Sub PresetT1NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT1NameL1.Enter
        ' Row T1 maps to preset 26, the first value after the 25 numbered rows.
        ChangePreset(26, False)
    End Sub

    Private Sub PresetT1NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT1NameL1.Click
        ChangePreset(26, False)
    End Sub

    Private Sub PresetT1NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT1NameL2.Click
        ChangePreset(26, False)
    End Sub

    Private Sub PresetT1Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT1Chem.Click
        ChangePreset(26, False)
    End Sub

    Private Sub PresetT1ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT1ShowList.Enter
        ChangePreset(26, False)
    End Sub

    Private Sub PresetT1ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT1ShowList.Click
        ChangePreset(26, False)
    End Sub

    Private Sub PresetNumT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT1.Click
        ChangePreset(26, False)
    End Sub


    Private Sub PresetT2NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT2NameL1.Enter
        ' Row T2 maps to preset 27.
        ChangePreset(27, False)
    End Sub

    Private Sub PresetT2NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT2NameL1.Click
        ChangePreset(27, False)
    End Sub

    Private Sub PresetT2NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT2NameL2.Click
        ChangePreset(27, False)
    End Sub

    Private Sub PresetT2Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT2Chem.Click
        ChangePreset(27, False)
    End Sub

    Private Sub PresetT2ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT2ShowList.Enter
        ChangePreset(27, False)
    End Sub

    Private Sub PresetT2ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT2ShowList.Click
        ChangePreset(27, False)
    End Sub

    Private Sub PresetNumT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT2.Click
        ChangePreset(27, False)
    End Sub

    Private Sub PresetT3NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT3NameL1.Enter
        ' Row T3 maps to preset 28.
        ChangePreset(28, False)
    End Sub

    Private Sub PresetT3NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT3NameL1.Click
        ChangePreset(28, False)
    End Sub

    Private Sub PresetT3NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT3NameL2.Click
        ChangePreset(28, False)
    End Sub

    Private Sub PresetT3Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT3Chem.Click
        ChangePreset(28, False)
    End Sub

    Private Sub PresetT3ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT3ShowList.Enter
        ChangePreset(28, False)
    End Sub

    Private Sub PresetT3ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT3ShowList.Click
        ChangePreset(28, False)
    End Sub

    Private Sub PresetNumT3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT3.Click
        ChangePreset(28, False)
    End Sub

    Private Sub PresetT4NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT4NameL1.Enter
        ' Row T4 maps to preset 29.
        ChangePreset(29, False)
    End Sub

    Private Sub PresetT4NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT4NameL1.Click
        ChangePreset(29, False)
    End Sub

    Private Sub PresetT4NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT4NameL2.Click
        ChangePreset(29, False)
    End Sub

    Private Sub PresetT4Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT4Chem.Click
        ChangePreset(29, False)
    End Sub

    Private Sub PresetT4ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT4ShowList.Enter
        ChangePreset(29, False)
    End Sub

    Private Sub PresetT4ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT4ShowList.Click
        ChangePreset(29, False)
    End Sub

    Private Sub PresetNumT4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT4.Click
        ChangePreset(29, False)
    End Sub

    Private Sub PresetT5NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT5NameL1.Enter
        ' Row T5 passes TrickleTimeout1Val, which is 30, one past T4's 29.
        ChangePreset(TrickleTimeout1Val, False)
    End Sub

    Private Sub PresetT5NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT5NameL1.Click
        ' A click after the Enter call above finds preset 30 already selected and only logs.
        ChangePreset(TrickleTimeout1Val, False)
    End Sub

    Private Sub PresetT5NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT5NameL2.Click
        ' The second name line of row T5 also selects preset 30.
        ChangePreset(TrickleTimeout1Val, False)
    End Sub
End Class
