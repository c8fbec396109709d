' Shows help pop-ups, lets the user drag to reorder the twelve screens of the selected preset, and
' reorders presets within the preset data table, all on the main form. Label clicks show fixed
' help text in a message box, and each screen example click shows the text LoadScreenHelp returns
' for the selected preset. A screen drag starts when a screen number label gets MouseDown, which
' records the source index in MoveScreenFrom. MouseMove then highlights the target example through
' ScreenMove, and MouseUp works out the drop index in ScreenDrop, calls MoveScreens and clears the
' drag state. Both move routines take the same steps in the same order: snapshot the data into a
' working array, rotate the moved entry into place, write everything back, then call
' LoadAllPresets.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Highest preset number, since presets run from 1 to this count. The Preset Move loops convert
    ''' it to Short when it is used as a bound. PresetArray must reach index TotalPresets + 1,
    ''' because the upward shift in MovePresets writes that slot.
    ''' </summary>
    Public Const TotalPresets As Single = 75       'Current Total Presets.


#Region "Tooltips"

    ''' <summary>
    ''' Each Click handler in this region shows a fixed help message for the label it is bound to.
    ''' Title is the message box caption and, in several messages, also names the device in the
    ''' text.
    ''' </summary>
    Private Sub Inc5mALabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inc5mALabel.Click
        MsgBox("Increment 5mA sets the resolution for setting charge current on the " & Title & " when below 1 amp.  This should be set to yes for small pack presets.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub ChargeVoltsLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChargeVoltsLabel.Click
        MsgBox("Charge Voltage Set Point sets the desired cell voltage for Lithium and Lead acid charging.  This value can be reduced to under charge a pack, or raised to over charge a pack.  The maximum cell voltage in the safety section should be changed also.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub Add8mVLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add8mVLabel.Click
        MsgBox("Lithium Cells tend to drop off a few mV after charging stops.  Adding an 8mV offset allows the cells to drop off close to the charge set point voltage.  When enabled, the drop off is proportionally delayed 8 min to prevent overcharging a pack on top off.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub ChargeAmpsLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChargeAmpsLabel.Click
        MsgBox("Charge Amps sets the manual charge current.  This setting can also be changed on the " & Title & " LCD.  The manual amps are used for the constant current portion of the charge.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub TrickleTimeoutLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrickleTimeoutLabel.Click
        MsgBox("Trickle Timeout sets the time limit for a trickle charge.  The ideal time is 24 hours.  For Lead Acid: This timeout sets how long to finish the cells by a slight overcharge.  Finishing is very important for lead acid because it removes the sulfides from the plates that build up from a deep discharge.  For NiCd/NiMH:  This timeout allows the cells to balance to full charge.  The weaker cells will overcharge at a slow enough rate that they are not damaged and the stronger cells will catch up an fully charge.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub CellDetectMaxVLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CellDetectMaxVLabel.Click
        MsgBox("Cell Detection Max Voltage sets what voltage to use when counting cells.  This value should be slightly higher than the charge voltage.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub AutoDetectMaxVLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoDetectMaxVLabel.Click
        MsgBox("Cell Detection Max Voltage sets what voltage to use when counting cells in Automatic count mode.  This value should be slightly higher than the charge voltage.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub CellDetectMinVLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CellDetectMinVLabel.Click
        MsgBox("Cell Detection Min Voltage sets what voltage to use when counting cells.  This value sets the minimum allow voltage for a fixed cell count.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub StopCellsChangeLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopCellsChangeLabel.Click
        MsgBox("Stop Cells Changed will stop the " & Title & " if the cell count changes.  It is normal for NiCd/NiMH to change count, because they can be discharged very low.  Lithium should never continue charging if the cell count changes.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub VerifyCellsMinutesLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerifyCellsMinutesLabel.Click
        MsgBox("Verify Cells Minutes sets how many minutes into the charge to verify the cell count.  The time should be long enough to allow the pack to recover from an over discharge.  Typical time is 3 min.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub UnbalCellLimitLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnbalCellLimitLabel.Click
        MsgBox("Unbalanced Cell Limit sets the maximum allowed unbalanced cell count.  Packs with more cells have are more likely to be miscounted.  Also, damaged cells in larger lithium packs are more likely to cause a fire condition.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub UnbalAutoCellLimitLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnbalAutoCellLimitLabel.Click
        MsgBox("Unbalanced Auto Cell Limit sets the maximum allowed unbalanced cells to be auto counted.  Packs with more cells have are more likely to be miscounted.  Also, damaged cells in larger lithium packs are more likely to cause a fire condition.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub CellsLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CellsLabel.Click
        MsgBox("Cells can be auto or fixed.  If the cell count is fixed, only packs that verify this count can be charged.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub StartPacksLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartPacksLabel.Click
        MsgBox("Sets the number of parallel packs to start with.  This number can be changed at the charger when starting a charge/discharge.  However, it can only be saved using the PC software.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub LowVoltRestoreALabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowVoltRestoreALabel.Click
        MsgBox("Low Voltage Restore Amps sets what current to use for low voltage restore.  Over discharged cells can be dangerous, so this setting should be set to 1/4 capacity or 500mA for most applications.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub ZeroChargeLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeroChargeLabel.Click
        MsgBox("Allow 0 Volt charging is only for NiCd/NiMH packs.  It allows the " & Title & " to boost the voltage in the pack and then count the cells at the verify minutes time.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub LowVoltRestoreLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowVoltRestoreLabel.Click
        MsgBox("Low Volt Restore Voltage sets what voltage is considered too low for a cell.  Lithium cells typically are 3.00V while A123 cells are 2.00V.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub LowVoltTimeLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowVoltTimeLabel.Click
        MsgBox("Low Volt Restore Timeout sets the maximum time to spend in low voltage restore.  If a cell is damaged from a low voltage discharge, it will self discharge and never go over the low voltage restore point.  Packs that don't restore in this time should be discarded or have the bad cell replaced.  A typical value is 3 minutes.  Setting to none will prevent charging undervoltage packs.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub VersionLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionLabel.Click
        MsgBox("Version sets firmware compatibility for this preset.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub CreatedONLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreatedONLabel.Click
        MsgBox("Created ON sets what hardware this preset is designed to run on.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub ShowValidatedLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowValidatedLabel.Click
        MsgBox("Validated means that the " & Title & " has pased the safety check validation procedure and can be run on the " & Title & ".", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub ChecksumLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChecksumLabel.Click
        MsgBox("Checksum shows that the preset has valid data.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub ChemistryLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChemistryLabel.Click
        MsgBox("Chemistry identifies what this preset is supposed to charge.  It doesn't change any charge parameters.  When chemistry is changed, all the other chemistry related parameters in the preset need to be changed also.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub LockPresetLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LockPresetLabel.Click
        MsgBox("Lock Preset prevents any changed from being made on the " & Title & " or on the PC software.", MsgBoxStyle.Information, Title)
    End Sub

    Private Sub OptimizationLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptimizationLabel.Click
        MsgBox("Optimization is for information purposes only.  It doesn't change any settings on the preset.", MsgBoxStyle.Information, Title)
    End Sub

#End Region

#Region "Screens"

    ''' <summary>
    ''' Each screen example click passes its own zero-based screen index and the current
    ''' PresetSelected to LoadScreenHelp, so the text shown follows whichever preset is selected at
    ''' the moment of the click.
    ''' </summary>
    Private Sub Screen0Example_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen0Example.Click
        MsgBox(LoadScreenHelp(PresetSelected, 0), MsgBoxStyle.Information, Title)
    End Sub
    Private Sub Screen1Example_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen1Example.Click
        MsgBox(LoadScreenHelp(PresetSelected, 1), MsgBoxStyle.Information, Title)
    End Sub
    Private Sub Screen2Example_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen2Example.Click
        MsgBox(LoadScreenHelp(PresetSelected, 2), MsgBoxStyle.Information, Title)
    End Sub
    Private Sub Screen3Example_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen3Example.Click
        MsgBox(LoadScreenHelp(PresetSelected, 3), MsgBoxStyle.Information, Title)
    End Sub
    Private Sub Screen4Example_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen4Example.Click
        MsgBox(LoadScreenHelp(PresetSelected, 4), MsgBoxStyle.Information, Title)
    End Sub
    Private Sub Screen5Example_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen5Example.Click
        MsgBox(LoadScreenHelp(PresetSelected, 5), MsgBoxStyle.Information, Title)
    End Sub
    Private Sub Screen6Example_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen6Example.Click
        MsgBox(LoadScreenHelp(PresetSelected, 6), MsgBoxStyle.Information, Title)
    End Sub
    Private Sub Screen7Example_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen7Example.Click
        MsgBox(LoadScreenHelp(PresetSelected, 7), MsgBoxStyle.Information, Title)
    End Sub
    Private Sub Screen8Example_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen8Example.Click
        MsgBox(LoadScreenHelp(PresetSelected, 8), MsgBoxStyle.Information, Title)
    End Sub
    Private Sub Screen9Example_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen9Example.Click
        MsgBox(LoadScreenHelp(PresetSelected, 9), MsgBoxStyle.Information, Title)
    End Sub
    Private Sub Screen10Example_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen10Example.Click
        MsgBox(LoadScreenHelp(PresetSelected, 10), MsgBoxStyle.Information, Title)
    End Sub
    Private Sub Screen11Example_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Screen11Example.Click
        MsgBox(LoadScreenHelp(PresetSelected, 11), MsgBoxStyle.Information, Title)
    End Sub

    ''' <summary>
    ''' This text is fixed, unlike the screen example handlers above, which look up their text for
    ''' each preset.
    ''' </summary>
    Private Sub AutoTrickleLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoTrickleLabel.Click
        MsgBox("Set the trickle charge current at 1/20th the fast charge current.", MsgBoxStyle.Information, Title)
    End Sub

#End Region

#Region "Screen Move"

    ''' <summary>
    ''' Reads screens 0 to 11 of the selected preset, with their hide flags, into ScreenArray and
    ''' HideScreenArray at slots 1 to 12. Slots 0 and 13 stay free, so MoveScreens can shift one
    ''' entry past either end without losing data; both arrays must therefore span indices 0 to 13.
    ''' </summary>
    Public Sub CopyScreensToArray()
        Dim LoopC As Short

        For LoopC = 0 To 11
            ' The +1 offset maps screen 0 to slot 1 and screen 11 to slot 12.
            ScreenArray(LoopC + 1) = LoadScreenVal(PresetSelected, LoopC)
            HideScreenArray(LoopC + 1) = LoadScreenHideVal(PresetSelected, LoopC)

        Next
    End Sub

    ''' <summary>
    ''' Reverse of CopyScreensToArray: writes slots 1 to 12 back as screens 0 to 11 of
    ''' PresetSelected, so the spare slots 0 and 13 are never saved. Call it only after
    ''' CopyScreensToArray has filled the arrays for the same preset, or stale entries get written.
    ''' </summary>
    Public Sub CopyArrayToScreens()
        Dim LoopC As Short

        For LoopC = 0 To 11

            SaveScreenVal(ScreenArray(LoopC + 1), PresetSelected, LoopC)
            SaveScreenHideVal(HideScreenArray(LoopC + 1), PresetSelected, LoopC)
        Next
    End Sub

    ''' <summary>
    ''' Moves one screen of the selected preset from MoveFrom to MoveTo (both 0 to 11) and shifts
    ''' the screens in between by one place, keeping each screen paired with its hide flag. Select
    ''' Case True runs the first Case whose condition is True, so the guards are checked in order
    ''' and any failed guard leaves the preset untouched.
    ''' </summary>
    Public Sub MoveScreens(ByVal MoveFrom As Short, ByVal MoveTo As Short)
        Dim i As Short

        Select Case True
            Case MoveFrom = MoveTo
                Exit Sub
            Case MoveFrom < 0
                Exit Sub
            Case MoveTo < 0
                Exit Sub
            Case MoveFrom > 11
                Exit Sub
            Case MoveTo > 11
                Exit Sub
            ' The move is refused when LoadScreenSafety returns True for the destination screen;
            ' only the target is checked, not the source.
            Case LoadScreenSafety(PresetSelected, MoveTo)
                Exit Sub
            Case MoveTo < MoveFrom
                ' Moving up. Example: MoveFrom 3 to MoveTo 1, with screens s0 to s11 in slots 1 to
                ' 12. The loop below shifts slots 2 to 12 up into 3 to 13, which leaves s3 in slot
                ' 5 and a duplicate s1 in slot 2.
                CopyScreensToArray()

                For i = 11 To MoveTo Step -1

                    ScreenArray(i + 2) = ScreenArray(i + 1)
                    HideScreenArray(i + 2) = HideScreenArray(i + 1)
                Next
                ' The source was shifted up one slot, so it now sits at MoveFrom + 2; incrementing
                ' MoveFrom makes MoveFrom + 1 point there. In the example MoveFrom becomes 4, and
                ' slot 5 (s3) is copied into slot 2.
                MoveFrom = MoveFrom + 1

                ScreenArray(MoveTo + 1) = ScreenArray(MoveFrom + 1)
                HideScreenArray(MoveTo + 1) = HideScreenArray(MoveFrom + 1)

                ' Closes the gap at the old source position by pulling slots down from slot 13.
                ' The example ends as s0, s3, s1, s2, s4 to s11 in slots 1 to 12.
                For i = MoveFrom To 11

                    ScreenArray(i + 1) = ScreenArray(i + 2)
                    HideScreenArray(i + 1) = HideScreenArray(i + 2)
                Next

                ' The reordered screens must be written back before LoadAllPresets is called with
                ' both flags True.
                CopyArrayToScreens()

                LoadAllPresets(True, True)
            Case MoveTo > MoveFrom
                ' Moving down is the mirror case and uses slot 0 as the spare. Example: MoveFrom 1
                ' to MoveTo 3. The loop below pulls slots 1 to 4 down into 0 to 3, so s1 sits in
                ' slot 1 and slot 4 still holds a copy of s3.
                CopyScreensToArray()

                For i = 0 To MoveTo
                    ScreenArray(i) = ScreenArray(i + 1)
                    HideScreenArray(i) = HideScreenArray(i + 1)
                Next

                ' The source shifted down one slot, so decrementing MoveFrom makes MoveFrom + 1
                ' address it. In the example MoveFrom becomes 0, and slot 1 (s1) is copied into
                ' slot 4.
                MoveFrom = MoveFrom - 1

                ScreenArray(MoveTo + 1) = ScreenArray(MoveFrom + 1)
                HideScreenArray(MoveTo + 1) = HideScreenArray(MoveFrom + 1)

                ' Pushes the entries below the old source back up one slot, restoring slot 1 from
                ' the copy in slot 0. The example ends as s0, s2, s3, s1, s4 to s11.
                For i = MoveFrom To 0 Step -1

                    ScreenArray(i + 1) = ScreenArray(i)
                    HideScreenArray(i + 1) = HideScreenArray(i)
                Next
                CopyArrayToScreens()
                LoadAllPresets(True, True)
        End Select

    End Sub

    ''' <summary>
    ''' Gives focus to the example control for screens 0 to 11; any other number does nothing.
    ''' ScreenMove calls this to mark the drop target during a drag.
    ''' </summary>
    Public Sub SelectScreen(ByVal ScreenNum As Short)
        Select Case ScreenNum
            Case 0
                Screen0Example.Select()
            Case 1
                Screen1Example.Select()
            Case 2
                Screen2Example.Select()
            Case 3
                Screen3Example.Select()
            Case 4
                Screen4Example.Select()
            Case 5
                Screen5Example.Select()
            Case 6
                Screen6Example.Select()
            Case 7
                Screen7Example.Select()
            Case 8
                Screen8Example.Select()
            Case 9
                Screen9Example.Select()
            Case 10
                Screen10Example.Select()
            Case 11
                Screen11Example.Select()
        End Select
    End Sub

    ''' <summary>
    ''' Finishes a screen drag on MouseUp. X and Y are relative to the number label where the drag
    ''' began, so every 50 pixels of vertical offset moves the target by one screen. Int rounds
    ''' toward negative infinity, so upward drags map the same way. Example: dragging from screen 2
    ''' and releasing at Y = 130 gives Int(2.6) = 2, so the target is 4; Y = -30 gives Int(-0.6) =
    ''' -1, so the target is 1.
    ''' </summary>
    Public Sub ScreenDrop(ByVal X As Integer, ByVal Y As Integer, ByVal ScreenNum As Short)
        Dim ScreenMove As Integer

        ' The drop is ignored when X lies outside 0 to Screens.Width - 35, or when no drag is
        ' active (MoveScreenFrom is negative).
        If (X >= 0) And (X <= Screens.Width - 35) And (MoveScreenFrom >= 0) Then
            ScreenMove = Int(Y / 50)
            MoveScreenTo = MoveScreenFrom + ScreenMove

            ' Targets outside 0 to 11 are discarded here, before MoveScreens runs its own guards.
            If (MoveScreenTo >= 0) And (MoveScreenTo <= 11) Then MoveScreens(MoveScreenFrom, MoveScreenTo)
        End If
        ' Cleared on every MouseUp, including a rejected drop, so later MouseMove events find no
        ' active drag and exit early in ScreenMove.
        MoveScreenFrom = -1000
    End Sub

    ''' <summary>
    ''' Follows a drag in progress. It works out the target screen with the same 50-pixel rule as
    ''' ScreenDrop and highlights it, but never changes any data.
    ''' </summary>
    Public Sub ScreenMove(ByVal X As Integer, ByVal Y As Integer)
        Dim i As Integer = 0
        ' i is only computed while a drag is active; otherwise it stays 0 and the first Case exits
        ' anyway.
        If (MoveScreenFrom >= 0) Then i = MoveScreenFrom + Int(Y / 50)

        Select Case True
            Case MoveScreenFrom < 0
                Exit Sub
            Case i < 0
                Exit Sub
            Case i > 11
                Exit Sub
            ' Uses the same horizontal bounds as ScreenDrop, so a target is only highlighted where
            ' a release would be accepted as a drop.
            Case X < 0 Or X > Screens.Width - 35
                Exit Sub
            ' Case True is the default branch, reached only after every exit condition above has
            ' failed.
            Case True
                SelectScreen(i)
                ' Refresh repaints the Screens control so the new selection shows during the drag.
                Screens.Refresh()
        End Select
    End Sub

    ''' <summary>
    ''' Each screen number label records its own index on MouseDown, which starts a drag. Its
    ''' MouseUp and MouseMove handlers pass label-relative coordinates to ScreenDrop and ScreenMove.
    ''' </summary>
    Private Sub Screen0Number_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen0Number.MouseDown
        MoveScreenFrom = 0
    End Sub
    Private Sub Screen0Number_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen0Number.MouseUp
        ScreenDrop(e.X, e.Y, 0)
    End Sub
    ''' <summary>
    ''' MouseMove also fires when no button is held; after a drop ScreenMove exits at once, because
    ''' MoveScreenFrom is then negative.
    ''' </summary>
    Private Sub Screen0Number_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen0Number.MouseMove
        ScreenMove(e.X, e.Y)
    End Sub
    Private Sub Screen1Number_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen1Number.MouseDown
        MoveScreenFrom = 1
    End Sub
    Private Sub Screen1Number_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen1Number.MouseUp
        ScreenDrop(e.X, e.Y, 1)
    End Sub
    Private Sub Screen1Number_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen1Number.MouseMove
        ScreenMove(e.X, e.Y)
    End Sub
    Private Sub Screen2Number_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen2Number.MouseDown
        MoveScreenFrom = 2
    End Sub
    Private Sub Screen2Number_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen2Number.MouseUp
        ScreenDrop(e.X, e.Y, 2)
    End Sub
    Private Sub Screen2Number_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen2Number.MouseMove
        ScreenMove(e.X, e.Y)
    End Sub
    Private Sub Screen3Number_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen3Number.MouseDown
        MoveScreenFrom = 3
    End Sub
    Private Sub Screen3Number_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen3Number.MouseUp
        ScreenDrop(e.X, e.Y, 3)
    End Sub
    Private Sub Screen3Number_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen3Number.MouseMove
        ScreenMove(e.X, e.Y)
    End Sub
    Private Sub Screen4Number_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen4Number.MouseDown
        MoveScreenFrom = 4
    End Sub
    Private Sub Screen4Number_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen4Number.MouseUp
        ScreenDrop(e.X, e.Y, 4)
    End Sub
    Private Sub Screen4Number_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen4Number.MouseMove
        ScreenMove(e.X, e.Y)
    End Sub
    Private Sub Screen5Number_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen5Number.MouseDown
        MoveScreenFrom = 5
    End Sub
    Private Sub Screen5Number_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen5Number.MouseUp
        ScreenDrop(e.X, e.Y, 5)
    End Sub
    Private Sub Screen5Number_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen5Number.MouseMove
        ScreenMove(e.X, e.Y)
    End Sub
    Private Sub Screen6Number_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen6Number.MouseDown
        MoveScreenFrom = 6
    End Sub
    Private Sub Screen6Number_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen6Number.MouseUp
        ScreenDrop(e.X, e.Y, 6)
    End Sub
    Private Sub Screen6Number_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen6Number.MouseMove
        ScreenMove(e.X, e.Y)
    End Sub
    Private Sub Screen7Number_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen7Number.MouseDown
        MoveScreenFrom = 7
    End Sub
    Private Sub Screen7Number_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen7Number.MouseUp
        ScreenDrop(e.X, e.Y, 7)
    End Sub
    Private Sub Screen7Number_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen7Number.MouseMove
        ScreenMove(e.X, e.Y)
    End Sub
    Private Sub Screen8Number_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen8Number.MouseDown
        MoveScreenFrom = 8
    End Sub
    Private Sub Screen8Number_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen8Number.MouseUp
        ScreenDrop(e.X, e.Y, 8)
    End Sub
    Private Sub Screen8Number_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen8Number.MouseMove
        ScreenMove(e.X, e.Y)
    End Sub
    Private Sub Screen9Number_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen9Number.MouseDown
        MoveScreenFrom = 9
    End Sub
    Private Sub Screen9Number_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen9Number.MouseUp
        ScreenDrop(e.X, e.Y, 9)
    End Sub
    Private Sub Screen9Number_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen9Number.MouseMove
        ScreenMove(e.X, e.Y)
    End Sub
    Private Sub Screen10Number_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen10Number.MouseDown
        MoveScreenFrom = 10
    End Sub
    Private Sub Screen10Number_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen10Number.MouseUp
        ScreenDrop(e.X, e.Y, 10)
    End Sub
    Private Sub Screen10Number_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen10Number.MouseMove
        ScreenMove(e.X, e.Y)
    End Sub
    ''' <summary>
    ''' Last of the twelve handler sets. A new screen slot would need its own three handlers, a Case
    ''' in SelectScreen, and wider 0-to-11 bounds in the move code.
    ''' </summary>
    Private Sub Screen11Number_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen11Number.MouseDown
        MoveScreenFrom = 11
    End Sub
    Private Sub Screen11Number_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen11Number.MouseUp
        ScreenDrop(e.X, e.Y, 11)
    End Sub
    Private Sub Screen11Number_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Screen11Number.MouseMove
        ScreenMove(e.X, e.Y)
    End Sub

#End Region

#Region "Preset Move"

    ''' <summary>
    ''' Prepares a preset move. Setting PresetArray(n) = n for 1 to TotalPresets means every
    ''' position starts out holding its own preset. PresetData is copied whole into PresetBits, so
    ''' CopyArrayToPresets can read the original rows while it overwrites PresetData.
    ''' </summary>
    Public Sub CopyPresetsToArray()
        Dim LoopC, LoopB As Short

        For LoopC = 1 To TotalPresets
            PresetArray(LoopC) = LoopC
        Next

        ' Copies rows 0 to 3840 with 16 columns each, so PresetBits must be at least that size.
        For LoopC = 0 To 3840
            For LoopB = 0 To 15
                PresetBits(LoopC, LoopB) = PresetData(LoopC, LoopB)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds PresetData from the snapshot. For each position LoopC it copies the 51 rows (0 to
    ''' 50), 16 columns each, of the preset PresetArray assigns there, from that preset's old start
    ''' row PStart(PresetArray(LoopC)) to the position's start row PStart(LoopC). It reads from
    ''' PresetBits rather than PresetData so that no block already overwritten is copied again.
    ''' </summary>
    Public Sub CopyArrayToPresets()
        Dim LoopC, LoopB, LoopD As Short
        Dim START, STARTLOOP As Short

        For LoopC = 1 To TotalPresets

            START = PStart(LoopC)           'find the line to start
            STARTLOOP = PStart(PresetArray(LoopC))   'find the preset in the line

            ' Rows are copied relative to each start row; a position whose PresetArray entry
            ' equals its own number is rewritten with its own data.
            For LoopB = 0 To 50

                For LoopD = 0 To 15
                    PresetData(START + LoopB, LoopD) = PresetBits(STARTLOOP + LoopB, LoopD)
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Moves preset MoveFrom to position MoveTo (both 1 to TotalPresets) and shifts the presets in
    ''' between by one. It uses the same rotate-in-place scheme as MoveScreens, but on the preset
    ''' numbers in PresetArray rather than on the data itself.
    ''' </summary>
    Public Sub MovePresets(ByVal MoveFrom As Short, ByVal MoveTo As Short)
        Dim i As Short

        Select Case True
            Case MoveFrom = MoveTo
                Exit Sub
            Case MoveFrom < 1
                Exit Sub
            Case MoveTo < 1
                Exit Sub
            Case MoveFrom > TotalPresets
                Exit Sub
            Case MoveTo > TotalPresets
                Exit Sub
            ' A preset numbered above 25 can only be moved to or from when AdvancedProperties is
            ' checked and ShowDeveloper is True; otherwise the move is refused.
            Case (MoveTo > 25) And Not (AdvancedProperties.Checked = True And ShowDeveloper = True)
                Exit Sub
            Case (MoveFrom > 25) And Not (AdvancedProperties.Checked = True And ShowDeveloper = True)
                Exit Sub
            Case MoveTo < MoveFrom
                CopyPresetsToArray()

                ' Moving up uses slot TotalPresets + 1 as the spare. Example: MoveFrom 5 to MoveTo
                ' 2. After this loop PresetArray reads 1, 2, 2, 3, 4, 5 and onward, with the
                ' source value 5 now at index 6.
                For i = TotalPresets To MoveTo Step -1
                    PresetArray(i + 1) = PresetArray(i)
                Next
                ' Incrementing MoveFrom follows the shifted source, so index 6 (value 5) goes into
                ' position 2. The closing loop then pulls indices 7 to 76 down, giving 1, 5, 2, 3,
                ' 4, 6 through 75.
                MoveFrom = MoveFrom + 1

                PresetArray(MoveTo) = PresetArray(MoveFrom)

                For i = MoveFrom To TotalPresets
                    PresetArray(i) = PresetArray(i + 1)
                Next

                ' Only at this step are the rows of PresetData rearranged. LoadAllPresets runs
                ' afterwards, and ChangePreset then gets the destination, the position that now
                ' holds the moved preset.
                CopyArrayToPresets()

                LoadAllPresets(True, True)

                ChangePreset(MoveTo, True)

            Case MoveTo > MoveFrom
                CopyPresetsToArray()

                ' Moving down uses slot 0 as the spare. Example: MoveFrom 2 to MoveTo 4. The loop
                ' shifts entries 1 to 4 down to 0 to 3, giving 1, 2, 3, 4, 4 at indices 0 to 4.
                For i = 1 To MoveTo
                    PresetArray(i - 1) = PresetArray(i)
                Next
                ' Decrementing MoveFrom to 1 addresses the shifted source (value 2), which goes to
                ' position 4. The loop below restores index 1 from index 0, ending as 1, 3, 4, 2,
                ' 5 and onward.
                MoveFrom = MoveFrom - 1

                PresetArray(MoveTo) = PresetArray(MoveFrom)

                For i = MoveFrom To 1 Step -1
                    PresetArray(i) = PresetArray(i - 1)
                Next

                CopyArrayToPresets()

                LoadAllPresets(True, True)

                ' Passes MoveTo to ChangePreset, as the upward branch does.
                ChangePreset(MoveTo, True)

        End Select

    End Sub

#End Region

End Class
