Option Strict Off
Option Explicit On

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Start time in milliseconds from My.Computer.Clock.TickCount. FLOPS_Click measures elapsed
    ''' time against it but never sets it, so it must already hold the tick count taken just before
    ''' the timed loop.
    ''' </summary>
    Dim LogmS As Integer
    ''' <summary>
    ''' Log text shown in FirmwareBox. FLOPS_Click copies it into the box only once, after the whole
    ''' test, so the box does not update while the loop runs.
    ''' </summary>
    Dim FirmLog As String

    ''' <summary>
    ''' Speed test: times a fixed number of Single operations on the UI thread, writes the rate to
    ''' the log and brings the Firmware tab forward. The form does not respond until the loop ends,
    ''' which is why the wait cursor is shown first.
    ''' </summary>
    Private Sub FLOPS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FLOPS.Click
        ' This must come before the loop. The elapsed time at the end is taken from LogmS, and
        ' nothing between here and the loop sets it.
        StartLog("Floating Point Operations per Second")
        ' The form's Cursor stays as the wait cursor until the reset at the end of this method.
        ' That reset is the only place here that puts Cursors.Default back, so any early exit
        ' added between the two must restore it as well.
        Cursor = Cursors.WaitCursor
        ' Work placed between the start mark in LogmS and the loop counts toward the elapsed
        ' seconds. Adding steps here lowers the reported rate even though the loop itself is
        ' unchanged.
        WriteLog("Starting 100 million FLOPS")
        ' TestC is a Single on purpose. Each pass then does one Single division and one Single add
        ' for the loop step: 10 × 5,000,000 = 50 million passes × 2 = the 100 million operations
        ' the log reports.
        Dim TestA, TestB, TestC As Single
        ' Any nonzero value keeps 1 / TestA finite. The value itself does not change the count of
        ' operations.
        TestA = 12342342
        ' Outer count × inner count must stay at 50 million passes, or the "100 million" in the
        ' log text and the 100 in the rate formula must change with it.
        For j As Short = 1 To 10
            ' A Single counts whole numbers exactly only up to 16,777,216. Past that, TestC + 1
            ' rounds back to TestC and the loop never ends, so a larger workload belongs in the
            ' outer loop, not in this bound.
            For TestC = 1 To 5000000
                ' Dividing the Integer literal 1 by the Single TestA gives a Single quotient,
                ' which is the one Single division counted per pass. TestA does not change inside
                ' either loop, so every pass divides the same two numbers and stores the same
                ' quotient in TestB.
                TestB = 1 / TestA
            Next
        Next
        ' TestA is reused here to hold elapsed seconds. TickCount is in milliseconds, so 2,500 ms
        ' elapsed gives 2.5.
        TestA = (My.Computer.Clock.TickCount - LogmS) / 1000
        ' This is written after the elapsed time is read, so the cost of this call and the later
        ' log calls is left out of the measured seconds and does not affect the rate.
        WriteLog("Finished 100 million FLOPS")
        ' The empty entry puts a blank line between the finish message and the speed result in the
        ' log text that FirmwareBox later shows.
        WriteLog("")
        ' 1000000 * 100 / TestA / 1000000 reduces to 100 / TestA, the operations in millions
        ' divided by seconds; 2.5 s gives 40 million per second. 1000000 * 100 = 100,000,000 fits
        ' in an Integer. If under a millisecond elapses, TestA is 0, and Single division gives
        ' infinity rather than an exception.
        WriteLog("Overall Speed is " & Format(1000000 * 100 / TestA / 1000000, "0") & " Million flops per second.")
        ' The box is filled only here, so every line the test wrote appears at once.
        FirmwareBox.Text = FirmLog
        ' The tab is selected by its Name string. Renaming the TabFirmware page without changing
        ' this literal leaves the tab unselected.
        ChargerTabs.SelectTab("TabFirmware")
        ' The reset comes after FirmwareBox is filled and the tab is switched, so the wait cursor
        ' also covers those two steps. The default cursor returns only when everything visible has
        ' been updated.
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each label handler shows a modal information box captioned with Title, and code after MsgBox
    ''' waits until the user closes it. The help text lives only in these literals, so a wording
    ''' change is made here.
    ''' </summary>
    Private Sub MaxAutoChgRateLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MaxAutoChgRateLabel.Click
        ' The text ties this limit to the C rating of lithium batteries. The handler reads no
        ' control and changes no setting. MsgBox's return value is discarded because an
        ' information box with only an OK button leaves nothing to branch on.
        MsgBox("Max Auto Charge Rate limits the choices for auto charge current.  The limit should be lower for lower C rated lithium batteries.", vbInformation, Title)
    End Sub

    ''' <summary>
    ''' Title is read each time this handler runs. This text uses Title twice and the caption once
    ''' more, so the box always matches whatever Title holds at the moment of the click.
    ''' </summary>
    Private Sub MaxAmpsLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MaxAmpsLabel.Click
        ' The 1 amp threshold and the 5mA step describe how the device edits current on its LCD.
        ' Nothing in this handler enforces them, so a change in that behaviour means editing this
        ' literal by hand.
        MsgBox("Max Charge Amps limits the choices for charge current.  Auto current and manual current are both limited with this setting.  The " & Title & " will still have a maximum hardware limit that can't be exceeded even if this limit is set higher.  Max Amps will also set the current increment rate on the LCD display when editing current on the " & Title & ".  Setting less than 1 amp will let current increment at 5mA for very small packs.", vbInformation, Title)
    End Sub

    ''' <summary>
    ''' The Handles clause, not the sub's name, binds this code to the label's Click event. A
    ''' renamed sub still runs, but a renamed label needs its Handles clause changed too.
    ''' </summary>
    Private Sub NiCdDetectionLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NiCdDetectionLabel.Click
        ' The text refers by name to the NiCd peak setting and the NiCd peak delay. Renaming
        ' either of those in the interface leaves this wording pointing at names the user no
        ' longer sees.
        MsgBox("NiCd Detection is used as a safety precaution to identify any NiCds connected to a lithium charge preset that peak.  Since lithium packs can't peak, NiCd detection will shut down a lithium charge that peaks.  The peak settings are the NiCd peak setting in the charge section.  The NiCd peak delay is also used.", vbInformation, Title)
    End Sub

    Private Sub ErrorAmpsChangeLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ErrorAmpsChangeLabel.Click
        ' The wording tells the user to choose yes to turn the error on. If the matching control's
        ' choices are relabelled, this literal needs the same change.
        MsgBox("NiCd/NiMH charging requires constant current.  If the current changes while charging, the pack will false peak.  Set this setting to yes to show an error if the current changes from over temperature limit or power supply limiting.", vbInformation, Title)
    End Sub

    ''' <summary>
    ''' Discharge Timeout and Charge Timeout have separate handlers with separately written texts.
    ''' Editing one message does not change the other.
    ''' </summary>
    Private Sub DschTimeOutLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DschTimeOutLabel.Click
        MsgBox("Discharge Timeout limits the amount of time for a pack discharge.  If the time is exceeded, the discharge will stop on an error.", vbInformation, Title)
    End Sub

    Private Sub ChgTimeOutLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChgTimeOutLabel.Click
        ' Of the two timeout texts, only this one calls the limit a safety feature and links short
        ' timeouts to high-current fast charging presets.
        MsgBox("Charge Timeout limits the amount of time for a pack to charge.  This is an important safety feature.  Fast charging presets with high currents should have short discharge timeout settings.", vbInformation, Title)
    End Sub

    Private Sub CellOverVoltageLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CellOverVoltageLabel.Click
        ' The 4.30V damage figure and the suggested 4.25V are literal text, 0.05V apart. Neither
        ' number is read from a setting, so a different recommended limit means editing the
        ' sentence.
        MsgBox("Cell Over Voltage will shut down the " & Title & " if any cell is higher than this setting.  Lithium is damaged above 4.30V, so this setting should typically be 4.25V for lithium.  NiCd and Pb should also use this setting as a last resort safety feature.", vbInformation, Title)
    End Sub

    ''' <summary>
    ''' The Safety Charge Amps, Stop, Differential and Max texts refer to one another. This one
    ''' depends on the Differential amount, so a change to one explanation may call for changes to
    ''' the others.
    ''' </summary>
    Private Sub SafetyChgAmpsLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SafetyChgAmpsLabel.Click
        MsgBox("Safety Charge Amps sets the current when 2 cells are different by more than the Safety Charge Differential amount.  This allows packs with bad cells or very bad imbalance to be treated gently with a lower current charge.", vbInformation, Title)
    End Sub

    Private Sub SafetyChgStopLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SafetyChgStopLabel.Click
        ' Per this text, stopping and reducing current are alternatives. When the cell spread is
        ' too high, the pack is either stopped or dropped to the Safety Charge Amps current, and
        ' the second choice takes longer.
        MsgBox("Safety Charge Stop tells the " & Title & " to stop charging if the cell spread in the pack is too high.  The other option is to reduce current to the safety charge current setting.  However, the charge will take longer to finish at the reduced current.", vbInformation, Title)
    End Sub

    Private Sub SafetyChgDiffLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SafetyChgDiffLabel.Click
        ' Per the text, the spread is the maximum cell minus the minimum cell. Cells at 4.10V and
        ' 3.95V give 0.15V, and current drops only if that exceeds this setting.
        MsgBox("Safety Charge Differential sets the voltage limit between the maximum and minimum cells in the pack.  If this limit is exceeded, the pack will reduce current to the safety charge current limit.  This setting is useful for diagnosing weak or very unbalanced packs.", vbInformation, Title)
    End Sub

    Private Sub SafetyChgMaxLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SafetyChgMaxLabel.Click
        ' Per the text, the differential check begins only once one cell reaches this voltage.
        ' With the suggested 3.85V, a pack whose highest cell is 3.70V is not checked yet, however
        ' far apart its cells are.
        MsgBox("Safety Charge Max Voltage sets the threshold to start looking for the safety charge differential.  It is normal for cells to be very unbalanced at the end of a charge because of different cell capacities.  The Max Voltage settings allows discharged packs to ignore safety charge until a single cell reaches this setting voltage.  Typically, this setting should be set to the voltage for 50% pack capacity, or 3.85V for most lithium packs.", vbInformation, Title)
    End Sub

    Private Sub ChgOffsetLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChgOffsetLabel.Click
        ' The text says this offset comes from the fuel wizard, which steers the user away from
        ' typing it. The handler itself does not open any wizard.
        MsgBox("Charge Offset Voltage adjusts the fuel table for the internal resistance of the cell.  This value is calculated in the fuel wizard.", vbInformation, Title)
    End Sub

    ''' <summary>
    ''' The eleven fuel table labels, 100 down to 0 in steps of 10, all show the same text. A change
    ''' to this wording has to be repeated in every FuelTable*Label_Click handler.
    ''' </summary>
    Private Sub FuelTable100Label_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FuelTable100Label.Click
        ' Title is joined into the middle of the second sentence, so the box reads "The " followed
        ' by Title's value and then " calculates fuel".
        MsgBox("Fuel Table Voltage define points on the discharge curve of a lithium cell at 1C discharge.  The " & Title & " calculates fuel based on these settings.  It is better to gather this data from a manual 1C cycle graph rather than editing them directly.  Use the File menu to import fuel from a manual 1C cycle graph of a pack with cells from the manufacturer that the presets will be designed for.", vbInformation, Title)
    End Sub

    ''' <summary>
    ''' The labels step down by 10, one per table point, but the message is not tied to the point
    ''' clicked. Clicking the 90 label shows exactly what the 100 label shows.
    ''' </summary>
    Private Sub FuelTable90Label_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FuelTable90Label.Click
        MsgBox("Fuel Table Voltage define points on the discharge curve of a lithium cell at 1C discharge.  The " & Title & " calculates fuel based on these settings.  It is better to gather this data from a manual 1C cycle graph rather than editing them directly.  Use the File menu to import fuel from a manual 1C cycle graph of a pack with cells from the manufacturer that the presets will be designed for.", vbInformation, Title)
    End Sub

    Private Sub FuelTable80Label_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FuelTable80Label.Click
        ' The text sends the user to the File menu to import fuel from a 1C cycle graph. This
        ' handler does not open that menu or start an import.
        MsgBox("Fuel Table Voltage define points on the discharge curve of a lithium cell at 1C discharge.  The " & Title & " calculates fuel based on these settings.  It is better to gather this data from a manual 1C cycle graph rather than editing them directly.  Use the File menu to import fuel from a manual 1C cycle graph of a pack with cells from the manufacturer that the presets will be designed for.", vbInformation, Title)
    End Sub

    Private Sub FuelTable70Label_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FuelTable70Label.Click
        MsgBox("Fuel Table Voltage define points on the discharge curve of a lithium cell at 1C discharge.  The " & Title & " calculates fuel based on these settings.  It is better to gather this data from a manual 1C cycle graph rather than editing them directly.  Use the File menu to import fuel from a manual 1C cycle graph of a pack with cells from the manufacturer that the presets will be designed for.", vbInformation, Title)
    End Sub

    Private Sub FuelTable60Label_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FuelTable60Label.Click
        ' This handler and its neighbours differ only in the label named in the Handles clause and
        ' in the sub name. The literal is character for character the same.
        MsgBox("Fuel Table Voltage define points on the discharge curve of a lithium cell at 1C discharge.  The " & Title & " calculates fuel based on these settings.  It is better to gather this data from a manual 1C cycle graph rather than editing them directly.  Use the File menu to import fuel from a manual 1C cycle graph of a pack with cells from the manufacturer that the presets will be designed for.", vbInformation, Title)
    End Sub

    Private Sub FuelTable50Label_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FuelTable50Label.Click
        MsgBox("Fuel Table Voltage define points on the discharge curve of a lithium cell at 1C discharge.  The " & Title & " calculates fuel based on these settings.  It is better to gather this data from a manual 1C cycle graph rather than editing them directly.  Use the File menu to import fuel from a manual 1C cycle graph of a pack with cells from the manufacturer that the presets will be designed for.", vbInformation, Title)
    End Sub

    Private Sub FuelTable40Label_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FuelTable40Label.Click
        MsgBox("Fuel Table Voltage define points on the discharge curve of a lithium cell at 1C discharge.  The " & Title & " calculates fuel based on these settings.  It is better to gather this data from a manual 1C cycle graph rather than editing them directly.  Use the File menu to import fuel from a manual 1C cycle graph of a pack with cells from the manufacturer that the presets will be designed for.", vbInformation, Title)
    End Sub

    Private Sub FuelTable30Label_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FuelTable30Label.Click
        ' The text recommends importing over direct editing, but clicking the label blocks
        ' nothing. The fuel table fields can still be changed however the form allows.
        MsgBox("Fuel Table Voltage define points on the discharge curve of a lithium cell at 1C discharge.  The " & Title & " calculates fuel based on these settings.  It is better to gather this data from a manual 1C cycle graph rather than editing them directly.  Use the File menu to import fuel from a manual 1C cycle graph of a pack with cells from the manufacturer that the presets will be designed for.", vbInformation, Title)
    End Sub

    Private Sub FuelTable20Label_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FuelTable20Label.Click
        MsgBox("Fuel Table Voltage define points on the discharge curve of a lithium cell at 1C discharge.  The " & Title & " calculates fuel based on these settings.  It is better to gather this data from a manual 1C cycle graph rather than editing them directly.  Use the File menu to import fuel from a manual 1C cycle graph of a pack with cells from the manufacturer that the presets will be designed for.", vbInformation, Title)
    End Sub

    Private Sub FuelTable10Label_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FuelTable10Label.Click
        MsgBox("Fuel Table Voltage define points on the discharge curve of a lithium cell at 1C discharge.  The " & Title & " calculates fuel based on these settings.  It is better to gather this data from a manual 1C cycle graph rather than editing them directly.  Use the File menu to import fuel from a manual 1C cycle graph of a pack with cells from the manufacturer that the presets will be designed for.", vbInformation, Title)
    End Sub

    Private Sub FuelTable0Label_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FuelTable0Label.Click
        ' This is the last of the eleven fuel table handlers. A wording change made in any of the
        ' others must be made here as well, or this label's box will differ.
        MsgBox("Fuel Table Voltage define points on the discharge curve of a lithium cell at 1C discharge.  The " & Title & " calculates fuel based on these settings.  It is better to gather this data from a manual 1C cycle graph rather than editing them directly.  Use the File menu to import fuel from a manual 1C cycle graph of a pack with cells from the manufacturer that the presets will be designed for.", vbInformation, Title)
    End Sub

    ''' <summary>
    ''' The text links this limit to the fuel table. A custom table for a specific cell is said to
    ''' allow a higher limit, because fuel stays accurate for the whole charge.
    ''' </summary>
    Private Sub MaxAutoAmpsLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MaxAutoAmpsLabel.Click
        ' This literal, like the Fallback Voltage text, contains a typographic apostrophe rather
        ' than an ASCII one. The file must be saved in an encoding that keeps it, or the box shows
        ' a substitute character.
        MsgBox("Max Auto Amps limits the current that auto amps can reach.  This is meant to compensate for fuel tables that aren’t matches to a particular cell manufacture.  If a custom fuel table is generated for a specific cell, this value can be increased, because the fuel will remain accurate for the entire charge.  If the fuel table isn't matched to the brand cell exactly, auto amp current tends to start out low and increase to a high value at the end of the charge.  Limiting the current prevents that.", vbInformation, Title)
    End Sub

    Private Sub StartAutoAmpsLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StartAutoAmpsLabel.Click
        ' Per the text, this starting current applies for the first 3 min of an auto current
        ' charge, before the calculation described under Auto Amps Mode takes over. Neither the 3
        ' minutes nor the typical 1 amp is set here.
        MsgBox("Starting Auto Amps sets the initial charge current for the Auto Current mode.  This value is typically 1 amp, but it can be adjusted up or down depending on the pack size.  This value is used for the first 3 min of an auto current charge.", vbInformation, Title)
    End Sub

    Private Sub AutoAmpsModeLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AutoAmpsModeLabel.Click
        ' The text names two ways of calculating auto current, fuel based and internal resistance
        ' based. It says only the fuel based one applies, whatever Title holds.
        MsgBox("Auto Amps Mode sets how auto current is calculated.  Calculation can be fuel based or internal resistance based.  The " & Title & " doesn't have 4 wire internal resistance capability, so auto amps have to be based on the fuel table.", vbInformation, Title)
    End Sub

    ''' <summary>
    ''' Per the text, the percent sets when the speaker beeps, trading charge time against the
    ''' capacity left in the pack.
    ''' </summary>
    Private Sub BeepAtLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BeepAtLabel.Click
        ' The 25% / 5% figures and the 3 beeps are help text only; no value in this handler sets
        ' them.
        MsgBox("Beep At Percent sets when to beep the speaker 3 times.  This is useful to let the user know when the pack can be pulled in a time critical application.  Lithium takes up to 25% of the charge time to complete the last 5% of charge.  Beeping early can save time at the expense of flying a lower capacity pack.", vbInformation, Title)
    End Sub

    Private Sub UseFuelLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UseFuelLabel.Click
        ' This pairs with Custom Fuel below. Use Fuel says a valid table is loaded, while Custom
        ' Fuel says the table matches a particular battery brand.
        MsgBox("Use Fuel Table tells the " & Title & " that a valid fuel table is loaded and should be used for fuel calculations.", vbInformation, Title)
    End Sub

    Private Sub CustomFuelLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CustomFuelLabel.Click
        ' The text says generating a fuel table checks this option automatically. Clicking the
        ' label only shows the message and changes no option.
        MsgBox("Custom Fuel shows that the fuel table is matched for a particular brand of battery.  Generating a fuel table will automatically check this option.", vbInformation, Title)
    End Sub

    Private Sub PackCapacityLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PackCapacityLabel.Click
        ' This is the shortest of the help texts and gives no unit or range for the capacity the
        ' user is asked to enter.
        MsgBox("Enter the Pack Capacity to help improve the fuel calculation.", vbInformation, Title)
    End Sub

    Private Sub DischargeModeLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DischargeModeLabel.Click
        ' The current and power limits quoted here (10A 100W, 30A 1000W) are fixed text. Changing
        ' what the device allows means editing this literal separately.
        MsgBox("Internal discharge will burn the energy off as heat (up to 10A 100W).  Regenerative discharge will send the energy back to the lead acid supply battery (up to 30A 1000W).  If Regenerative discharge is enabled, and the lead acid battery is full, " & Title & " will automatically switch to internal discharge.", vbInformation, Title)
    End Sub

    Private Sub DischargeProfileLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DischargeProfileLabel.Click
        ' Per the text, Constant Power fixes the power from the set current and the starting pack
        ' voltage. For example, 2 A at a 16.8V start gives about 33.6W, held as the voltage falls.
        MsgBox("Discharge Profile sets how to discharge the pack.  Constant Current maintains the set current for the entire discharge.  Constant Power maintains constant power for the entire discharge based on the set current and the starting pack voltage.", vbInformation, Title)
    End Sub

    Private Sub DischargeAmpsLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DischargeAmpsLabel.Click
        ' The text caps discharge current at the max balance current. This setting therefore
        ' matters mainly below that cap, as with very small batteries.
        MsgBox("Discharge Amps sets the current to use for discharge.  The " & Title & " can only discharge up to the max balance current.  This setting is useful for discharging very tiny batteries that require lower discharge current settings.", vbInformation, Title)
    End Sub

    Private Sub DischargeVoltsLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DischargeVoltsLabel.Click
        ' Per the text, one value does two jobs: it is the voltage that stops the discharge and
        ' the point the balancers aim for in a balanced discharge.
        MsgBox("Discharge Voltage sets when to stop the discharge.  It also sets where to set the balancers for a balanced discharge.", vbInformation, Title)
    End Sub

    Private Sub CyclesLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CyclesLabel.Click
        ' The message gives no range or maximum count for the cycles.
        MsgBox("Sets the number of charge/discharge cycles.", vbInformation, Title)
    End Sub

    Private Sub FastAvgDschLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FastAvgDschLabel.Click
        ' Fast Average has two handlers, this one for discharge and FastAvgChgLabel_Click for
        ' charge. This text calls it unneeded on discharge, while the charge text gives a case
        ' where it helps.
        MsgBox("Fast Average Past 1 Minute allows the " & Title & " to have a 1 second response instead of 10 second for the entire discharge.  This reduces the accuracy of the cell voltage readings and really isn't needed on the " & Title & ", because of it's low current discharge.", vbInformation, Title)
    End Sub

    Private Sub RequireChgVoltsLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RequireChgVoltsLabel.Click
        ' CV Timeout below can end a charge before every cell reaches the set point. This option
        ' is described as never giving a partially charged pack.
        MsgBox("Require All Cells Reach Charge Voltage ensures that the pack only finishes when all the cells have reach the desired charge voltage.  This setting is useful for fast charges when top off time is reduced, because of other preset parameters.  Setting this option will never result in a partially charged pack.", vbInformation, Title)
    End Sub

    Private Sub CVBadPackLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CVBadPackLabel.Click
        ' This works with CV Timeout. The timeout ends the constant voltage stage, and this option
        ' decides whether that ending also flags the pack as bad.
        MsgBox("Flags the pack as bad when the Constant Voltage portion of the charge times out.", vbInformation, Title)
    End Sub

    Private Sub CVTimeoutLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CVTimeoutLabel.Click
        ' The 30 min figure is advice shown to the user, not a default applied by this code.
        MsgBox("Sets the maximum time for Constant Voltage portion of the charge.  A typical timeout value is 30 min.  Packs that take longer than 30 min usually have enough damage that they will never balance out correctly.  This timeout does not cause and error.  It just ends the charge.", vbInformation, Title)
    End Sub

    Private Sub RequireBalanceDoneLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RequireBalanceDoneLabel.Click
        ' The 5 min is an estimate in the text, not a time that this code waits for or measures.
        MsgBox("Require Balance Done will keep the pack charging until all the cells are equal.  This makes the pack balance more accurately, however it takes about 5 min longer.", vbInformation, Title)
    End Sub

    Private Sub ReduceFallbackLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReduceFallbackLabel.Click
        ' The 50% over 1 hour reduction is described, not computed, here. For example, a 10 mV set
        ' point would reach 5 mV at 60 min.
        MsgBox("Some newer NiMH batteries can double peak.  One way to prevent false peaking is to raise the Fallback Voltage.  However, using a larger Fallback can cause the battery to over charge on the second peak.  Use this setting to reduce the Fallback Voltage set point 50% over the period of 1 hour.  This allows a larger Fallback at the start of charge when the battery is false peaking, then the fallback reduces proportionally to 50% at 60 min.", vbInformation, Title)
    End Sub

    Private Sub CVTerminationLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CVTerminationLabel.Click
        ' Per the text, the divisor is applied to the charge current. At a 4 A charge, C/10 stops
        ' below 0.4 A, C/20 below 0.2 A and C/5 below 0.8 A, so a larger divisor charges longer.
        MsgBox("C/? sets what current to terminate at on Current C/? Termination.  Typically, lithium terminates at C/10.  However, C/20 will put slightly more capacity into a pack, while C/5 will make the pack finish charge quick (with slightly less capacity.)", vbInformation, Title)
    End Sub

    Private Sub ManualTermLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ManualTermLabel.Click
        ' Unlike the C/? ratio, the stop current here is a fixed value and is not derived from the
        ' charge current.
        MsgBox("Manual Termination allows a precise termination current to be set.  When the current drops to the set value, the charge will stop.", vbInformation, Title)
    End Sub

    Private Sub FallbackVoltsLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FallbackVoltsLabel.Click
        ' The value is per cell. For example, 5 mV per cell on a 6 cell pack would amount to 30 mV
        ' across the pack.
        MsgBox("Fallback Voltage sets the amount of voltage (per cell) that voltage fallback termination uses to stop the charge.  NiMH batteries need to be set lower than NiCd’s.", vbInformation, Title)
    End Sub

    Private Sub PeakDetSkipMinLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PeakDetSkipMinLabel.Click
        ' Per the text, peak detection is ignored for this many minutes. Reduce Fallback works
        ' against false peaks too, but by lowering the fallback over time.
        MsgBox("Pack Detect Skip Minutes prevents NiMH batteries from false peaking.  Peak detection is ignored for the time specified here.", vbInformation, Title)
    End Sub

    Private Sub TermModeLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TermModeLabel.Click
        ' The text lists three termination types: Current C/?, Fallback, and charge voltage
        ' reached. CVTerminationLabel_Click and FallbackVoltsLabel_Click explain the values used
        ' by the first two.
        MsgBox("Termination Mode sets what method is used to terminate a charge.  Current C/? is a standard lithium type termination that stops the charge when current is below a ratio set by the charge current.  Typically, termination should by 1/10C.  Fallback termination is used for NiCd and NiMH.  It terminates when the pack peaks and begins to reduce voltage.  The last type of termination is when the cell voltage reaches the charge voltage set point.  This termination is the quickest, because it stops the charge rather than tops off the pack.", vbInformation, Title)
    End Sub

    Private Sub BalAmpsLimitLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BalAmpsLimitLabel.Click
        ' The 500mAh and 250mA figures appear again in the Balance Current C/? text. Keep the two
        ' consistent if either changes.
        MsgBox("Balance Amps Limit sets the maximum balance current.  This is useful for very small packs or packs that react too quickly and oscillate in balance.  Packs larger than 500mAh should leave this setting at 250mA.", vbInformation, Title)
    End Sub

    Private Sub BalanceCSETLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BalanceCSETLabel.Click
        ' Per the text, the limit is Set Charge Current divided by this setting, so a 2 A charge
        ' at C/10 would give 200 mA.
        MsgBox("Balance Current set to C/? sets an automatic balance current limit to the Set Charge Current divided by this setting.  This allows a preset to handle very small batteries and large batteries without balance oscillation.  If a preset isn't used for batteries less than 500mAh, this setting should be disabled.", vbInformation, Title)
    End Sub

    Private Sub BalDeadBandLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BalDeadBandLabel.Click
        ' The text suggests a 2mV dead band. With that value, Balance Set Point's advice of half
        ' the dead band gives -1 mV relative to the charge set point.
        MsgBox("Balance Dead Band sets how tightly the balancers try to balance the cells.  A tighter dead band will take longer on worn packs.  Most competitors use a 10mV dead band, but the " & Title & " will work well at 2mV dead band.", vbInformation, Title)
    End Sub

    Private Sub BalChargeLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BalChargeLabel.Click
        ' Per its own text, Balance Start Volts below sets where this whole-charge balancing
        ' begins.
        MsgBox("Balance the Entire Charge allows the balancers to balance the cells before they reach the charge voltage set point.  This saves time, because the pack will be balanced before it reaches the top off and reduces charge current.", vbInformation, Title)
    End Sub

    Private Sub BalDischargeLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BalDischargeLabel.Click
        ' The text ties balanced discharge to packs with damaged cells, so that every cell can
        ' fully discharge.
        MsgBox("Balance Discharge allows the balancers to balance the cells as they discharge.  This is useful when packs have damaged cells.  It allows all the cells to fully discharge.", vbInformation, Title)
    End Sub

    Private Sub BalSetPointLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BalSetPointLabel.Click
        ' The set point is an offset added to the charge set point. For example, -1 mV on a 4.200V
        ' set point has the balancers act at 4.199V.
        MsgBox("Balance Set Point is added to the charge set point.  This allows the balancers to prevent cells from going over the charge set point before the other cells catch up.  The result is that the charge time is greatly reduced.  Typical values are negative below the charge set point.  Try using 1/2 of the balance dead band.  A123 packs will need lower values, because they rise very fast after they are full.", vbInformation, Title)
    End Sub

    Private Sub BalanceStartVoltsLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BalanceStartVoltsLabel.Click
        ' The text pairs the 3.7V figure with about 10% capacity. It is advice only, and nothing
        ' here compares a cell voltage with it.
        MsgBox("Balance Start Volts sets where to start balancing the cells for the entire charge.  Packs that are discharged very low will be very out of balance, but really don't need low voltage restore because of cell capacity variations.  A typical value is around 3.7V (10% capacity).", vbInformation, Title)
    End Sub

    Private Sub BalanceSpeed16xLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BalanceSpeed16xLabel.Click
        ' This text and the Balance Dead Band text both give dead band figures: 2mV normally, and
        ' at least 10mV with 16X speed. Keep them consistent if either changes.
        MsgBox("Balance Speed 16X Faster makes the balancers react quicker to voltage changes.  This is required for A123 packs.  The balance dead band should be increased to at least 10mV, because the accuracy is reduced when the balance is speed up 16x.", vbInformation, Title)
    End Sub

    Private Sub BalanceModeLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BalanceModeLabel.Click
        ' The text says the dead band must rise when proportional balance is off, the same advice
        ' given for 16X speed above. The click changes no setting.
        MsgBox("Balance Modes allows emulation of competitors chargers which don't have 32step proportional balance.  Digital ON/OFF simply turns the balancers on and off based on the Balance Current Limit.  The setting is for experimenting only.  The balance dead band will have to be increased when proportional balance is not used.", vbInformation, Title)
    End Sub

    Private Sub RequireNodesLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RequireNodesLabel.Click
        ' Per the text, balancing needs both connected nodes and this option checked. Without
        ' both, the balance settings described above do not take effect.
        MsgBox("Require Nodes tells the " & Title & " if the pack requires nodes to charge.  If require nodes is set, the " & Title & " will verify that every cell has a node connected and that all the nodes add up.  Balance is only possible when the nodes are connected and this setting is checked.", vbInformation, Title)
    End Sub

    Private Sub StoreChgDschLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StoreChgDschLabel.Click
        ' The 3.85V figure also appears in the Safety Charge Max text. Both are advice only;
        ' nothing here enforces it.
        MsgBox("This lets the " & Title & " automatically choose to charge or discharge a pack if the cell voltage is above or below the Charge Set Point voltage.  Only check this box for Lithium Storage modes which charge to around 3.85V.", vbInformation, Title)
    End Sub

    Private Sub CCCVDschLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CCCVDschLabel.Click
        ' The text ties this discharge to storage mode, like the Store Chg/Dsch option above. The
        ' taper it describes ends at C/10.
        MsgBox("Constant Current Constant Voltage discharge allows a precise cutoff voltage at the end of the discharge.  The discharge set current is maintained until a cell reaches the discharge cutoff voltage.  Then the current is reduced until C/10 is reached.  This feature is useful for storage mode.", vbInformation, Title)
    End Sub

    Private Sub EndDischargeLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EndDischargeLabel.Click
        ' The text offers a choice between two endings and gives no default.
        MsgBox("End cycling with a charge or discharge.", vbInformation, Title)
    End Sub

    Private Sub CoolDownLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CoolDownLabel.Click
        ' The message gives no unit or range for the cool down time.
        MsgBox("Sets the amount of time for the pack to cool down between charges and discharges.", vbInformation, Title)
    End Sub

    Private Sub VGain2PLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles VGain2PLabel.Click
        ' Title appears twice in this message and again as the caption, so the box shows its value
        ' three times.
        MsgBox("Voltage Gain 2nd Pole sets how fast the " & Title & " reacts to voltage changes.  This allows the " & Title & " to reduce current before a cell reaches charge voltage set point.", vbInformation, Title)
    End Sub

    Private Sub FastAvgChgLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FastAvgChgLabel.Click
        ' The text advises raising the balance dead band if oscillation results, which links this
        ' option to BalDeadBandLabel_Click's 2mV figure.
        MsgBox("Fast Average Past 1 Min allows the " & Title & " to respond quicker to voltage changes for the entire charge.  This can prevent voltage overshoot on small A123 packs, however it reduces cell accuracy.  Make sure to increase the balance dead band if balance oscillation results.", vbInformation, Title)
    End Sub

    Private Sub ColdWeatherTempLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColdWeatherTempLabel.Click
        ' Temp and Voltage work as a pair. Once the Temp setting is reached, the charge set point
        ' drops by the Voltage amount; for example, 4.200V less 0.050V gives 4.150V.
        MsgBox("Cold Weather Temp sets where the " & Title & " reduces the charge voltage set point.  The temperature is measured in the " & Title & ".", vbInformation, Title)
    End Sub

    Private Sub ColdWeatherVoltsLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ColdWeatherVoltsLabel.Click
        ' The text names 4.200V as the charge voltage that makes cold weather reduction matter.
        ' This figure is literal text, not read from the preset.
        MsgBox("Cold Weather Voltage sets how much to reduce the charge voltage set point in cold weather.  Lithium charging in cold conditions need to have a reduced charge voltage.  However, if the preset isn't charging to 4.200V, cold weather can be disabled.", vbInformation, Title)
    End Sub

    Private Sub PowerModeLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PowerModeLabel.Click
        ' The text maps chemistries to modes but does not check that the chosen power mode matches
        ' anything. Choosing the mode correctly is left to the user.
        MsgBox("Power Mode sets how to charge the battery.  NiCd/NiMH batteries are constant current.  Lithium and lead acid are constant current first, then constant voltage.  Pay careful attention to set the correct power mode for cell chemistry used in the preset.", vbInformation, Title)
    End Sub

    Private Sub TrickleOnlyLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TrickleOnlyLabel.Click
        ' The text limits this option to NiCd/NiMH batteries, but clicking the label places no
        ' restriction on other chemistries.
        MsgBox("Trickle Charge Only make the " & Title & " skip directly to trickle charge.  This is only needed for NiCd/NiMH batteries when a fast charge isn't desired.  Trickle Charge only can be helpful to increase the life of those batteries.", vbInformation, Title)
    End Sub

    Private Sub TrickleCurrentLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TrickleCurrentLabel.Click
        ' Per the text, trickle is typically 1/20 of capacity, so a 2000mAh battery gives 100mA.
        ' For lead acid, the same value is read as the finishing current instead.
        MsgBox("Trickle Current sets the current for the trickle charge mode.  Typically, trickle current is set to 1/20 of the capacity of the battery.  For Lead acid:  This sets the finishing current.  Finishing is very import for lead acid battereis because slightly overcharging the battery removes the sulfides that build up on the plates from a deep discharge.", vbInformation, Title)
    End Sub

    Private Sub FrequencyLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FrequencyLabel.Click
        ' This last handler's text trades low ripple at high current against fine current
        ' resolution for small packs. It gives no actual frequency values.
        MsgBox("Higher Frequencies allow lower ripple at high currents.  Use lower frequencies for very small packs that need fine current adjustment resolution.", vbInformation, Title)
    End Sub
End Class
