' Implements drag-to-reorder for the two numbered lists on the presets tab: standard presets take
' indices 1–25, and the trickle entries T1, T2, … follow from 26. Pressing the mouse on a number
' label stores its index in MovePresetFrom. While the button is held, each mouse move turns the
' vertical pointer offset into a row count, moves focus to the row under the pointer through
' SelectPreset and repaints PresetsPanel. Releasing the button turns the same offset into a
' destination index and passes the pair to MovePresets if it is in range. It then resets
' MovePresetFrom to -1000 so that later moves do nothing until the next press. SkipPresetDetails
' is True while hovering and goes back to False on the drop.
Imports System.IO.Ports

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a combined index to that row's name controls: 1–25 pick PresetNNameL2/L1 with the same
    ''' N, and 26–75 pick PresetTkNameL2/L1 with k = PNum - 25. For example, 30 selects PresetT5.
    ''' Any other value matches no case, so only the tab switch takes effect.
    ''' </summary>
    Sub SelectPreset(ByVal PNum As Int16)
        ' The presets tab is brought to the front first. Control.Select only takes effect on a
        ' control that can be selected, which requires it to be visible, and controls on a hidden
        ' tab page are not.
        ChargerTabs.SelectTab("TabPresets")
        ' The cases are contiguous, with no gap between the last standard preset (25) and the
        ' first trickle entry (26). This matches the index numbering used by the mouse handlers
        ' and by PresetDrop.
        Select Case PNum
            Case 1
                ' The second-line control is selected before the first-line one, so focus finishes
                ' on the L1 control. Every case below keeps this same L2-then-L1 order.
                Preset1NameL2.Select() : Preset1NameL1.Select()
            Case 2
                Preset2NameL2.Select() : Preset2NameL1.Select()
            Case 3
                Preset3NameL2.Select() : Preset3NameL1.Select()
            Case 4
                Preset4NameL2.Select() : Preset4NameL1.Select()
            Case 5
                Preset5NameL2.Select() : Preset5NameL1.Select()
            Case 6
                Preset6NameL2.Select() : Preset6NameL1.Select()
            Case 7
                Preset7NameL2.Select() : Preset7NameL1.Select()
            Case 8
                Preset8NameL2.Select() : Preset8NameL1.Select()
            Case 9
                Preset9NameL2.Select() : Preset9NameL1.Select()
            Case 10
                Preset10NameL2.Select() : Preset10NameL1.Select()
            Case 11
                Preset11NameL2.Select() : Preset11NameL1.Select()
            Case 12
                Preset12NameL2.Select() : Preset12NameL1.Select()
            Case 13
                Preset13NameL2.Select() : Preset13NameL1.Select()
            Case 14
                Preset14NameL2.Select() : Preset14NameL1.Select()
            Case 15
                Preset15NameL2.Select() : Preset15NameL1.Select()
            Case 16
                Preset16NameL2.Select() : Preset16NameL1.Select()
            Case 17
                Preset17NameL2.Select() : Preset17NameL1.Select()
            Case 18
                Preset18NameL2.Select() : Preset18NameL1.Select()
            Case 19
                Preset19NameL2.Select() : Preset19NameL1.Select()
            Case 20
                Preset20NameL2.Select() : Preset20NameL1.Select()
            Case 21
                Preset21NameL2.Select() : Preset21NameL1.Select()
            Case 22
                Preset22NameL2.Select() : Preset22NameL1.Select()
            Case 23
                Preset23NameL2.Select() : Preset23NameL1.Select()
            Case 24
                Preset24NameL2.Select() : Preset24NameL1.Select()
            Case 25
                ' Index 25 is the last standard preset. The adjustments in PresetMove and
                ' PresetDrop treat 25 as the boundary between the two lists.
                Preset25NameL2.Select() : Preset25NameL1.Select()
            Case 26
                ' Trickle entries start here: T1 is index 26, so each following case is the T
                ' number plus 25.
                PresetT1NameL2.Select() : PresetT1NameL1.Select()
            Case 27
                PresetT2NameL2.Select() : PresetT2NameL1.Select()
            Case 28
                PresetT3NameL2.Select() : PresetT3NameL1.Select()
            Case 29
                PresetT4NameL2.Select() : PresetT4NameL1.Select()
            Case 30
                PresetT5NameL2.Select() : PresetT5NameL1.Select()
            Case 31
                PresetT6NameL2.Select() : PresetT6NameL1.Select()
            Case 32
                PresetT7NameL2.Select() : PresetT7NameL1.Select()
            Case 33
                PresetT8NameL2.Select() : PresetT8NameL1.Select()
            Case 34
                PresetT9NameL2.Select() : PresetT9NameL1.Select()
            Case 35
                PresetT10NameL2.Select() : PresetT10NameL1.Select()
            Case 36
                PresetT11NameL2.Select() : PresetT11NameL1.Select()
            Case 37
                PresetT12NameL2.Select() : PresetT12NameL1.Select()
            Case 38
                ' Index 38 maps to T13 (38 - 25), following the same offset of 25 used throughout
                ' this block.
                PresetT13NameL2.Select() : PresetT13NameL1.Select()
            Case 39
                PresetT14NameL2.Select() : PresetT14NameL1.Select()
            Case 40
                PresetT15NameL2.Select() : PresetT15NameL1.Select()
            Case 41
                PresetT16NameL2.Select() : PresetT16NameL1.Select()
            Case 42
                PresetT17NameL2.Select() : PresetT17NameL1.Select()
            Case 43
                PresetT18NameL2.Select() : PresetT18NameL1.Select()
            Case 44
                PresetT19NameL2.Select() : PresetT19NameL1.Select()
            Case 45
                PresetT20NameL2.Select() : PresetT20NameL1.Select()
            Case 46
                PresetT21NameL2.Select() : PresetT21NameL1.Select()
            Case 47
                PresetT22NameL2.Select() : PresetT22NameL1.Select()
            Case 48
                PresetT23NameL2.Select() : PresetT23NameL1.Select()
            Case 49
                PresetT24NameL2.Select() : PresetT24NameL1.Select()
            Case 50
                PresetT25NameL2.Select() : PresetT25NameL1.Select()
            Case 51
                PresetT26NameL2.Select() : PresetT26NameL1.Select()
            Case 52
                PresetT27NameL2.Select() : PresetT27NameL1.Select()
            Case 53
                PresetT28NameL2.Select() : PresetT28NameL1.Select()
            Case 54
                PresetT29NameL2.Select() : PresetT29NameL1.Select()
            Case 55
                PresetT30NameL2.Select() : PresetT30NameL1.Select()
            Case 56
                PresetT31NameL2.Select() : PresetT31NameL1.Select()
            Case 57
                PresetT32NameL2.Select() : PresetT32NameL1.Select()
            Case 58
                PresetT33NameL2.Select() : PresetT33NameL1.Select()
            Case 59
                PresetT34NameL2.Select() : PresetT34NameL1.Select()
            Case 60
                PresetT35NameL2.Select() : PresetT35NameL1.Select()
            Case 61
                PresetT36NameL2.Select() : PresetT36NameL1.Select()
            Case 62
                PresetT37NameL2.Select() : PresetT37NameL1.Select()
            Case 63
                PresetT38NameL2.Select() : PresetT38NameL1.Select()
            Case 64
                PresetT39NameL2.Select() : PresetT39NameL1.Select()
            Case 65
                PresetT40NameL2.Select() : PresetT40NameL1.Select()
            Case 66
                PresetT41NameL2.Select() : PresetT41NameL1.Select()
            Case 67
                PresetT42NameL2.Select() : PresetT42NameL1.Select()
            Case 68
                PresetT43NameL2.Select() : PresetT43NameL1.Select()
            Case 69
                PresetT44NameL2.Select() : PresetT44NameL1.Select()
            Case 70
                PresetT45NameL2.Select() : PresetT45NameL1.Select()
            Case 71
                PresetT46NameL2.Select() : PresetT46NameL1.Select()
            Case 72
                PresetT47NameL2.Select() : PresetT47NameL1.Select()
            Case 73
                PresetT48NameL2.Select() : PresetT48NameL1.Select()
            Case 74
                PresetT49NameL2.Select() : PresetT49NameL1.Select()
            Case 75
                ' Index 75 (T50) is the highest case. It is also the Max that PresetMove allows
                ' when both developer settings are on.
                PresetT50NameL2.Select() : PresetT50NameL1.Select()
        End Select
    End Sub

    ''' <summary>
    ''' Handles the end of a drag. It turns the release position into a destination index and asks
    ''' MovePresets to move the entry. PresetNum is accepted but the body works only from
    ''' MovePresetFrom and the coordinates.
    ''' </summary>
    Public Sub PresetDrop(ByVal X As Integer, ByVal Y As Integer, ByVal PresetNum As Int16)
        ' The hover flag is cleared on every release, whether or not a move happens. A drag that
        ' ends outside the panel still leaves the flag False.
        SkipPresetDetails = False
        ' X and Y are relative to the label that received the mouse-down. Windows Forms captures
        ' the mouse on mouse-down, so mouse-up is reported to that label even when the pointer is
        ' over another row. A drop is only considered if X lies from 0 to 35 pixels short of the
        ' panel's width, and a drag was actually started (MovePresetFrom > 0).
        If X >= 0 And X <= PresetsPanel.Width - 35 And MovePresetFrom > 0 Then
            ' Each row is treated as 55 pixels tall. Y / 55 is a floating division and Int rounds
            ' toward negative infinity, so upward drags give negative counts. For example, Y=120
            ' gives Int(2.18)=2, while Y=-10 gives Int(-0.18)=-1 rather than 0.
            Dim Spaces As Integer = Int(Y / 55)

            ' Dragging down out of the standard list: a raw target above 26 is pulled back. For
            ' example, from 24 a drop at 2 rows gives 26 unchanged, 3 rows gives 27 > 26 so Spaces
            ' becomes 2, and 4 rows gives 28 > 27 so Spaces becomes 2 again. All three land on 26
            ' (T1), and 5 rows gives 27.
            If MovePresetFrom <= 25 Then
                Select Case True
                    ' Select Case True tests the cases from the top and runs only the first true
                    ' one. The more-than-27 test must stay ahead of the more-than-26 test, or a
                    ' target of 28 would be reduced by 1 instead of 2.
                    Case MovePresetFrom + Spaces > 27
                        Spaces = Spaces - 2
                    Case MovePresetFrom + Spaces > 26
                        Spaces = Spaces - 1
                End Select
            Else
                ' Dragging up out of the trickle list: a raw target at or below 26 is pushed
                ' forward. For example, from 28, Y=-100 gives Int(-1.82)=-2, so the raw target is
                ' 26; that is ≤ 26, so Spaces becomes -1 and the target is 27. Y=-250 gives -5, so
                ' the raw target is 23; that is ≤ 25, so Spaces becomes -3 and the target is 25.
                Select Case True
                    ' The ≤ 25 test comes first so that targets inside the standard list get the
                    ' larger correction of 2. Swapping the two cases would give every such target
                    ' only +1.
                    Case MovePresetFrom + Spaces <= 25
                        Spaces = Spaces + 2
                    Case MovePresetFrom + Spaces <= 26
                        Spaces = Spaces + 1
                End Select
            End If

            ' The destination is stored in the shared MovePresetTo field as well as being passed
            ' to MovePresets below.
            MovePresetTo = MovePresetFrom + Spaces

            ' The range check accepts 0 through TotalPresets inclusive. A destination outside it
            ' is dropped silently, and the reset below still runs.
            If MovePresetTo >= 0 And MovePresetTo <= TotalPresets Then
                ' MovePresets gets the source and destination indices in the same combined
                ' numbering that SelectPreset uses.
                MovePresets(MovePresetFrom, MovePresetTo)
            End If
        End If

        ' -1000 marks "no drag in progress". It makes the MovePresetFrom > 0 tests here and in
        ' PresetMove fail until a MouseDown handler stores a real index again. The reset runs on
        ' every release, accepted or not.
        MovePresetFrom = -1000
    End Sub

    ''' <summary>
    ''' Runs on every mouse move over a number label. While a drag is in progress, it works out
    ''' which row is under the pointer and puts focus on that row, so the user sees where a drop
    ''' would go. It uses the same row arithmetic as PresetDrop, so the two must be changed
    ''' together.
    ''' </summary>
    Public Sub PresetMove(ByVal X As Integer, ByVal Y As Integer)
        ' GoTo_Val stays 0 when no drag is active. The first guard below stops on MovePresetFrom <
        ' 1 before GoTo_Val is looked at.
        Dim GoTo_Val As Integer = 0
        Dim Spaces As Integer = 0
        ' Max is the highest row that hover may highlight. By default only the 25 standard presets
        ' can be reached.
        Dim Max As Int16 = 25

        ' Both the AdvancedProperties check box and ShowDeveloper must be True to widen the hover
        ' range to 75. PresetDrop does not use this limit; it checks against TotalPresets instead.
        If AdvancedProperties.Checked = True And ShowDeveloper = True Then Max = 75

        If MovePresetFrom > 0 Then
            ' Same 55-pixel row size and Int flooring as PresetDrop. For example, Y=-60 gives
            ' Int(-1.09)=-2, which is two rows up.
            Spaces = Int(Y / 55)

            ' Same cross-boundary corrections as PresetDrop, so the highlighted row during hover
            ' matches the index a release at that point would use.
            If MovePresetFrom <= 25 Then
                Select Case True
                    Case MovePresetFrom + Spaces > 27
                        Spaces = Spaces - 2
                    Case MovePresetFrom + Spaces > 26
                        Spaces = Spaces - 1
                End Select
            Else
                Select Case True
                    Case MovePresetFrom + Spaces <= 25
                        Spaces = Spaces + 2
                    Case MovePresetFrom + Spaces <= 26
                        Spaces = Spaces + 1
                End Select
            End If

            ' The hovered index in the combined numbering. It is only computed while a drag is
            ' active.
            GoTo_Val = MovePresetFrom + Spaces
        End If

        ' The empty cases act as guards: the first one that is true ends the Select with nothing
        ' done. Case Else runs only when a drag is active, GoTo_Val is from 0 to Max, and X is
        ' inside the same horizontal bounds PresetDrop uses.
        Select Case True
            Case MovePresetFrom < 1
            Case GoTo_Val < 0
            ' Rows past Max are not highlighted. This stops hover from entering the trickle
            ' entries unless both developer settings are on.
            Case GoTo_Val > Max
            ' Uses the same horizontal limits as the drop test. Moving the pointer sideways off
            ' the list stops the highlight from following it.
            Case X < 0 Or X > PresetsPanel.Width - 35

            Case Else
                ' The flag is set before SelectPreset moves focus and stays True until PresetDrop
                ' clears it on release.
                SkipPresetDetails = True
                ' GoTo_Val is an Integer passed to an Int16 parameter; it fits because it is
                ' already bounded by Max. A GoTo_Val of 0 passes the guards but matches no case in
                ' SelectPreset, so only the tab switch happens.
                SelectPreset(GoTo_Val)
                ' Refresh invalidates the panel and repaints it at once, so the change in focus
                ' shows during the drag, not after it.
                PresetsPanel.Refresh()
        End Select
    End Sub

    ''' <summary>
    ''' Starts a drag from standard preset 1. Each MouseDown handler below stores its own row's
    ''' index the same way.
    ''' </summary>
    Private Sub PresetNum1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum1.MouseDown
        MovePresetFrom = 1
    End Sub

    Private Sub PresetNum1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum1.MouseUp
        ' The label's own coordinates are passed on. Because of mouse capture, they are relative
        ' to this label even when the pointer is over another row.
        PresetDrop(e.X, e.Y, 1)
    End Sub

    Private Sub PresetNum1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum1.MouseMove
        ' Every MouseMove handler forwards to the same PresetMove. Moves with no button pressed do
        ' nothing there, because MovePresetFrom is still -1000.
        PresetMove(e.X, e.Y)
    End Sub


