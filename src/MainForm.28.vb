' Links the trailing preset controls (T45 to T50) to the preset they belong to, writes a preset's
' name and show text back through SavePresetNameL1 and SavePresetShow, and colours each top-block
' preset's break label as its name is typed. Presets use one global number: 1 to 25 are the
' Preset1 to Preset25 controls, and 26 to 75 are PresetT1 to PresetT50, offset by 25. Click and
' Enter handlers pass that number to ChangePreset, and SaveOpenPresetName turns it back into the
' matching controls. The NameL1 TextChanged handlers call ScrollBreak first and save the name only
' while NameL1KeyPressed is set. Option Strict Off is what allows those handlers to read
' sender.Text late-bound from a System.Object parameter.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form
#Region "Windows Code"
    ''' <summary>
    ''' Each control in the T45 block (both name lines, the chemical label, the show list and the
    ''' number label) selects global preset 70, which is 45 plus the offset of 25. The False
    ''' argument is passed by every handler in this file, so any handler added for a new control
    ''' should match it.
    ''' </summary>
    Private Sub PresetT45NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT45NameL1.Click
        ChangePreset(70, False)
    End Sub
    ''' <summary>
    ''' The second name line and the chemical label respond to Click only, so clicking anywhere on
    ''' the block leads to the same ChangePreset call.
    ''' </summary>
    Private Sub PresetT45NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT45NameL2.Click
        ChangePreset(70, False)
    End Sub
    Private Sub PresetT45Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT45Chem.Click
        ChangePreset(70, False)
    End Sub
    ''' <summary>
    ''' The show list calls ChangePreset on Enter as well as on Click, so moving focus into it with
    ''' the keyboard also selects the preset. A mouse click on an unfocused list can therefore call
    ''' ChangePreset(70, False) twice in a row.
    ''' </summary>
    Private Sub PresetT45ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT45ShowList.Enter
        ChangePreset(70, False)
    End Sub
    Private Sub PresetT45ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT45ShowList.Click
        ChangePreset(70, False)
    End Sub
    Private Sub PresetNumT45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT45.Click
        ChangePreset(70, False)
    End Sub
    ''' <summary>
    ''' The T46 block maps to 71 (46 + 25). The first name line handles Enter as well as Click, so
    ''' tabbing into the name box selects the preset before any text is typed.
    ''' </summary>
    Private Sub PresetT46NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT46NameL1.Enter
        ChangePreset(71, False)
    End Sub
    Private Sub PresetT46NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT46NameL1.Click
        ChangePreset(71, False)
    End Sub
    Private Sub PresetT46NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT46NameL2.Click
        ChangePreset(71, False)
    End Sub
    Private Sub PresetT46Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT46Chem.Click
        ChangePreset(71, False)
    End Sub
    Private Sub PresetT46ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT46ShowList.Enter
        ChangePreset(71, False)
    End Sub
    Private Sub PresetT46ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT46ShowList.Click
        ChangePreset(71, False)
    End Sub
    Private Sub PresetNumT46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT46.Click
        ChangePreset(71, False)
    End Sub
    ''' <summary>
    ''' The T47 block maps to 72 (47 + 25). Its six handlers follow the same pattern as T46, and a
    ''' renumbered block needs every one of them changed together.
    ''' </summary>
    Private Sub PresetT47NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT47NameL1.Enter
        ChangePreset(72, False)
    End Sub
    Private Sub PresetT47NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT47NameL1.Click
        ChangePreset(72, False)
    End Sub
    Private Sub PresetT47NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT47NameL2.Click
        ChangePreset(72, False)
    End Sub
    Private Sub PresetT47Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT47Chem.Click
        ChangePreset(72, False)
    End Sub
    Private Sub PresetT47ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT47ShowList.Enter
        ChangePreset(72, False)
    End Sub
    Private Sub PresetT47ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT47ShowList.Click
        ChangePreset(72, False)
    End Sub
    Private Sub PresetNumT47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT47.Click
        ChangePreset(72, False)
    End Sub
    ''' <summary>
    ''' The T48 block maps to 73 (48 + 25), with focus and click on the first name line and the show
    ''' list both routed to ChangePreset.
    ''' </summary>
    Private Sub PresetT48NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT48NameL1.Enter
        ChangePreset(73, False)
    End Sub
    Private Sub PresetT48NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT48NameL1.Click
        ChangePreset(73, False)
    End Sub
    Private Sub PresetT48NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT48NameL2.Click
        ChangePreset(73, False)
    End Sub
    Private Sub PresetT48Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT48Chem.Click
        ChangePreset(73, False)
    End Sub
    Private Sub PresetT48ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT48ShowList.Enter
        ChangePreset(73, False)
    End Sub
    Private Sub PresetT48ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT48ShowList.Click
        ChangePreset(73, False)
    End Sub
    Private Sub PresetNumT48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT48.Click
        ChangePreset(73, False)
    End Sub
    ''' <summary>
    ''' The T49 block maps to 74 (49 + 25). If the number here and the case for PresetT49 in
    ''' SaveOpenPresetName ever differ, selecting the block and saving it would act on different
    ''' presets.
    ''' </summary>
    Private Sub PresetT49NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT49NameL1.Enter
        ChangePreset(74, False)
    End Sub
    Private Sub PresetT49NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT49NameL1.Click
        ChangePreset(74, False)
    End Sub
    Private Sub PresetT49NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT49NameL2.Click
        ChangePreset(74, False)
    End Sub
    Private Sub PresetT49Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT49Chem.Click
        ChangePreset(74, False)
    End Sub
    Private Sub PresetT49ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT49ShowList.Enter
        ChangePreset(74, False)
    End Sub
    Private Sub PresetT49ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT49ShowList.Click
        ChangePreset(74, False)
    End Sub
    Private Sub PresetNumT49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT49.Click
        ChangePreset(74, False)
    End Sub
    ''' <summary>
    ''' The T50 block maps to 75 (50 + 25). This is the highest number that SaveOpenPresetName
    ''' recognises, so it is the last trailing block the two halves of this file share.
    ''' </summary>
    Private Sub PresetT50NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT50NameL1.Enter
        ChangePreset(75, False)
    End Sub
    Private Sub PresetT50NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT50NameL1.Click
        ChangePreset(75, False)
    End Sub
    Private Sub PresetT50NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT50NameL2.Click
        ChangePreset(75, False)
    End Sub
    Private Sub PresetT50Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT50Chem.Click
        ChangePreset(75, False)
    End Sub
    Private Sub PresetT50ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT50ShowList.Enter
        ChangePreset(75, False)
    End Sub
    Private Sub PresetT50ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT50ShowList.Click
        ChangePreset(75, False)
    End Sub
    Private Sub PresetNumT50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT50.Click
        ChangePreset(75, False)
    End Sub

#End Region
#Region "Non Window Code"
    Public Sub SaveOpenPresetName(ByVal PNum As Short)
        ' A PNum below 1 or above 75 matches no case, so nothing is saved and no error is raised.
        ' Each case reads only NameL1 and ShowList, so the second name line and the chemical label
        ' are not saved here.
        Select Case PNum
            ' Cases 1 to 25 read the top-block controls whose control number equals PNum, for
            ' example 7 reads Preset7NameL1 and Preset7ShowList.
            Case 1
                SavePresetNameL1(1, Preset1NameL1.Text)
                SavePresetShow(1, Preset1ShowList.Text)
            Case 2
                SavePresetNameL1(2, Preset2NameL1.Text)
                SavePresetShow(2, Preset2ShowList.Text)
            Case 3
                SavePresetNameL1(3, Preset3NameL1.Text)
                SavePresetShow(3, Preset3ShowList.Text)
            Case 4
                SavePresetNameL1(4, Preset4NameL1.Text)
                SavePresetShow(4, Preset4ShowList.Text)
            Case 5
                SavePresetNameL1(5, Preset5NameL1.Text)
                SavePresetShow(5, Preset5ShowList.Text)
            Case 6
                SavePresetNameL1(6, Preset6NameL1.Text)
                SavePresetShow(6, Preset6ShowList.Text)
            Case 7
                SavePresetNameL1(7, Preset7NameL1.Text)
                SavePresetShow(7, Preset7ShowList.Text)
            Case 8
                SavePresetNameL1(8, Preset8NameL1.Text)
                SavePresetShow(8, Preset8ShowList.Text)
            Case 9
                SavePresetNameL1(9, Preset9NameL1.Text)
                SavePresetShow(9, Preset9ShowList.Text)
            Case 10
                SavePresetNameL1(10, Preset10NameL1.Text)
                SavePresetShow(10, Preset10ShowList.Text)
            Case 11
                SavePresetNameL1(11, Preset11NameL1.Text)
                SavePresetShow(11, Preset11ShowList.Text)
            Case 12
                SavePresetNameL1(12, Preset12NameL1.Text)
                SavePresetShow(12, Preset12ShowList.Text)
            Case 13
                SavePresetNameL1(13, Preset13NameL1.Text)
                SavePresetShow(13, Preset13ShowList.Text)
            Case 14
                SavePresetNameL1(14, Preset14NameL1.Text)
                SavePresetShow(14, Preset14ShowList.Text)
            Case 15
                SavePresetNameL1(15, Preset15NameL1.Text)
                SavePresetShow(15, Preset15ShowList.Text)
            Case 16
                SavePresetNameL1(16, Preset16NameL1.Text)
                SavePresetShow(16, Preset16ShowList.Text)
            Case 17
                SavePresetNameL1(17, Preset17NameL1.Text)
                SavePresetShow(17, Preset17ShowList.Text)
            Case 18
                SavePresetNameL1(18, Preset18NameL1.Text)
                SavePresetShow(18, Preset18ShowList.Text)
            Case 19
                SavePresetNameL1(19, Preset19NameL1.Text)
                SavePresetShow(19, Preset19ShowList.Text)
            Case 20
                SavePresetNameL1(20, Preset20NameL1.Text)
                SavePresetShow(20, Preset20ShowList.Text)
            Case 21
                SavePresetNameL1(21, Preset21NameL1.Text)
                SavePresetShow(21, Preset21ShowList.Text)
            Case 22
                SavePresetNameL1(22, Preset22NameL1.Text)
                SavePresetShow(22, Preset22ShowList.Text)
            Case 23
                SavePresetNameL1(23, Preset23NameL1.Text)
                SavePresetShow(23, Preset23ShowList.Text)
            Case 24
                SavePresetNameL1(24, Preset24NameL1.Text)
                SavePresetShow(24, Preset24ShowList.Text)
            Case 25
                SavePresetNameL1(25, Preset25NameL1.Text)
                SavePresetShow(25, Preset25ShowList.Text)

            ' From 26 on, the controls are the trailing blocks, and the control number is PNum
            ' minus 25. For example, 26 reads PresetT1 and 50 reads PresetT25.
            Case 26
                SavePresetNameL1(26, PresetT1NameL1.Text)
                SavePresetShow(26, PresetT1ShowList.Text)
            Case 27
                SavePresetNameL1(27, PresetT2NameL1.Text)
                SavePresetShow(27, PresetT2ShowList.Text)
            Case 28
                SavePresetNameL1(28, PresetT3NameL1.Text)
                SavePresetShow(28, PresetT3ShowList.Text)
            Case 29
                SavePresetNameL1(29, PresetT4NameL1.Text)
                SavePresetShow(29, PresetT4ShowList.Text)
            Case 30
                SavePresetNameL1(TrickleTimeout1Val, PresetT5NameL1.Text)
                SavePresetShow(TrickleTimeout1Val, PresetT5ShowList.Text)
            Case 31
                SavePresetNameL1(31, PresetT6NameL1.Text)
                SavePresetShow(31, PresetT6ShowList.Text)
            Case 32
                SavePresetNameL1(32, PresetT7NameL1.Text)
                SavePresetShow(32, PresetT7ShowList.Text)
            Case 33
                SavePresetNameL1(33, PresetT8NameL1.Text)
                SavePresetShow(33, PresetT8ShowList.Text)
            Case 34
                SavePresetNameL1(34, PresetT9NameL1.Text)
                SavePresetShow(34, PresetT9ShowList.Text)
            Case 35
                SavePresetNameL1(35, PresetT10NameL1.Text)
                SavePresetShow(35, PresetT10ShowList.Text)
            Case 36
                SavePresetNameL1(36, PresetT11NameL1.Text)
                SavePresetShow(36, PresetT11ShowList.Text)
            Case 37
                SavePresetNameL1(37, PresetT12NameL1.Text)
                SavePresetShow(37, PresetT12ShowList.Text)
            Case 38
                SavePresetNameL1(38, PresetT13NameL1.Text)
                SavePresetShow(38, PresetT13ShowList.Text)
            Case 39
                SavePresetNameL1(39, PresetT14NameL1.Text)
                SavePresetShow(39, PresetT14ShowList.Text)
            Case 40
                SavePresetNameL1(40, PresetT15NameL1.Text)
                SavePresetShow(40, PresetT15ShowList.Text)
            Case 41
                SavePresetNameL1(41, PresetT16NameL1.Text)
                SavePresetShow(41, PresetT16ShowList.Text)
            Case 42
                SavePresetNameL1(42, PresetT17NameL1.Text)
                SavePresetShow(42, PresetT17ShowList.Text)
            Case 43
                SavePresetNameL1(43, PresetT18NameL1.Text)
                SavePresetShow(43, PresetT18ShowList.Text)
            Case 44
                SavePresetNameL1(44, PresetT19NameL1.Text)
                SavePresetShow(44, PresetT19ShowList.Text)
            Case 45
                SavePresetNameL1(45, PresetT20NameL1.Text)
                SavePresetShow(45, PresetT20ShowList.Text)
            Case 46
                SavePresetNameL1(46, PresetT21NameL1.Text)
                SavePresetShow(46, PresetT21ShowList.Text)
            Case 47
                SavePresetNameL1(47, PresetT22NameL1.Text)
                SavePresetShow(47, PresetT22ShowList.Text)
            Case 48
                SavePresetNameL1(48, PresetT23NameL1.Text)
                SavePresetShow(48, PresetT23ShowList.Text)
            Case 49
                SavePresetNameL1(49, PresetT24NameL1.Text)
                SavePresetShow(49, PresetT24ShowList.Text)
            Case 50
                SavePresetNameL1(50, PresetT25NameL1.Text)
                SavePresetShow(50, PresetT25ShowList.Text)
            Case 51
                SavePresetNameL1(51, PresetT26NameL1.Text)
                SavePresetShow(51, PresetT26ShowList.Text)
            Case 52
                SavePresetNameL1(52, PresetT27NameL1.Text)
                SavePresetShow(52, PresetT27ShowList.Text)
            Case 53
                SavePresetNameL1(53, PresetT28NameL1.Text)
                SavePresetShow(53, PresetT28ShowList.Text)
            Case 54
                SavePresetNameL1(54, PresetT29NameL1.Text)
                SavePresetShow(54, PresetT29ShowList.Text)
            Case 55
                SavePresetNameL1(55, PresetT30NameL1.Text)
                SavePresetShow(55, PresetT30ShowList.Text)
            Case 56
                SavePresetNameL1(56, PresetT31NameL1.Text)
                SavePresetShow(56, PresetT31ShowList.Text)
            Case 57
                SavePresetNameL1(57, PresetT32NameL1.Text)
                SavePresetShow(57, PresetT32ShowList.Text)
            Case 58
                SavePresetNameL1(58, PresetT33NameL1.Text)
                SavePresetShow(58, PresetT33ShowList.Text)
            Case 59
                SavePresetNameL1(59, PresetT34NameL1.Text)
                SavePresetShow(59, PresetT34ShowList.Text)
            Case 60
                SavePresetNameL1(TrickleTimeout2Val, PresetT35NameL1.Text)
                SavePresetShow(TrickleTimeout2Val, PresetT35ShowList.Text)
            Case 61
                SavePresetNameL1(61, PresetT36NameL1.Text)
                SavePresetShow(61, PresetT36ShowList.Text)
            Case 62
                SavePresetNameL1(62, PresetT37NameL1.Text)
                SavePresetShow(62, PresetT37ShowList.Text)
            Case 63
                SavePresetNameL1(63, PresetT38NameL1.Text)
                SavePresetShow(63, PresetT38ShowList.Text)
            Case 64
                SavePresetNameL1(64, PresetT39NameL1.Text)
                SavePresetShow(64, PresetT39ShowList.Text)
            Case 65
                SavePresetNameL1(65, PresetT40NameL1.Text)
                SavePresetShow(65, PresetT40ShowList.Text)
            Case 66
                SavePresetNameL1(66, PresetT41NameL1.Text)
                SavePresetShow(66, PresetT41ShowList.Text)
            Case 67
                SavePresetNameL1(67, PresetT42NameL1.Text)
                SavePresetShow(67, PresetT42ShowList.Text)
            Case 68
                SavePresetNameL1(68, PresetT43NameL1.Text)
                SavePresetShow(68, PresetT43ShowList.Text)
            Case 69
                SavePresetNameL1(69, PresetT44NameL1.Text)
                SavePresetShow(69, PresetT44ShowList.Text)
            ' Case 70 reads PresetT45, the block whose handlers above call ChangePreset(70,
            ' False). The cases from here to 75 pair with those handler groups one to one (71 with
            ' T46 and so on).
            Case 70
                SavePresetNameL1(70, PresetT45NameL1.Text)
                SavePresetShow(70, PresetT45ShowList.Text)
            Case 71
                SavePresetNameL1(71, PresetT46NameL1.Text)
                SavePresetShow(71, PresetT46ShowList.Text)
            Case 72
                SavePresetNameL1(72, PresetT47NameL1.Text)
                SavePresetShow(72, PresetT47ShowList.Text)
            Case 73
                SavePresetNameL1(73, PresetT48NameL1.Text)
                SavePresetShow(73, PresetT48ShowList.Text)
            Case 74
                SavePresetNameL1(74, PresetT49NameL1.Text)
                SavePresetShow(74, PresetT49ShowList.Text)
            ' The last case is 75, which reads PresetT50, the highest trailing block.
            Case 75
                SavePresetNameL1(75, PresetT50NameL1.Text)
                SavePresetShow(75, PresetT50ShowList.Text)
        End Select

    End Sub

    ''' <summary>
    ''' Sets BreakColor to green or red from the text of a name field. Green means the text is
    ''' blank, or has a space at character 12 or 13. Red means both of those characters are
    ''' non-blank, so the name has no word break near the middle of a 28-character field. TStr is
    ''' ByVal, so the padding below does not change the caller's text.
    ''' </summary>
    Sub ScrollBreak(ByVal TStr As String, ByRef BreakColor As System.Drawing.Color)
        'Used to determine if the field has a BREAK text in it.
        '   Called from the text scroll routine.
        Dim TextComplete As Boolean
        ' Pads short text with spaces to 28 characters so that Mid at positions 12 and 13 returns
        ' a space instead of an empty string. For example, "ABCDEFGHIJK" (11 characters) becomes
        ' padded and position 12 is a space, which gives green. Without the padding, Mid would
        ' return "" and the result would be red.
        If Len(TStr) < 28 Then TStr = TStr & Space(28 - Len(TStr))
        TextComplete = True
        ' TextComplete is True at this point, so this test is true exactly when the trimmed text
        ' is empty. A blank or all-space name therefore gives green.
        If TextComplete = (Trim(TStr) = "") Then 'End of the string... set the break to GREEN
            BreakColor = System.Drawing.Color.Green
        ElseIf TextComplete = (Mid(TStr, 12, 1) = " " Or Mid(TStr, 13, 1) = " ") Then
            BreakColor = System.Drawing.Color.Green
        ElseIf TextComplete Then
            BreakColor = System.Drawing.Color.Red
        End If

    End Sub

    ''' <summary>
    ''' Runs on each change to the first name line of preset 1, whether the change is typed or set
    ''' in code. The break colour is refreshed every time, while saving depends on the flag below.
    ''' </summary>
    Private Sub Preset1NameL1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset1NameL1.TextChanged
        Dim PresetName As String
        ' Passing the label's ForeColor property to a ByRef parameter makes Visual Basic copy the
        ' value in and assign the result back to the property after the call, which is how the
        ' label's colour changes.
        ScrollBreak(sender.Text, Preset1Break.ForeColor)
        ' When NameL1KeyPressed is False, a text change only recolours the break label and
        ' SavePresetNameL1 is not called.
        If NameL1KeyPressed Then
            PresetName = sender.text
            SavePresetNameL1(1, PresetName)
        End If
    End Sub

    ''' <summary>
    ''' Same as preset 1 but for preset 2. The number passed to SavePresetNameL1 must match the
    ''' control's preset number, or the name would be stored under another preset.
    ''' </summary>
    Private Sub Preset2NameL1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset2NameL1.TextChanged
        Dim PresetName As String
        ScrollBreak(sender.Text, Preset2Break.ForeColor)
        If NameL1KeyPressed Then
            PresetName = sender.text
            SavePresetNameL1(2, PresetName)
        End If
    End Sub

    ''' <summary>
    ''' Preset 3 uses its own break label, Preset3Break, so each preset's colour reflects only its
    ''' own name text.
    ''' </summary>
    Private Sub Preset3NameL1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset3NameL1.TextChanged
        Dim PresetName As String
        ScrollBreak(sender.Text, Preset3Break.ForeColor)
        If NameL1KeyPressed Then
            PresetName = sender.text
            SavePresetNameL1(3, PresetName)
        End If
    End Sub

    ''' <summary>
    ''' Preset 4 follows the same pattern: it recolours the label first, then saves under preset 4
    ''' while the key flag is set.
    ''' </summary>
    Private Sub Preset4NameL1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset4NameL1.TextChanged
        Dim PresetName As String
        ScrollBreak(sender.Text, Preset4Break.ForeColor)
        If NameL1KeyPressed Then
            PresetName = sender.text
            SavePresetNameL1(4, PresetName)
        End If
    End Sub

    ''' <summary>
    ''' Preset 5 saves under 5. The sender's text is read late-bound, which relies on Option Strict
    ''' Off and on the sender having a Text member.
    ''' </summary>
    Private Sub Preset5NameL1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset5NameL1.TextChanged
        Dim PresetName As String
        ScrollBreak(sender.Text, Preset5Break.ForeColor)
        If NameL1KeyPressed Then
            PresetName = sender.text
            SavePresetNameL1(5, PresetName)
        End If
    End Sub

    ''' <summary>
    ''' Preset 6 is the last handler of this kind here. The same preset number 6 is used by
    ''' SaveOpenPresetName when it saves this control's text.
    ''' </summary>
    Private Sub Preset6NameL1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preset6NameL1.TextChanged
        Dim PresetName As String
        ScrollBreak(sender.Text, Preset6Break.ForeColor)
        If NameL1KeyPressed Then
            PresetName = sender.text
            SavePresetNameL1(6, PresetName)
        End If
    End Sub


#End Region
End Class