#Region "Preset Number & Trickle Number Mouse Down, Up  & Move events"
    ''' <summary>
    ''' The handlers in this region follow the same three-part pattern as preset 1: MouseDown stores
    ''' the row's index, MouseUp calls PresetDrop with that index, and MouseMove calls PresetMove.
    ''' </summary>
    Private Sub PresetNum2_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum2.MouseDown
        MovePresetFrom = 2
    End Sub

    Private Sub PresetNum2_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum2.MouseUp
        PresetDrop(e.X, e.Y, 2)
    End Sub

    Private Sub PresetNum2_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum2.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum3_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum3.MouseDown
        MovePresetFrom = 3
    End Sub

    Private Sub PresetNum3_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum3.MouseUp
        PresetDrop(e.X, e.Y, 3)
    End Sub

    Private Sub PresetNum3_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum3.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum4_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum4.MouseDown
        MovePresetFrom = 4
    End Sub

    Private Sub PresetNum4_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum4.MouseUp
        PresetDrop(e.X, e.Y, 4)
    End Sub

    Private Sub PresetNum4_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum4.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum5_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum5.MouseDown
        MovePresetFrom = 5
    End Sub

    Private Sub PresetNum5_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum5.MouseUp
        PresetDrop(e.X, e.Y, 5)
    End Sub

    Private Sub PresetNum5_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum5.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum6_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum6.MouseDown
        MovePresetFrom = 6
    End Sub

    Private Sub PresetNum6_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum6.MouseUp
        PresetDrop(e.X, e.Y, 6)
    End Sub

    Private Sub PresetNum6_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum6.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum7_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum7.MouseDown
        MovePresetFrom = 7
    End Sub

    Private Sub PresetNum7_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum7.MouseUp
        PresetDrop(e.X, e.Y, 7)
    End Sub

    Private Sub PresetNum7_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum7.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum8_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum8.MouseDown
        MovePresetFrom = 8
    End Sub

    Private Sub PresetNum8_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum8.MouseUp
        PresetDrop(e.X, e.Y, 8)
    End Sub

    Private Sub PresetNum8_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum8.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum9_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum9.MouseDown
        MovePresetFrom = 9
    End Sub

    Private Sub PresetNum9_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum9.MouseUp
        PresetDrop(e.X, e.Y, 9)
    End Sub

    Private Sub PresetNum9_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum9.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum10_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum10.MouseDown
        MovePresetFrom = 10
    End Sub

    Private Sub PresetNum10_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum10.MouseUp
        PresetDrop(e.X, e.Y, 10)
    End Sub

    Private Sub PresetNum10_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum10.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum11_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum11.MouseDown
        MovePresetFrom = 11
    End Sub

    Private Sub PresetNum11_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum11.MouseUp
        PresetDrop(e.X, e.Y, 11)
    End Sub

    Private Sub PresetNum11_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum11.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum12_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum12.MouseDown
        MovePresetFrom = 12
    End Sub

    Private Sub PresetNum12_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum12.MouseUp
        PresetDrop(e.X, e.Y, 12)
    End Sub

    Private Sub PresetNum12_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum12.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum13_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum13.MouseDown
        MovePresetFrom = 13
    End Sub

    Private Sub PresetNum13_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum13.MouseUp
        PresetDrop(e.X, e.Y, 13)
    End Sub

    Private Sub PresetNum13_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum13.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum14_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum14.MouseDown
        MovePresetFrom = 14
    End Sub

    Private Sub PresetNum14_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum14.MouseUp
        PresetDrop(e.X, e.Y, 14)
    End Sub

    Private Sub PresetNum14_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum14.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum15_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum15.MouseDown
        MovePresetFrom = 15
    End Sub

    Private Sub PresetNum15_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum15.MouseUp
        PresetDrop(e.X, e.Y, 15)
    End Sub

    Private Sub PresetNum15_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum15.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum16_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum16.MouseDown
        MovePresetFrom = 16
    End Sub

    Private Sub PresetNum16_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum16.MouseUp
        PresetDrop(e.X, e.Y, 16)
    End Sub

    Private Sub PresetNum16_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum16.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum17_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum17.MouseDown
        MovePresetFrom = 17
    End Sub

    Private Sub PresetNum17_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum17.MouseUp
        PresetDrop(e.X, e.Y, 17)
    End Sub

    Private Sub PresetNum17_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum17.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum18_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum18.MouseDown
        MovePresetFrom = 18
    End Sub

    Private Sub PresetNum18_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum18.MouseUp
        PresetDrop(e.X, e.Y, 18)
    End Sub

    Private Sub PresetNum18_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum18.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum19_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum19.MouseDown
        MovePresetFrom = 19
    End Sub

    Private Sub PresetNum19_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum19.MouseUp
        PresetDrop(e.X, e.Y, 19)
    End Sub

    Private Sub PresetNum19_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum19.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum20_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum20.MouseDown
        MovePresetFrom = 20
    End Sub

    Private Sub PresetNum20_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum20.MouseUp
        PresetDrop(e.X, e.Y, 20)
    End Sub

    Private Sub PresetNum20_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum20.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum21_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum21.MouseDown
        MovePresetFrom = 21
    End Sub

    Private Sub PresetNum21_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum21.MouseUp
        PresetDrop(e.X, e.Y, 21)
    End Sub

    Private Sub PresetNum21_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum21.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum22_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum22.MouseDown
        MovePresetFrom = 22
    End Sub

    Private Sub PresetNum22_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum22.MouseUp
        PresetDrop(e.X, e.Y, 22)
    End Sub

    Private Sub PresetNum22_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum22.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum23_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum23.MouseDown
        MovePresetFrom = 23
    End Sub

    Private Sub PresetNum23_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum23.MouseUp
        PresetDrop(e.X, e.Y, 23)
    End Sub

    Private Sub PresetNum23_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum23.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum24_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum24.MouseDown
        MovePresetFrom = 24
    End Sub

    Private Sub PresetNum24_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum24.MouseUp
        PresetDrop(e.X, e.Y, 24)
    End Sub

    Private Sub PresetNum24_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum24.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNum25_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum25.MouseDown
        ' Index 25 is the last standard preset. From here, PresetDrop's downward correction comes
        ' into play once a drop goes past 26.
        MovePresetFrom = 25
    End Sub

    Private Sub PresetNum25_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum25.MouseUp
        PresetDrop(e.X, e.Y, 25)
    End Sub

    Private Sub PresetNum25_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNum25.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT1.MouseDown
        ' T1 is index 26, the first trickle entry. From here on, PresetDrop and PresetMove use the
        ' upward-correction branch.
        MovePresetFrom = 26
    End Sub

    Private Sub PresetNumT1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT1.MouseUp
        ' The third argument repeats the index stored on mouse-down. PresetDrop itself reads the
        ' index back from MovePresetFrom.
        PresetDrop(e.X, e.Y, 26)
    End Sub

    Private Sub PresetNumT1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT1.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT2_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT2.MouseDown
        MovePresetFrom = 27
    End Sub

    Private Sub PresetNumT2_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT2.MouseUp
        PresetDrop(e.X, e.Y, 27)
    End Sub

    Private Sub PresetNumT2_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT2.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT3_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT3.MouseDown
        MovePresetFrom = 28
    End Sub

    Private Sub PresetNumT3_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT3.MouseUp
        PresetDrop(e.X, e.Y, 28)
    End Sub

    Private Sub PresetNumT3_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT3.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT4_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT4.MouseDown
        MovePresetFrom = 29
    End Sub

    Private Sub PresetNumT4_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT4.MouseUp
        PresetDrop(e.X, e.Y, 29)
    End Sub

    Private Sub PresetNumT4_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT4.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT5_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT5.MouseDown
        ' The start index for T5 is whatever TrickleTimeout1Val holds, unlike its neighbours T4
        ' and T6, which use the literals 29 and 31. PresetMove and PresetDrop treat that value
        ' exactly like any other start index, including the choice of branch at 25.
        MovePresetFrom = TrickleTimeout1Val
    End Sub

    Private Sub PresetNumT5_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT5.MouseUp
        ' The same variable is passed as the third argument here.
        PresetDrop(e.X, e.Y, TrickleTimeout1Val)
    End Sub

    Private Sub PresetNumT5_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT5.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT6_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT6.MouseDown
        ' T6 is index 31, which is 6 + 25. The literal indices continue this offset up to T23.
        MovePresetFrom = 31
    End Sub

    Private Sub PresetNumT6_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT6.MouseUp
        PresetDrop(e.X, e.Y, 31)
    End Sub

    Private Sub PresetNumT6_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT6.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT7_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT7.MouseDown
        MovePresetFrom = 32
    End Sub

    Private Sub PresetNumT7_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT7.MouseUp
        PresetDrop(e.X, e.Y, 32)
    End Sub

    Private Sub PresetNumT7_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT7.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT8_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT8.MouseDown
        MovePresetFrom = 33
    End Sub

    Private Sub PresetNumT8_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT8.MouseUp
        PresetDrop(e.X, e.Y, 33)
    End Sub

    Private Sub PresetNumT8_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT8.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT9_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT9.MouseDown
        MovePresetFrom = 34
    End Sub

    Private Sub PresetNumT9_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT9.MouseUp
        PresetDrop(e.X, e.Y, 34)
    End Sub

    Private Sub PresetNumT9_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT9.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT10_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT10.MouseDown
        MovePresetFrom = 35
    End Sub

    Private Sub PresetNumT10_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT10.MouseUp
        PresetDrop(e.X, e.Y, 35)
    End Sub

    Private Sub PresetNumT10_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT10.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT11_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT11.MouseDown
        MovePresetFrom = 36
    End Sub

    Private Sub PresetNumT11_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT11.MouseUp
        PresetDrop(e.X, e.Y, 36)
    End Sub

    Private Sub PresetNumT11_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT11.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT12_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT12.MouseDown
        MovePresetFrom = 37
    End Sub

    Private Sub PresetNumT12_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT12.MouseUp
        PresetDrop(e.X, e.Y, 37)
    End Sub

    Private Sub PresetNumT12_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT12.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT13_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT13.MouseDown
        MovePresetFrom = 38
    End Sub

    Private Sub PresetNumT13_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT13.MouseUp
        PresetDrop(e.X, e.Y, 38)
    End Sub

    Private Sub PresetNumT13_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT13.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT14_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT14.MouseDown
        MovePresetFrom = 39
    End Sub

    Private Sub PresetNumT14_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT14.MouseUp
        PresetDrop(e.X, e.Y, 39)
    End Sub

    Private Sub PresetNumT14_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT14.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT15_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT15.MouseDown
        ' T15 is index 40. An upward drag of more than 14 rows from here reaches the standard list
        ' and gets the +2 correction in PresetDrop.
        MovePresetFrom = 40
    End Sub

    Private Sub PresetNumT15_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT15.MouseUp
        PresetDrop(e.X, e.Y, 40)
    End Sub

    Private Sub PresetNumT15_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT15.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT16_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT16.MouseDown
        MovePresetFrom = 41
    End Sub

    Private Sub PresetNumT16_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT16.MouseUp
        PresetDrop(e.X, e.Y, 41)
    End Sub

    Private Sub PresetNumT16_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT16.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT17_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT17.MouseDown
        MovePresetFrom = 42
    End Sub

    Private Sub PresetNumT17_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT17.MouseUp
        PresetDrop(e.X, e.Y, 42)
    End Sub

    Private Sub PresetNumT17_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT17.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT18_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT18.MouseDown
        MovePresetFrom = 43
    End Sub

    Private Sub PresetNumT18_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT18.MouseUp
        PresetDrop(e.X, e.Y, 43)
    End Sub

    Private Sub PresetNumT18_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT18.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT19_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT19.MouseDown
        MovePresetFrom = 44
    End Sub

    Private Sub PresetNumT19_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT19.MouseUp
        PresetDrop(e.X, e.Y, 44)
    End Sub

    Private Sub PresetNumT19_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT19.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT20_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT20.MouseDown
        MovePresetFrom = 45
    End Sub

    Private Sub PresetNumT20_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT20.MouseUp
        PresetDrop(e.X, e.Y, 45)
    End Sub

    Private Sub PresetNumT20_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT20.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT21_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT21.MouseDown
        MovePresetFrom = 46
    End Sub

    Private Sub PresetNumT21_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT21.MouseUp
        PresetDrop(e.X, e.Y, 46)
    End Sub

    Private Sub PresetNumT21_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT21.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT22_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT22.MouseDown
        MovePresetFrom = 47
    End Sub

    Private Sub PresetNumT22_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT22.MouseUp
        PresetDrop(e.X, e.Y, 47)
    End Sub

    Private Sub PresetNumT22_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT22.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT23_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT23.MouseDown
        ' T23 is index 48, which is 23 + 25, in the same numbering SelectPreset uses for
        ' PresetT23.
        MovePresetFrom = 48
    End Sub

    Private Sub PresetNumT23_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT23.MouseUp
        ' As with every MouseUp handler, the drop resets MovePresetFrom to -1000 whether or not
        ' MovePresets is called.
        PresetDrop(e.X, e.Y, 48)
    End Sub

    Private Sub PresetNumT23_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PresetNumT23.MouseMove
        ' Hover from this label is limited by Max: with the default of 25, no trickle row can be
        ' highlighted, although a release can still move the entry.
        PresetMove(e.X, e.Y)
    End Sub
#End Region ' Preset and trickle num up-down-moves

End Class
