' Refreshes the Preset Screen from the per-preset data. Each row gets its first name line, its
' automatic second name line, its show/hide text and its chemistry text. The code then decides
' whether the first name line is editable, whether the show list is enabled and whether that list
' is drawn red. UpdatePresetNames refreshes the row matching PNum, or every row in turn when
' ForceAll is True. Rows 1 to 25 ignore developer mode, while the T-numbered rows are gated by it;
' developer mode is the AdvancedProperties check combined with ShowDeveloper. Each row's text is
' written before its Select Case because the Hide test (and, for T rows, the Empty test) reads
' that fresh text, and the whole pass is timed and logged through WriteLogBox.
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Deployment.Application

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Added Code "

#Region " Code to Update Preset Strings for Preset Screen "
    'This routine updates the Preset Screen labels
    'PNum specifies the Preset to update. If Forceall = True all presets are forced to be updated
    Public Sub UpdatePresetNames(ByVal PNum As Int16, ByVal ForceAll As Boolean)
        ' Holds the developer-mode flag for this call only. It has no effect on rows 1 to 25. For
        ' the T rows it sets the cursor and decides whether anything can be edited at all.
        Dim DevMode As Boolean
        Dim s As String
        ' A local Stopwatch, so it starts from zero on every call and measures only this refresh,
        ' whether one row or all rows are updated.
        Dim sw As New Stopwatch

        ' Cleared here, but the next assignment to s always replaces it with a non-empty prefix.
        ' So by the end s is never empty and the timing line is always written.
        s = ""
        ' VB's And evaluates both operands, so ShowDeveloper is read even when AdvancedProperties
        ' is unchecked. The value is fixed for the whole call, so a change to either setting
        ' reaches a row only when that row is next refreshed.
        DevMode = AdvancedProperties.Checked And ShowDeveloper

        ' Started before the first control is touched, so the logged figure covers every text
        ' assignment and every Select Case below.
        sw.Start()
        ' Builds the log prefix. ForceAll True gives "UpdatePresetNames ALL "; otherwise the
        ' number is appended, so PNum 7 gives "UpdatePresetNames 7 ". With ForceAll True the value
        ' of PNum does not matter, because every block's test also passes on ForceAll.
        If ForceAll = True Then s = "UpdatePresetNames ALL " Else s = "UpdatePresetNames " & PNum.ToString & " "

        ' Every block is a separate If, not an ElseIf, so a ForceAll call walks all of them from
        ' top to bottom. With ForceAll False only the block whose number equals PNum runs. A PNum
        ' that matches no block, such as 0, changes no control but is still timed and logged.
        If PNum = 1 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset1NameL1.Text = PresetNameL1Text(1)
            ' The second name line always comes from PresetNameL2AutoText, so any earlier content
            ' of this box is replaced on every refresh of the row.
            Preset1NameL2.Text = PresetNameL2AutoText(1)
            ' This must be assigned before the Select Case below, because the first case compares
            ' this same text with "Hide". If it were moved after the Select, the colour and
            ' read-only decisions would use the text left from the previous refresh.
            Preset1ShowList.Text = PresetShowText(1)
            ' Only the text of the chemistry field is refreshed. None of the cases below change
            ' its colour, read-only state or enabled state.
            Preset1Chem.Text = PresetChem4(1)

            'Process field colors and readonly status
            Select Case True

                ' Select Case True takes the first case whose expression is True, so the order is
                ' a priority list: hidden beats locked, and locked beats empty. For example, a
                ' preset that is both hidden and locked lands here, is drawn red and keeps its
                ' show list enabled.
                Case Preset1ShowList.Text = "Hide"

                    Preset1ShowList.ForeColor = Color.Red
                    ' A hidden preset's name is read-only whatever the lock and empty flags say,
                    ' because no later case is reached.
                    Preset1NameL1.ReadOnly = True
                    ' Left enabled so the show setting of a hidden preset can still be changed
                    ' back.
                    Preset1ShowList.Enabled = True

                ' Any nonzero LoadLockPresetVal entry selects this case; zero falls through to the
                ' empty test.
                Case LoadLockPresetVal(1) <> 0

                    Preset1ShowList.ForeColor = SystemColors.WindowText
                    Preset1NameL1.ReadOnly = True
                    ' This is the only case for rows 1 to 25 that disables the show list. Together
                    ' with the read-only name, nothing on a locked, visible row can be changed.
                    Preset1ShowList.Enabled = False

                ' Reached only when the preset is neither hidden nor locked. An empty preset keeps
                ' its name read-only, yet its show list stays usable.
                Case PresetEmpty(1)

                    Preset1ShowList.ForeColor = SystemColors.WindowText
                    Preset1NameL1.ReadOnly = True
                    Preset1ShowList.Enabled = True

                ' The only outcome for rows 1 to 25 that makes the first name line writable: not
                ' hidden, not locked and not empty.
                Case Else

                    ' Every case sets the colour, so a row drawn red while hidden returns to the
                    ' normal text colour once it is no longer hidden.
                    Preset1ShowList.ForeColor = SystemColors.WindowText
                    Preset1NameL1.ReadOnly = False
                    Preset1ShowList.Enabled = True

            End Select

        End If

        ' Preset 2 follows the same priority as preset 1, using index 2. Trace: PNum 2 with
        ' ForceAll False skips block 1 and runs only this block. If LoadLockPresetVal(2) is 3 and
        ' the show text is not "Hide", the second case applies and Preset2ShowList is disabled.
        If PNum = 2 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset2NameL1.Text = PresetNameL1Text(2)
            ' Refilled on each refresh of this row, so the box always mirrors
            ' PresetNameL2AutoText(2).
            Preset2NameL2.Text = PresetNameL2AutoText(2)
            Preset2ShowList.Text = PresetShowText(2)
            Preset2Chem.Text = PresetChem4(2)

            'Process field colors and readonly status
            Select Case True

                Case Preset2ShowList.Text = "Hide"

                    Preset2ShowList.ForeColor = Color.Red
                    Preset2NameL1.ReadOnly = True
                    Preset2ShowList.Enabled = True

                ' Any nonzero value, positive or negative, counts as locked here; only zero lets
                ' the empty test run.
                Case LoadLockPresetVal(2) <> 0

                    Preset2ShowList.ForeColor = SystemColors.WindowText
                    Preset2NameL1.ReadOnly = True
                    Preset2ShowList.Enabled = False

                Case PresetEmpty(2)

                    Preset2ShowList.ForeColor = SystemColors.WindowText
                    Preset2NameL1.ReadOnly = True
                    Preset2ShowList.Enabled = True

                Case Else

                    Preset2ShowList.ForeColor = SystemColors.WindowText
                    Preset2NameL1.ReadOnly = False
                    Preset2ShowList.Enabled = True

            End Select

        End If

        ' Preset 3 trace, when PresetEmpty(3) is True and the preset is neither hidden nor locked.
        ' The first two cases fail and the third matches, so Preset3NameL1 becomes read-only while
        ' Preset3ShowList stays enabled in the window text colour.
        If PNum = 3 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset3NameL1.Text = PresetNameL1Text(3)
            Preset3NameL2.Text = PresetNameL2AutoText(3)
            Preset3ShowList.Text = PresetShowText(3)
            Preset3Chem.Text = PresetChem4(3)

            'Process field colors and readonly status
            Select Case True

                ' Only text equal to "Hide" produces the red style. Any other show text goes on to
                ' the lock test.
                Case Preset3ShowList.Text = "Hide"

                    Preset3ShowList.ForeColor = Color.Red
                    Preset3NameL1.ReadOnly = True
                    Preset3ShowList.Enabled = True

                Case LoadLockPresetVal(3) <> 0

                    Preset3ShowList.ForeColor = SystemColors.WindowText
                    Preset3NameL1.ReadOnly = True
                    Preset3ShowList.Enabled = False

                Case PresetEmpty(3)

                    Preset3ShowList.ForeColor = SystemColors.WindowText
                    Preset3NameL1.ReadOnly = True
                    Preset3ShowList.Enabled = True

                Case Else

                    Preset3ShowList.ForeColor = SystemColors.WindowText
                    Preset3NameL1.ReadOnly = False
                    Preset3ShowList.Enabled = True

            End Select

        End If

        ' With ForceAll True every block's test passes regardless of PNum, so preset 4 is
        ' refreshed here even when PNum is, say, 1. The blocks run in ascending order, and each
        ' one writes only its own row's controls.
        If PNum = 4 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset4NameL1.Text = PresetNameL1Text(4)
            Preset4NameL2.Text = PresetNameL2AutoText(4)
            Preset4ShowList.Text = PresetShowText(4)
            Preset4Chem.Text = PresetChem4(4)

            'Process field colors and readonly status
            Select Case True

                Case Preset4ShowList.Text = "Hide"

                    Preset4ShowList.ForeColor = Color.Red
                    Preset4NameL1.ReadOnly = True
                    Preset4ShowList.Enabled = True

                ' Because the lock test comes after the Hide test, a lock greys the show list only
                ' for presets that are not hidden.
                Case LoadLockPresetVal(4) <> 0

                    Preset4ShowList.ForeColor = SystemColors.WindowText
                    Preset4NameL1.ReadOnly = True
                    Preset4ShowList.Enabled = False

                Case PresetEmpty(4)

                    Preset4ShowList.ForeColor = SystemColors.WindowText
                    Preset4NameL1.ReadOnly = True
                    Preset4ShowList.Enabled = True

                Case Else

                    Preset4ShowList.ForeColor = SystemColors.WindowText
                    Preset4NameL1.ReadOnly = False
                    Preset4ShowList.Enabled = True

            End Select

        End If

        ' Preset 5 uses the four-way rule: Hide gives red text and a read-only name; a nonzero
        ' lock gives a disabled show list; PresetEmpty gives a read-only name; anything else gives
        ' an editable name. DevMode plays no part in this row.
        If PNum = 5 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset5NameL1.Text = PresetNameL1Text(5)
            Preset5NameL2.Text = PresetNameL2AutoText(5)
            Preset5ShowList.Text = PresetShowText(5)
            Preset5Chem.Text = PresetChem4(5)

            'Process field colors and readonly status
            Select Case True

                Case Preset5ShowList.Text = "Hide"

                    Preset5ShowList.ForeColor = Color.Red
                    Preset5NameL1.ReadOnly = True
                    Preset5ShowList.Enabled = True

                ' A locked preset 5 keeps the window text colour but loses both the writable name
                ' and the usable show list.
                Case LoadLockPresetVal(5) <> 0

                    Preset5ShowList.ForeColor = SystemColors.WindowText
                    Preset5NameL1.ReadOnly = True
                    Preset5ShowList.Enabled = False

                Case PresetEmpty(5)

                    Preset5ShowList.ForeColor = SystemColors.WindowText
                    Preset5NameL1.ReadOnly = True
                    Preset5ShowList.Enabled = True

                Case Else

                    Preset5ShowList.ForeColor = SystemColors.WindowText
                    Preset5NameL1.ReadOnly = False
                    Preset5ShowList.Enabled = True

            End Select

        End If

        ' Preset 6 trace, with show text "Hide" and LoadLockPresetVal(6) equal to 1. The first
        ' case matches before the lock is examined, so the list stays enabled and red, and the
        ' lock has no visible effect on this row.
        If PNum = 6 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset6NameL1.Text = PresetNameL1Text(6)
            Preset6NameL2.Text = PresetNameL2AutoText(6)
            Preset6ShowList.Text = PresetShowText(6)
            Preset6Chem.Text = PresetChem4(6)

            'Process field colors and readonly status
            Select Case True

                ' Tested first, so a hidden row is always red no matter what its lock or empty
                ' flags hold.
                Case Preset6ShowList.Text = "Hide"

                    Preset6ShowList.ForeColor = Color.Red
                    Preset6NameL1.ReadOnly = True
                    Preset6ShowList.Enabled = True

                Case LoadLockPresetVal(6) <> 0

                    Preset6ShowList.ForeColor = SystemColors.WindowText
                    Preset6NameL1.ReadOnly = True
                    Preset6ShowList.Enabled = False

                Case PresetEmpty(6)

                    Preset6ShowList.ForeColor = SystemColors.WindowText
                    Preset6NameL1.ReadOnly = True
                    Preset6ShowList.Enabled = True

                Case Else

                    Preset6ShowList.ForeColor = SystemColors.WindowText
                    Preset6NameL1.ReadOnly = False
                    Preset6ShowList.Enabled = True

            End Select

        End If

        ' Preset 7. A call with PNum 7 refreshes exactly this one row. It writes one log line made
        ' of "UpdatePresetNames 7 ", the elapsed milliseconds and "mS", for example
        ' "UpdatePresetNames 7 3mS".
        If PNum = 7 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset7NameL1.Text = PresetNameL1Text(7)
            Preset7NameL2.Text = PresetNameL2AutoText(7)
            Preset7ShowList.Text = PresetShowText(7)
            Preset7Chem.Text = PresetChem4(7)

            'Process field colors and readonly status
            Select Case True

                Case Preset7ShowList.Text = "Hide"

                    Preset7ShowList.ForeColor = Color.Red
                    Preset7NameL1.ReadOnly = True
                    Preset7ShowList.Enabled = True

                ' The lock value is read only when the show text is not "Hide"; the Select stops
                ' at the first matching case.
                Case LoadLockPresetVal(7) <> 0

                    Preset7ShowList.ForeColor = SystemColors.WindowText
                    Preset7NameL1.ReadOnly = True
                    Preset7ShowList.Enabled = False

                Case PresetEmpty(7)

                    Preset7ShowList.ForeColor = SystemColors.WindowText
                    Preset7NameL1.ReadOnly = True
                    Preset7ShowList.Enabled = True

                Case Else

                    Preset7ShowList.ForeColor = SystemColors.WindowText
                    Preset7NameL1.ReadOnly = False
                    Preset7ShowList.Enabled = True

            End Select

        End If

        ' Preset 8. The first name box is made writable only in the Case Else at the end of this
        ' block; the other three cases all set it read-only.
        If PNum = 8 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset8NameL1.Text = PresetNameL1Text(8)
            Preset8NameL2.Text = PresetNameL2AutoText(8)
            Preset8ShowList.Text = PresetShowText(8)
            Preset8Chem.Text = PresetChem4(8)

            'Process field colors and readonly status
            Select Case True

                Case Preset8ShowList.Text = "Hide"

                    Preset8ShowList.ForeColor = Color.Red
                    Preset8NameL1.ReadOnly = True
                    Preset8ShowList.Enabled = True

                Case LoadLockPresetVal(8) <> 0

                    Preset8ShowList.ForeColor = SystemColors.WindowText
                    Preset8NameL1.ReadOnly = True
                    Preset8ShowList.Enabled = False

                Case PresetEmpty(8)

                    Preset8ShowList.ForeColor = SystemColors.WindowText
                    Preset8NameL1.ReadOnly = True
                    Preset8ShowList.Enabled = True

                Case Else

                    Preset8ShowList.ForeColor = SystemColors.WindowText
                    Preset8NameL1.ReadOnly = False
                    Preset8ShowList.Enabled = True

            End Select

        End If

        ' Preset 9. A preset that is not hidden, not locked and not empty falls through to Case
        ' Else, so Preset9NameL1.ReadOnly becomes False and a name can be typed into it.
        If PNum = 9 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset9NameL1.Text = PresetNameL1Text(9)
            Preset9NameL2.Text = PresetNameL2AutoText(9)
            Preset9ShowList.Text = PresetShowText(9)
            Preset9Chem.Text = PresetChem4(9)

            'Process field colors and readonly status
            Select Case True

                Case Preset9ShowList.Text = "Hide"

                    Preset9ShowList.ForeColor = Color.Red
                    Preset9NameL1.ReadOnly = True
                    Preset9ShowList.Enabled = True

                Case LoadLockPresetVal(9) <> 0

                    Preset9ShowList.ForeColor = SystemColors.WindowText
                    Preset9NameL1.ReadOnly = True
                    Preset9ShowList.Enabled = False

                ' PresetEmpty(9) is consulted only after the Hide and lock tests have failed, so
                ' an empty preset that is also locked shows the locked styling instead.
                Case PresetEmpty(9)

                    Preset9ShowList.ForeColor = SystemColors.WindowText
                    Preset9NameL1.ReadOnly = True
                    Preset9ShowList.Enabled = True

                Case Else

                    Preset9ShowList.ForeColor = SystemColors.WindowText
                    Preset9NameL1.ReadOnly = False
                    Preset9ShowList.Enabled = True

            End Select

        End If

        ' Preset 10. The index 10 is written literally in each call and lookup, so if this row is
        ' renumbered, the control group, the PNum test and each index must change together.
        If PNum = 10 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset10NameL1.Text = PresetNameL1Text(10)
            Preset10NameL2.Text = PresetNameL2AutoText(10)
            Preset10ShowList.Text = PresetShowText(10)
            Preset10Chem.Text = PresetChem4(10)

            'Process field colors and readonly status
            Select Case True

                Case Preset10ShowList.Text = "Hide"

                    Preset10ShowList.ForeColor = Color.Red
                    Preset10NameL1.ReadOnly = True
                    Preset10ShowList.Enabled = True

                ' Locking disables the whole Preset10ShowList control, so its selection cannot be
                ' changed while LoadLockPresetVal(10) is nonzero.
                Case LoadLockPresetVal(10) <> 0

                    Preset10ShowList.ForeColor = SystemColors.WindowText
                    Preset10NameL1.ReadOnly = True
                    Preset10ShowList.Enabled = False

                Case PresetEmpty(10)

                    Preset10ShowList.ForeColor = SystemColors.WindowText
                    Preset10NameL1.ReadOnly = True
                    Preset10ShowList.Enabled = True

                Case Else

                    Preset10ShowList.ForeColor = SystemColors.WindowText
                    Preset10NameL1.ReadOnly = False
                    Preset10ShowList.Enabled = True

            End Select

        End If

        ' Preset 11. The four text fields are filled before any case is chosen, so even a hidden
        ' or locked preset always shows its current names and chemistry text.
        If PNum = 11 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset11NameL1.Text = PresetNameL1Text(11)
            Preset11NameL2.Text = PresetNameL2AutoText(11)
            Preset11ShowList.Text = PresetShowText(11)
            Preset11Chem.Text = PresetChem4(11)

            'Process field colors and readonly status
            Select Case True

                Case Preset11ShowList.Text = "Hide"

                    Preset11ShowList.ForeColor = Color.Red
                    Preset11NameL1.ReadOnly = True
                    Preset11ShowList.Enabled = True

                Case LoadLockPresetVal(11) <> 0

                    Preset11ShowList.ForeColor = SystemColors.WindowText
                    Preset11NameL1.ReadOnly = True
                    Preset11ShowList.Enabled = False

                Case PresetEmpty(11)

                    Preset11ShowList.ForeColor = SystemColors.WindowText
                    Preset11NameL1.ReadOnly = True
                    Preset11ShowList.Enabled = True

                Case Else

                    Preset11ShowList.ForeColor = SystemColors.WindowText
                    Preset11NameL1.ReadOnly = False
                    Preset11ShowList.Enabled = True

            End Select

        End If

        ' Preset 12. The colour, ReadOnly and Enabled values are all reassigned in every case, so
        ' nothing carries over from whichever case applied on the previous refresh.
        If PNum = 12 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset12NameL1.Text = PresetNameL1Text(12)
            Preset12NameL2.Text = PresetNameL2AutoText(12)
            Preset12ShowList.Text = PresetShowText(12)
            Preset12Chem.Text = PresetChem4(12)

            'Process field colors and readonly status
            Select Case True

                ' A hidden preset 12 is red and read-only, but its list remains enabled so it can
                ' be shown again.
                Case Preset12ShowList.Text = "Hide"

                    Preset12ShowList.ForeColor = Color.Red
                    Preset12NameL1.ReadOnly = True
                    Preset12ShowList.Enabled = True

                Case LoadLockPresetVal(12) <> 0

                    Preset12ShowList.ForeColor = SystemColors.WindowText
                    Preset12NameL1.ReadOnly = True
                    Preset12ShowList.Enabled = False

                Case PresetEmpty(12)

                    Preset12ShowList.ForeColor = SystemColors.WindowText
                    Preset12NameL1.ReadOnly = True
                    Preset12ShowList.Enabled = True

                Case Else

                    Preset12ShowList.ForeColor = SystemColors.WindowText
                    Preset12NameL1.ReadOnly = False
                    Preset12ShowList.Enabled = True

            End Select

        End If

        ' Preset 13. Only the first name line ever has its ReadOnly value changed; the second name
        ' line, show list text and chemistry text get no such change in any case.
        If PNum = 13 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset13NameL1.Text = PresetNameL1Text(13)
            Preset13NameL2.Text = PresetNameL2AutoText(13)
            Preset13ShowList.Text = PresetShowText(13)
            Preset13Chem.Text = PresetChem4(13)

            'Process field colors and readonly status
            Select Case True

                Case Preset13ShowList.Text = "Hide"

                    Preset13ShowList.ForeColor = Color.Red
                    Preset13NameL1.ReadOnly = True
                    Preset13ShowList.Enabled = True

                Case LoadLockPresetVal(13) <> 0

                    Preset13ShowList.ForeColor = SystemColors.WindowText
                    Preset13NameL1.ReadOnly = True
                    Preset13ShowList.Enabled = False

                Case PresetEmpty(13)

                    Preset13ShowList.ForeColor = SystemColors.WindowText
                    Preset13NameL1.ReadOnly = True
                    Preset13ShowList.Enabled = True

                Case Else

                    Preset13ShowList.ForeColor = SystemColors.WindowText
                    Preset13NameL1.ReadOnly = False
                    Preset13ShowList.Enabled = True

            End Select

        End If

        ' Preset 14 trace, with LoadLockPresetVal(14) equal to 0, PresetEmpty(14) False and show
        ' text other than "Hide". All three tests fail, and Case Else makes the name editable with
        ' a normal-coloured, enabled list.
        If PNum = 14 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset14NameL1.Text = PresetNameL1Text(14)
            Preset14NameL2.Text = PresetNameL2AutoText(14)
            Preset14ShowList.Text = PresetShowText(14)
            Preset14Chem.Text = PresetChem4(14)

            'Process field colors and readonly status
            Select Case True

                Case Preset14ShowList.Text = "Hide"

                    Preset14ShowList.ForeColor = Color.Red
                    Preset14NameL1.ReadOnly = True
                    Preset14ShowList.Enabled = True

                Case LoadLockPresetVal(14) <> 0

                    Preset14ShowList.ForeColor = SystemColors.WindowText
                    Preset14NameL1.ReadOnly = True
                    Preset14ShowList.Enabled = False

                Case PresetEmpty(14)

                    Preset14ShowList.ForeColor = SystemColors.WindowText
                    Preset14NameL1.ReadOnly = True
                    Preset14ShowList.Enabled = True

                Case Else

                    Preset14ShowList.ForeColor = SystemColors.WindowText
                    Preset14NameL1.ReadOnly = False
                    Preset14ShowList.Enabled = True

            End Select

        End If

        ' Preset 15, same priority as the rows before it. If this row is hidden, its red style
        ' stays until a later refresh finds some other show text.
        If PNum = 15 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset15NameL1.Text = PresetNameL1Text(15)
            Preset15NameL2.Text = PresetNameL2AutoText(15)
            Preset15ShowList.Text = PresetShowText(15)
            Preset15Chem.Text = PresetChem4(15)

            'Process field colors and readonly status
            Select Case True

                Case Preset15ShowList.Text = "Hide"

                    Preset15ShowList.ForeColor = Color.Red
                    Preset15NameL1.ReadOnly = True
                    Preset15ShowList.Enabled = True

                Case LoadLockPresetVal(15) <> 0

                    Preset15ShowList.ForeColor = SystemColors.WindowText
                    Preset15NameL1.ReadOnly = True
                    Preset15ShowList.Enabled = False

                Case PresetEmpty(15)

                    Preset15ShowList.ForeColor = SystemColors.WindowText
                    Preset15NameL1.ReadOnly = True
                    Preset15ShowList.Enabled = True

                Case Else

                    Preset15ShowList.ForeColor = SystemColors.WindowText
                    Preset15NameL1.ReadOnly = False
                    Preset15ShowList.Enabled = True

            End Select

        End If

        ' Preset 16. A PNum of 16 with ForceAll False causes this block alone to change any
        ' control.
        If PNum = 16 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset16NameL1.Text = PresetNameL1Text(16)
            Preset16NameL2.Text = PresetNameL2AutoText(16)
            Preset16ShowList.Text = PresetShowText(16)
            Preset16Chem.Text = PresetChem4(16)

            'Process field colors and readonly status
            Select Case True

                Case Preset16ShowList.Text = "Hide"

                    Preset16ShowList.ForeColor = Color.Red
                    Preset16NameL1.ReadOnly = True
                    Preset16ShowList.Enabled = True

                Case LoadLockPresetVal(16) <> 0

                    Preset16ShowList.ForeColor = SystemColors.WindowText
                    Preset16NameL1.ReadOnly = True
                    Preset16ShowList.Enabled = False

                Case PresetEmpty(16)

                    Preset16ShowList.ForeColor = SystemColors.WindowText
                    Preset16NameL1.ReadOnly = True
                    Preset16ShowList.Enabled = True

                Case Else

                    Preset16ShowList.ForeColor = SystemColors.WindowText
                    Preset16NameL1.ReadOnly = False
                    Preset16ShowList.Enabled = True

            End Select

        End If

        ' Preset 17. Trace, when the preset is empty and LoadLockPresetVal(17) is nonzero: the
        ' lock case is reached first, so the list is disabled, even though an empty, unlocked
        ' preset would keep it enabled.
        If PNum = 17 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset17NameL1.Text = PresetNameL1Text(17)
            Preset17NameL2.Text = PresetNameL2AutoText(17)
            Preset17ShowList.Text = PresetShowText(17)
            Preset17Chem.Text = PresetChem4(17)

            'Process field colors and readonly status
            Select Case True

                Case Preset17ShowList.Text = "Hide"

                    Preset17ShowList.ForeColor = Color.Red
                    Preset17NameL1.ReadOnly = True
                    Preset17ShowList.Enabled = True

                Case LoadLockPresetVal(17) <> 0

                    Preset17ShowList.ForeColor = SystemColors.WindowText
                    Preset17NameL1.ReadOnly = True
                    Preset17ShowList.Enabled = False

                Case PresetEmpty(17)

                    Preset17ShowList.ForeColor = SystemColors.WindowText
                    Preset17NameL1.ReadOnly = True
                    Preset17ShowList.Enabled = True

                Case Else

                    Preset17ShowList.ForeColor = SystemColors.WindowText
                    Preset17NameL1.ReadOnly = False
                    Preset17ShowList.Enabled = True

            End Select

        End If

        ' Preset 18 follows the same rule order; the index passed to each lookup is 18.
        If PNum = 18 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset18NameL1.Text = PresetNameL1Text(18)
            Preset18NameL2.Text = PresetNameL2AutoText(18)
            Preset18ShowList.Text = PresetShowText(18)
            Preset18Chem.Text = PresetChem4(18)

            'Process field colors and readonly status
            Select Case True

                Case Preset18ShowList.Text = "Hide"

                    Preset18ShowList.ForeColor = Color.Red
                    Preset18NameL1.ReadOnly = True
                    Preset18ShowList.Enabled = True

                ' A nonzero lock on preset 18 leaves the show list disabled and the text colour at
                ' window text.
                Case LoadLockPresetVal(18) <> 0

                    Preset18ShowList.ForeColor = SystemColors.WindowText
                    Preset18NameL1.ReadOnly = True
                    Preset18ShowList.Enabled = False

                Case PresetEmpty(18)

                    Preset18ShowList.ForeColor = SystemColors.WindowText
                    Preset18NameL1.ReadOnly = True
                    Preset18ShowList.Enabled = True

                Case Else

                    Preset18ShowList.ForeColor = SystemColors.WindowText
                    Preset18NameL1.ReadOnly = False
                    Preset18ShowList.Enabled = True

            End Select

        End If

        ' Preset 19. With ForceAll True this block runs after presets 1 to 18 have been written,
        ' but the result does not depend on that order, because each block reads and writes only
        ' its own row.
        If PNum = 19 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset19NameL1.Text = PresetNameL1Text(19)
            Preset19NameL2.Text = PresetNameL2AutoText(19)
            Preset19ShowList.Text = PresetShowText(19)
            Preset19Chem.Text = PresetChem4(19)

            'Process field colors and readonly status
            Select Case True

                Case Preset19ShowList.Text = "Hide"

                    Preset19ShowList.ForeColor = Color.Red
                    Preset19NameL1.ReadOnly = True
                    Preset19ShowList.Enabled = True

                Case LoadLockPresetVal(19) <> 0

                    Preset19ShowList.ForeColor = SystemColors.WindowText
                    Preset19NameL1.ReadOnly = True
                    Preset19ShowList.Enabled = False

                Case PresetEmpty(19)

                    Preset19ShowList.ForeColor = SystemColors.WindowText
                    Preset19NameL1.ReadOnly = True
                    Preset19ShowList.Enabled = True

                Case Else

                    Preset19ShowList.ForeColor = SystemColors.WindowText
                    Preset19NameL1.ReadOnly = False
                    Preset19ShowList.Enabled = True

            End Select

        End If

        ' Preset 20. Trace for a hidden, empty preset: "Hide" is tested before PresetEmpty(20), so
        ' the row is red with an enabled list, not the empty styling.
        If PNum = 20 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset20NameL1.Text = PresetNameL1Text(20)
            Preset20NameL2.Text = PresetNameL2AutoText(20)
            Preset20ShowList.Text = PresetShowText(20)
            Preset20Chem.Text = PresetChem4(20)

            'Process field colors and readonly status
            Select Case True

                Case Preset20ShowList.Text = "Hide"

                    Preset20ShowList.ForeColor = Color.Red
                    Preset20NameL1.ReadOnly = True
                    Preset20ShowList.Enabled = True

                Case LoadLockPresetVal(20) <> 0

                    Preset20ShowList.ForeColor = SystemColors.WindowText
                    Preset20NameL1.ReadOnly = True
                    Preset20ShowList.Enabled = False

                Case PresetEmpty(20)

                    Preset20ShowList.ForeColor = SystemColors.WindowText
                    Preset20NameL1.ReadOnly = True
                    Preset20ShowList.Enabled = True

                Case Else

                    Preset20ShowList.ForeColor = SystemColors.WindowText
                    Preset20NameL1.ReadOnly = False
                    Preset20ShowList.Enabled = True

            End Select

        End If

        ' Preset 21, handled like the other first-group rows; developer mode does not alter it.
        If PNum = 21 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset21NameL1.Text = PresetNameL1Text(21)
            Preset21NameL2.Text = PresetNameL2AutoText(21)
            Preset21ShowList.Text = PresetShowText(21)
            Preset21Chem.Text = PresetChem4(21)

            'Process field colors and readonly status
            Select Case True

                Case Preset21ShowList.Text = "Hide"

                    Preset21ShowList.ForeColor = Color.Red
                    Preset21NameL1.ReadOnly = True
                    Preset21ShowList.Enabled = True

                Case LoadLockPresetVal(21) <> 0

                    Preset21ShowList.ForeColor = SystemColors.WindowText
                    Preset21NameL1.ReadOnly = True
                    Preset21ShowList.Enabled = False

                Case PresetEmpty(21)

                    Preset21ShowList.ForeColor = SystemColors.WindowText
                    Preset21NameL1.ReadOnly = True
                    Preset21ShowList.Enabled = True

                Case Else

                    Preset21ShowList.ForeColor = SystemColors.WindowText
                    Preset21NameL1.ReadOnly = False
                    Preset21ShowList.Enabled = True

            End Select

        End If

        ' Preset 22. The text box and show list are updated together, so the row's name and its
        ' show state always come from the same refresh.
        If PNum = 22 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset22NameL1.Text = PresetNameL1Text(22)
            Preset22NameL2.Text = PresetNameL2AutoText(22)
            Preset22ShowList.Text = PresetShowText(22)
            Preset22Chem.Text = PresetChem4(22)

            'Process field colors and readonly status
            Select Case True

                Case Preset22ShowList.Text = "Hide"

                    Preset22ShowList.ForeColor = Color.Red
                    Preset22NameL1.ReadOnly = True
                    Preset22ShowList.Enabled = True

                Case LoadLockPresetVal(22) <> 0

                    Preset22ShowList.ForeColor = SystemColors.WindowText
                    Preset22NameL1.ReadOnly = True
                    Preset22ShowList.Enabled = False

                Case PresetEmpty(22)

                    Preset22ShowList.ForeColor = SystemColors.WindowText
                    Preset22NameL1.ReadOnly = True
                    Preset22ShowList.Enabled = True

                Case Else

                    Preset22ShowList.ForeColor = SystemColors.WindowText
                    Preset22NameL1.ReadOnly = False
                    Preset22ShowList.Enabled = True

            End Select

        End If

        ' Preset 23. Only Case Else gives a writable name, so a preset must be visible, unlocked
        ' and not empty to be renamed here.
        If PNum = 23 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset23NameL1.Text = PresetNameL1Text(23)
            Preset23NameL2.Text = PresetNameL2AutoText(23)
            Preset23ShowList.Text = PresetShowText(23)
            Preset23Chem.Text = PresetChem4(23)

            'Process field colors and readonly status
            Select Case True

                Case Preset23ShowList.Text = "Hide"

                    Preset23ShowList.ForeColor = Color.Red
                    Preset23NameL1.ReadOnly = True
                    Preset23ShowList.Enabled = True

                Case LoadLockPresetVal(23) <> 0

                    Preset23ShowList.ForeColor = SystemColors.WindowText
                    Preset23NameL1.ReadOnly = True
                    Preset23ShowList.Enabled = False

                Case PresetEmpty(23)

                    Preset23ShowList.ForeColor = SystemColors.WindowText
                    Preset23NameL1.ReadOnly = True
                    Preset23ShowList.Enabled = True

                Case Else

                    Preset23ShowList.ForeColor = SystemColors.WindowText
                    Preset23NameL1.ReadOnly = False
                    Preset23ShowList.Enabled = True

            End Select

        End If

        ' Preset 24, same four cases with index 24.
        If PNum = 24 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset24NameL1.Text = PresetNameL1Text(24)
            Preset24NameL2.Text = PresetNameL2AutoText(24)
            Preset24ShowList.Text = PresetShowText(24)
            Preset24Chem.Text = PresetChem4(24)

            'Process field colors and readonly status
            Select Case True

                Case Preset24ShowList.Text = "Hide"

                    Preset24ShowList.ForeColor = Color.Red
                    Preset24NameL1.ReadOnly = True
                    Preset24ShowList.Enabled = True

                Case LoadLockPresetVal(24) <> 0

                    Preset24ShowList.ForeColor = SystemColors.WindowText
                    Preset24NameL1.ReadOnly = True
                    Preset24ShowList.Enabled = False

                Case PresetEmpty(24)

                    Preset24ShowList.ForeColor = SystemColors.WindowText
                    Preset24NameL1.ReadOnly = True
                    Preset24ShowList.Enabled = True

                Case Else

                    Preset24ShowList.ForeColor = SystemColors.WindowText
                    Preset24NameL1.ReadOnly = False
                    Preset24ShowList.Enabled = True

            End Select

        End If

        ' Preset 25 is the last row that ignores developer mode. From the next block on, DevMode
        ' decides whether anything on a row can be edited.
        If PNum = 25 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            Preset25NameL1.Text = PresetNameL1Text(25)
            Preset25NameL2.Text = PresetNameL2AutoText(25)
            Preset25ShowList.Text = PresetShowText(25)
            Preset25Chem.Text = PresetChem4(25)

            'Process field colors and readonly status
            Select Case True

                Case Preset25ShowList.Text = "Hide"

                    Preset25ShowList.ForeColor = Color.Red
                    Preset25NameL1.ReadOnly = True
                    Preset25ShowList.Enabled = True

                Case LoadLockPresetVal(25) <> 0

                    Preset25ShowList.ForeColor = SystemColors.WindowText
                    Preset25NameL1.ReadOnly = True
                    Preset25ShowList.Enabled = False

                Case PresetEmpty(25)

                    Preset25ShowList.ForeColor = SystemColors.WindowText
                    Preset25NameL1.ReadOnly = True
                    Preset25ShowList.Enabled = True

                Case Else

                    Preset25ShowList.ForeColor = SystemColors.WindowText
                    Preset25NameL1.ReadOnly = False
                    Preset25ShowList.Enabled = True

            End Select

        End If

        ' First T-numbered row: the PresetT1 controls show preset index 26, and the later T groups
        ' count upward from here, so PresetT10 reads index 35. These rows add a developer-mode
        ' gate and test the displayed "Empty" text instead of calling PresetEmpty.
        If PNum = 26 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT1NameL1.Text = PresetNameL1Text(26)
            ' As in the first group, the automatic second name line is refilled on every refresh,
            ' whether or not the row is editable.
            PresetT1NameL2.Text = PresetNameL2AutoText(26)
            PresetT1ShowList.Text = PresetShowText(26)
            PresetT1Chem.Text = PresetChem4(26)

            ' In developer mode the PresetNumT1 control shows the north-south sizing cursor;
            ' otherwise it is reset to the default cursor. So after developer mode is turned off,
            ' a refresh restores the ordinary cursor.
            If DevMode = True Then PresetNumT1.Cursor = Cursors.SizeNS Else PresetNumT1.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                ' The lock-out case comes first here, unlike rows 1 to 25. When DevMode is False
                ' this row is always disabled and read-only, and even a "Hide" preset is drawn in
                ' the window text colour, not red. Or evaluates all three operands, so
                ' LoadLockPresetVal(26) is read even when DevMode is False. The "Empty" test reads
                ' the text just copied from PresetShowText(26).
                Case PresetT1ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(26) <> 0

                    PresetT1ShowList.ForeColor = SystemColors.WindowText
                    PresetT1NameL1.ReadOnly = True
                    PresetT1ShowList.Enabled = False

                ' Reached only in developer mode with a preset that is unlocked and not "Empty". A
                ' hidden preset is then red with a read-only name but a usable show list.
                Case PresetT1ShowList.Text = "Hide"

                    PresetT1ShowList.ForeColor = Color.Red
                    PresetT1NameL1.ReadOnly = True
                    PresetT1ShowList.Enabled = True

                ' The only case where a T row's name becomes writable: developer mode on, not
                ' locked, and show text neither "Empty" nor "Hide".
                Case Else

                    PresetT1ShowList.ForeColor = SystemColors.WindowText
                    PresetT1NameL1.ReadOnly = False
                    PresetT1ShowList.Enabled = True

            End Select

        End If

        ' PresetT2 row, preset index 27, with the same developer-mode-first rules. Trace: DevMode
        ' True, show text neither "Empty" nor "Hide", and LoadLockPresetVal(27) equal to 0. The
        ' first two cases fail and Case Else leaves the name editable.
        If PNum = 27 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT2NameL1.Text = PresetNameL1Text(27)
            PresetT2NameL2.Text = PresetNameL2AutoText(27)
            PresetT2ShowList.Text = PresetShowText(27)
            PresetT2Chem.Text = PresetChem4(27)

            ' The cursor is set before the Select and does not depend on which case applies, so a
            ' locked or empty row still shows the sizing cursor in developer mode.
            If DevMode = True Then PresetNumT2.Cursor = Cursors.SizeNS Else PresetNumT2.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                ' Empty, locked and non-developer rows all share this styling, so on screen they
                ' cannot be told apart by colour or enabled state.
                Case PresetT2ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(27) <> 0

                    PresetT2ShowList.ForeColor = SystemColors.WindowText
                    PresetT2NameL1.ReadOnly = True
                    PresetT2ShowList.Enabled = False

                Case PresetT2ShowList.Text = "Hide"

                    PresetT2ShowList.ForeColor = Color.Red
                    PresetT2NameL1.ReadOnly = True
                    PresetT2ShowList.Enabled = True

                Case Else

                    PresetT2ShowList.ForeColor = SystemColors.WindowText
                    PresetT2NameL1.ReadOnly = False
                    PresetT2ShowList.Enabled = True

            End Select

        End If

        ' PresetT3 row, index 28. Trace with DevMode False: the first case matches because of the
        ' DevMode term alone, so PresetT3ShowList is disabled and PresetT3NameL1 is read-only
        ' whatever the preset holds.
        If PNum = 28 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT3NameL1.Text = PresetNameL1Text(28)
            PresetT3NameL2.Text = PresetNameL2AutoText(28)
            PresetT3ShowList.Text = PresetShowText(28)
            PresetT3Chem.Text = PresetChem4(28)

            If DevMode = True Then PresetNumT3.Cursor = Cursors.SizeNS Else PresetNumT3.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT3ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(28) <> 0

                    PresetT3ShowList.ForeColor = SystemColors.WindowText
                    PresetT3NameL1.ReadOnly = True
                    PresetT3ShowList.Enabled = False

                Case PresetT3ShowList.Text = "Hide"

                    PresetT3ShowList.ForeColor = Color.Red
                    PresetT3NameL1.ReadOnly = True
                    PresetT3ShowList.Enabled = True

                Case Else

                    PresetT3ShowList.ForeColor = SystemColors.WindowText
                    PresetT3NameL1.ReadOnly = False
                    PresetT3ShowList.Enabled = True

            End Select

        End If

        ' PresetT4 row, index 29. A locked preset and an "Empty" one land in the same first case
        ' and look identical: window text colour, read-only name and disabled list.
        If PNum = 29 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT4NameL1.Text = PresetNameL1Text(29)
            PresetT4NameL2.Text = PresetNameL2AutoText(29)
            PresetT4ShowList.Text = PresetShowText(29)
            PresetT4Chem.Text = PresetChem4(29)

            If DevMode = True Then PresetNumT4.Cursor = Cursors.SizeNS Else PresetNumT4.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT4ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(29) <> 0

                    PresetT4ShowList.ForeColor = SystemColors.WindowText
                    PresetT4NameL1.ReadOnly = True
                    PresetT4ShowList.Enabled = False

                Case PresetT4ShowList.Text = "Hide"

                    PresetT4ShowList.ForeColor = Color.Red
                    PresetT4NameL1.ReadOnly = True
                    PresetT4ShowList.Enabled = True

                Case Else

                    PresetT4ShowList.ForeColor = SystemColors.WindowText
                    PresetT4NameL1.ReadOnly = False
                    PresetT4ShowList.Enabled = True

            End Select

        End If

        If PNum = 30 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT5NameL1.Text = PresetNameL1Text(TrickleTimeout1Val)
            PresetT5NameL2.Text = PresetNameL2AutoText(TrickleTimeout1Val)
            PresetT5ShowList.Text = PresetShowText(TrickleTimeout1Val)
            PresetT5Chem.Text = PresetChem4(TrickleTimeout1Val)

            ' A single-row call updates only this row's cursor. After the developer setting
            ' changes, only rows that are refreshed again pick up the new cursor.
            If DevMode = True Then PresetNumT5.Cursor = Cursors.SizeNS Else PresetNumT5.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT5ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(TrickleTimeout1Val) <> 0

                    PresetT5ShowList.ForeColor = SystemColors.WindowText
                    PresetT5NameL1.ReadOnly = True
                    PresetT5ShowList.Enabled = False

                ' As in the other T rows, the red style appears only once the lock-out case has
                ' failed, which requires developer mode to be on.
                Case PresetT5ShowList.Text = "Hide"

                    PresetT5ShowList.ForeColor = Color.Red
                    PresetT5NameL1.ReadOnly = True
                    PresetT5ShowList.Enabled = True

                Case Else

                    PresetT5ShowList.ForeColor = SystemColors.WindowText
                    PresetT5NameL1.ReadOnly = False
                    PresetT5ShowList.Enabled = True

            End Select

        End If

        ' PresetT6 row, index 31. Trace: DevMode True and show text "Empty". The first case
        ' matches on the text alone, so the list is disabled even in developer mode.
        If PNum = 31 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT6NameL1.Text = PresetNameL1Text(31)
            PresetT6NameL2.Text = PresetNameL2AutoText(31)
            PresetT6ShowList.Text = PresetShowText(31)
            PresetT6Chem.Text = PresetChem4(31)

            If DevMode = True Then PresetNumT6.Cursor = Cursors.SizeNS Else PresetNumT6.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT6ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(31) <> 0

                    PresetT6ShowList.ForeColor = SystemColors.WindowText
                    PresetT6NameL1.ReadOnly = True
                    PresetT6ShowList.Enabled = False

                Case PresetT6ShowList.Text = "Hide"

                    PresetT6ShowList.ForeColor = Color.Red
                    PresetT6NameL1.ReadOnly = True
                    PresetT6ShowList.Enabled = True

                Case Else

                    PresetT6ShowList.ForeColor = SystemColors.WindowText
                    PresetT6NameL1.ReadOnly = False
                    PresetT6ShowList.Enabled = True

            End Select

        End If

        ' PresetT7 row, index 32, with the same three-way rule: locked out, hidden, or editable.
        If PNum = 32 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT7NameL1.Text = PresetNameL1Text(32)
            PresetT7NameL2.Text = PresetNameL2AutoText(32)
            PresetT7ShowList.Text = PresetShowText(32)
            PresetT7Chem.Text = PresetChem4(32)

            If DevMode = True Then PresetNumT7.Cursor = Cursors.SizeNS Else PresetNumT7.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                ' With the lock value 0, developer mode on and show text not "Empty", this case
                ' fails, and the row goes on to the Hide test.
                Case PresetT7ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(32) <> 0

                    PresetT7ShowList.ForeColor = SystemColors.WindowText
                    PresetT7NameL1.ReadOnly = True
                    PresetT7ShowList.Enabled = False

                Case PresetT7ShowList.Text = "Hide"

                    PresetT7ShowList.ForeColor = Color.Red
                    PresetT7NameL1.ReadOnly = True
                    PresetT7ShowList.Enabled = True

                Case Else

                    PresetT7ShowList.ForeColor = SystemColors.WindowText
                    PresetT7NameL1.ReadOnly = False
                    PresetT7ShowList.Enabled = True

            End Select

        End If

        ' PresetT8 row, index 33. When DevMode is True and LoadLockPresetVal(33) is nonzero, the
        ' first case still applies, so a lock overrides developer mode.
        If PNum = 33 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT8NameL1.Text = PresetNameL1Text(33)
            PresetT8NameL2.Text = PresetNameL2AutoText(33)
            PresetT8ShowList.Text = PresetShowText(33)
            PresetT8Chem.Text = PresetChem4(33)

            If DevMode = True Then PresetNumT8.Cursor = Cursors.SizeNS Else PresetNumT8.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT8ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(33) <> 0

                    PresetT8ShowList.ForeColor = SystemColors.WindowText
                    PresetT8NameL1.ReadOnly = True
                    PresetT8ShowList.Enabled = False

                Case PresetT8ShowList.Text = "Hide"

                    PresetT8ShowList.ForeColor = Color.Red
                    PresetT8NameL1.ReadOnly = True
                    PresetT8ShowList.Enabled = True

                Case Else

                    PresetT8ShowList.ForeColor = SystemColors.WindowText
                    PresetT8NameL1.ReadOnly = False
                    PresetT8ShowList.Enabled = True

            End Select

        End If

        ' PresetT9 row, index 34. Its name box is writable only through Case Else, which needs all
        ' three lock-out conditions to be false and the text not "Hide".
        If PNum = 34 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT9NameL1.Text = PresetNameL1Text(34)
            PresetT9NameL2.Text = PresetNameL2AutoText(34)
            PresetT9ShowList.Text = PresetShowText(34)
            PresetT9Chem.Text = PresetChem4(34)

            If DevMode = True Then PresetNumT9.Cursor = Cursors.SizeNS Else PresetNumT9.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT9ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(34) <> 0

                    PresetT9ShowList.ForeColor = SystemColors.WindowText
                    PresetT9NameL1.ReadOnly = True
                    PresetT9ShowList.Enabled = False

                Case PresetT9ShowList.Text = "Hide"

                    PresetT9ShowList.ForeColor = Color.Red
                    PresetT9NameL1.ReadOnly = True
                    PresetT9ShowList.Enabled = True

                Case Else

                    PresetT9ShowList.ForeColor = SystemColors.WindowText
                    PresetT9NameL1.ReadOnly = False
                    PresetT9ShowList.Enabled = True

            End Select

        End If

        ' PresetT10 row, index 35. The four text fields are written whether or not the row ends up
        ' locked out, so a disabled row still shows current data.
        If PNum = 35 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT10NameL1.Text = PresetNameL1Text(35)
            PresetT10NameL2.Text = PresetNameL2AutoText(35)
            PresetT10ShowList.Text = PresetShowText(35)
            PresetT10Chem.Text = PresetChem4(35)

            If DevMode = True Then PresetNumT10.Cursor = Cursors.SizeNS Else PresetNumT10.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT10ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(35) <> 0

                    PresetT10ShowList.ForeColor = SystemColors.WindowText
                    PresetT10NameL1.ReadOnly = True
                    PresetT10ShowList.Enabled = False

                Case PresetT10ShowList.Text = "Hide"

                    PresetT10ShowList.ForeColor = Color.Red
                    PresetT10NameL1.ReadOnly = True
                    PresetT10ShowList.Enabled = True

                Case Else

                    PresetT10ShowList.ForeColor = SystemColors.WindowText
                    PresetT10NameL1.ReadOnly = False
                    PresetT10ShowList.Enabled = True

            End Select

        End If

        ' PresetT11 row, index 36.
        If PNum = 36 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT11NameL1.Text = PresetNameL1Text(36)
            PresetT11NameL2.Text = PresetNameL2AutoText(36)
            PresetT11ShowList.Text = PresetShowText(36)
            PresetT11Chem.Text = PresetChem4(36)

            If DevMode = True Then PresetNumT11.Cursor = Cursors.SizeNS Else PresetNumT11.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                ' The "Empty" comparison works on the display string returned by
                ' PresetShowText(36), so the outcome depends on that function returning exactly
                ' "Empty" for an empty preset.
                Case PresetT11ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(36) <> 0

                    PresetT11ShowList.ForeColor = SystemColors.WindowText
                    PresetT11NameL1.ReadOnly = True
                    PresetT11ShowList.Enabled = False

                Case PresetT11ShowList.Text = "Hide"

                    PresetT11ShowList.ForeColor = Color.Red
                    PresetT11NameL1.ReadOnly = True
                    PresetT11ShowList.Enabled = True

                Case Else

                    PresetT11ShowList.ForeColor = SystemColors.WindowText
                    PresetT11NameL1.ReadOnly = False
                    PresetT11ShowList.Enabled = True

            End Select

        End If



        If PNum = B5ChgAmpsRec Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT12NameL1.Text = PresetNameL1Text(37)
            PresetT12NameL2.Text = PresetNameL2AutoText(37)
            PresetT12ShowList.Text = PresetShowText(37)
            PresetT12Chem.Text = PresetChem4(37)

            ' Same cursor rule as every other T row, tied only to developer mode.
            If DevMode = True Then PresetNumT12.Cursor = Cursors.SizeNS Else PresetNumT12.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                ' Because Or does not short-circuit, the lock lookup for index 37 runs on every
                ' refresh of this row, even when the text already reads "Empty".
                Case PresetT12ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(37) <> 0

                    PresetT12ShowList.ForeColor = SystemColors.WindowText
                    PresetT12NameL1.ReadOnly = True
                    PresetT12ShowList.Enabled = False

                Case PresetT12ShowList.Text = "Hide"

                    PresetT12ShowList.ForeColor = Color.Red
                    PresetT12NameL1.ReadOnly = True
                    PresetT12ShowList.Enabled = True

                Case Else

                    PresetT12ShowList.ForeColor = SystemColors.WindowText
                    PresetT12NameL1.ReadOnly = False
                    PresetT12ShowList.Enabled = True

            End Select

        End If

        If PNum = BeepAtZero Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT13NameL1.Text = PresetNameL1Text(38)
            PresetT13NameL2.Text = PresetNameL2AutoText(38)
            PresetT13ShowList.Text = PresetShowText(38)
            PresetT13Chem.Text = PresetChem4(38)

            If DevMode = True Then PresetNumT13.Cursor = Cursors.SizeNS Else PresetNumT13.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                ' For index 38 the first case again decides alone whether the row is locked out;
                ' the Hide and Else cases are reached only in developer mode.
                Case PresetT13ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(38) <> 0

                    PresetT13ShowList.ForeColor = SystemColors.WindowText
                    PresetT13NameL1.ReadOnly = True
                    PresetT13ShowList.Enabled = False

                Case PresetT13ShowList.Text = "Hide"

                    PresetT13ShowList.ForeColor = Color.Red
                    PresetT13NameL1.ReadOnly = True
                    PresetT13ShowList.Enabled = True

                Case Else

                    PresetT13ShowList.ForeColor = SystemColors.WindowText
                    PresetT13NameL1.ReadOnly = False
                    PresetT13ShowList.Enabled = True

            End Select

        End If

        ' PresetT14 row, index 39. Trace: DevMode True, text "Hide", and LoadLockPresetVal(39)
        ' equal to 0. The first case fails and the second makes the list red and enabled with a
        ' read-only name.
        If PNum = 39 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT14NameL1.Text = PresetNameL1Text(39)
            PresetT14NameL2.Text = PresetNameL2AutoText(39)
            PresetT14ShowList.Text = PresetShowText(39)
            PresetT14Chem.Text = PresetChem4(39)

            If DevMode = True Then PresetNumT14.Cursor = Cursors.SizeNS Else PresetNumT14.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT14ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(39) <> 0

                    PresetT14ShowList.ForeColor = SystemColors.WindowText
                    PresetT14NameL1.ReadOnly = True
                    PresetT14ShowList.Enabled = False

                Case PresetT14ShowList.Text = "Hide"

                    PresetT14ShowList.ForeColor = Color.Red
                    PresetT14NameL1.ReadOnly = True
                    PresetT14ShowList.Enabled = True

                Case Else

                    PresetT14ShowList.ForeColor = SystemColors.WindowText
                    PresetT14NameL1.ReadOnly = False
                    PresetT14ShowList.Enabled = True

            End Select

        End If

        ' PresetT15 row, index 40, following the same order of checks.
        If PNum = 40 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT15NameL1.Text = PresetNameL1Text(40)
            PresetT15NameL2.Text = PresetNameL2AutoText(40)
            PresetT15ShowList.Text = PresetShowText(40)
            PresetT15Chem.Text = PresetChem4(40)

            If DevMode = True Then PresetNumT15.Cursor = Cursors.SizeNS Else PresetNumT15.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT15ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(40) <> 0

                    PresetT15ShowList.ForeColor = SystemColors.WindowText
                    PresetT15NameL1.ReadOnly = True
                    PresetT15ShowList.Enabled = False

                Case PresetT15ShowList.Text = "Hide"

                    PresetT15ShowList.ForeColor = Color.Red
                    PresetT15NameL1.ReadOnly = True
                    PresetT15ShowList.Enabled = True

                Case Else

                    PresetT15ShowList.ForeColor = SystemColors.WindowText
                    PresetT15NameL1.ReadOnly = False
                    PresetT15ShowList.Enabled = True

            End Select

        End If

        ' PresetT16 row, index 41. Turning developer mode off and refreshing this row makes it
        ' read-only and disabled on the next call.
        If PNum = 41 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT16NameL1.Text = PresetNameL1Text(41)
            PresetT16NameL2.Text = PresetNameL2AutoText(41)
            PresetT16ShowList.Text = PresetShowText(41)
            PresetT16Chem.Text = PresetChem4(41)

            If DevMode = True Then PresetNumT16.Cursor = Cursors.SizeNS Else PresetNumT16.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT16ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(41) <> 0

                    PresetT16ShowList.ForeColor = SystemColors.WindowText
                    PresetT16NameL1.ReadOnly = True
                    PresetT16ShowList.Enabled = False

                Case PresetT16ShowList.Text = "Hide"

                    PresetT16ShowList.ForeColor = Color.Red
                    PresetT16NameL1.ReadOnly = True
                    PresetT16ShowList.Enabled = True

                Case Else

                    PresetT16ShowList.ForeColor = SystemColors.WindowText
                    PresetT16NameL1.ReadOnly = False
                    PresetT16ShowList.Enabled = True

            End Select

        End If

        ' PresetT17 row, index 42.
        If PNum = 42 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT17NameL1.Text = PresetNameL1Text(42)
            PresetT17NameL2.Text = PresetNameL2AutoText(42)
            PresetT17ShowList.Text = PresetShowText(42)
            PresetT17Chem.Text = PresetChem4(42)

            If DevMode = True Then PresetNumT17.Cursor = Cursors.SizeNS Else PresetNumT17.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                ' Any one of the three conditions is enough to lock the row out: text "Empty",
                ' developer mode off, or a nonzero lock value.
                Case PresetT17ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(42) <> 0

                    PresetT17ShowList.ForeColor = SystemColors.WindowText
                    PresetT17NameL1.ReadOnly = True
                    PresetT17ShowList.Enabled = False

                Case PresetT17ShowList.Text = "Hide"

                    PresetT17ShowList.ForeColor = Color.Red
                    PresetT17NameL1.ReadOnly = True
                    PresetT17ShowList.Enabled = True

                Case Else

                    PresetT17ShowList.ForeColor = SystemColors.WindowText
                    PresetT17NameL1.ReadOnly = False
                    PresetT17ShowList.Enabled = True

            End Select

        End If

        ' PresetT18 row, index 43. Trace: DevMode False and text "Hide". The first case wins, so
        ' the list is greyed out in the window text colour rather than shown red.
        If PNum = 43 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT18NameL1.Text = PresetNameL1Text(43)
            PresetT18NameL2.Text = PresetNameL2AutoText(43)
            PresetT18ShowList.Text = PresetShowText(43)
            PresetT18Chem.Text = PresetChem4(43)

            If DevMode = True Then PresetNumT18.Cursor = Cursors.SizeNS Else PresetNumT18.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT18ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(43) <> 0

                    PresetT18ShowList.ForeColor = SystemColors.WindowText
                    PresetT18NameL1.ReadOnly = True
                    PresetT18ShowList.Enabled = False

                Case PresetT18ShowList.Text = "Hide"

                    PresetT18ShowList.ForeColor = Color.Red
                    PresetT18NameL1.ReadOnly = True
                    PresetT18ShowList.Enabled = True

                Case Else

                    PresetT18ShowList.ForeColor = SystemColors.WindowText
                    PresetT18NameL1.ReadOnly = False
                    PresetT18ShowList.Enabled = True

            End Select

        End If

        ' PresetT19 row, index 44, with the same rules as the other T rows.
        If PNum = 44 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT19NameL1.Text = PresetNameL1Text(44)
            PresetT19NameL2.Text = PresetNameL2AutoText(44)
            PresetT19ShowList.Text = PresetShowText(44)
            PresetT19Chem.Text = PresetChem4(44)

            If DevMode = True Then PresetNumT19.Cursor = Cursors.SizeNS Else PresetNumT19.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT19ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(44) <> 0

                    PresetT19ShowList.ForeColor = SystemColors.WindowText
                    PresetT19NameL1.ReadOnly = True
                    PresetT19ShowList.Enabled = False

                Case PresetT19ShowList.Text = "Hide"

                    PresetT19ShowList.ForeColor = Color.Red
                    PresetT19NameL1.ReadOnly = True
                    PresetT19ShowList.Enabled = True

                Case Else

                    PresetT19ShowList.ForeColor = SystemColors.WindowText
                    PresetT19NameL1.ReadOnly = False
                    PresetT19ShowList.Enabled = True

            End Select

        End If

        ' PresetT20 row, index 45. An editable T row is one that is unlocked, not empty, not
        ' hidden, and viewed in developer mode.
        If PNum = 45 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT20NameL1.Text = PresetNameL1Text(45)
            PresetT20NameL2.Text = PresetNameL2AutoText(45)
            PresetT20ShowList.Text = PresetShowText(45)
            PresetT20Chem.Text = PresetChem4(45)

            If DevMode = True Then PresetNumT20.Cursor = Cursors.SizeNS Else PresetNumT20.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT20ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(45) <> 0

                    PresetT20ShowList.ForeColor = SystemColors.WindowText
                    PresetT20NameL1.ReadOnly = True
                    PresetT20ShowList.Enabled = False

                Case PresetT20ShowList.Text = "Hide"

                    PresetT20ShowList.ForeColor = Color.Red
                    PresetT20NameL1.ReadOnly = True
                    PresetT20ShowList.Enabled = True

                Case Else

                    PresetT20ShowList.ForeColor = SystemColors.WindowText
                    PresetT20NameL1.ReadOnly = False
                    PresetT20ShowList.Enabled = True

            End Select

        End If

        If PNum = B5ChgAmpsMax Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT21NameL1.Text = PresetNameL1Text(46)
            PresetT21NameL2.Text = PresetNameL2AutoText(46)
            PresetT21ShowList.Text = PresetShowText(46)
            PresetT21Chem.Text = PresetChem4(46)

            If DevMode = True Then PresetNumT21.Cursor = Cursors.SizeNS Else PresetNumT21.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                ' Index 46 uses the same lock-out test; its ShowList is disabled whenever this
                ' case applies.
                Case PresetT21ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(46) <> 0

                    PresetT21ShowList.ForeColor = SystemColors.WindowText
                    PresetT21NameL1.ReadOnly = True
                    PresetT21ShowList.Enabled = False

                Case PresetT21ShowList.Text = "Hide"

                    PresetT21ShowList.ForeColor = Color.Red
                    PresetT21NameL1.ReadOnly = True
                    PresetT21ShowList.Enabled = True

                Case Else

                    PresetT21ShowList.ForeColor = SystemColors.WindowText
                    PresetT21NameL1.ReadOnly = False
                    PresetT21ShowList.Enabled = True

            End Select

        End If

        ' PresetT22 row, index 47.
        If PNum = 47 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT22NameL1.Text = PresetNameL1Text(47)
            PresetT22NameL2.Text = PresetNameL2AutoText(47)
            PresetT22ShowList.Text = PresetShowText(47)
            PresetT22Chem.Text = PresetChem4(47)

            If DevMode = True Then PresetNumT22.Cursor = Cursors.SizeNS Else PresetNumT22.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT22ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(47) <> 0

                    PresetT22ShowList.ForeColor = SystemColors.WindowText
                    PresetT22NameL1.ReadOnly = True
                    PresetT22ShowList.Enabled = False

                Case PresetT22ShowList.Text = "Hide"

                    PresetT22ShowList.ForeColor = Color.Red
                    PresetT22NameL1.ReadOnly = True
                    PresetT22ShowList.Enabled = True

                Case Else

                    PresetT22ShowList.ForeColor = SystemColors.WindowText
                    PresetT22NameL1.ReadOnly = False
                    PresetT22ShowList.Enabled = True

            End Select

        End If

        ' PresetT23 row, index 48. Trace: DevMode True, text "Empty", and LoadLockPresetVal(48)
        ' equal to 0. The first case matches on the text, so the row is read-only with a disabled
        ' list.
        If PNum = 48 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT23NameL1.Text = PresetNameL1Text(48)
            PresetT23NameL2.Text = PresetNameL2AutoText(48)
            PresetT23ShowList.Text = PresetShowText(48)
            PresetT23Chem.Text = PresetChem4(48)

            If DevMode = True Then PresetNumT23.Cursor = Cursors.SizeNS Else PresetNumT23.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT23ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(48) <> 0

                    PresetT23ShowList.ForeColor = SystemColors.WindowText
                    PresetT23NameL1.ReadOnly = True
                    PresetT23ShowList.Enabled = False

                Case PresetT23ShowList.Text = "Hide"

                    PresetT23ShowList.ForeColor = Color.Red
                    PresetT23NameL1.ReadOnly = True
                    PresetT23ShowList.Enabled = True

                Case Else

                    PresetT23ShowList.ForeColor = SystemColors.WindowText
                    PresetT23NameL1.ReadOnly = False
                    PresetT23ShowList.Enabled = True

            End Select

        End If

        ' PresetT24 row, index 49, following the same developer-mode gate.
        If PNum = 49 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT24NameL1.Text = PresetNameL1Text(49)
            PresetT24NameL2.Text = PresetNameL2AutoText(49)
            PresetT24ShowList.Text = PresetShowText(49)
            PresetT24Chem.Text = PresetChem4(49)

            If DevMode = True Then PresetNumT24.Cursor = Cursors.SizeNS Else PresetNumT24.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT24ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(49) <> 0

                    PresetT24ShowList.ForeColor = SystemColors.WindowText
                    PresetT24NameL1.ReadOnly = True
                    PresetT24ShowList.Enabled = False

                Case PresetT24ShowList.Text = "Hide"

                    PresetT24ShowList.ForeColor = Color.Red
                    PresetT24NameL1.ReadOnly = True
                    PresetT24ShowList.Enabled = True

                Case Else

                    PresetT24ShowList.ForeColor = SystemColors.WindowText
                    PresetT24NameL1.ReadOnly = False
                    PresetT24ShowList.Enabled = True

            End Select

        End If

        ' PresetT25 row, index 50. Its cursor and editability change only when this row is
        ' refreshed, either by PNum 50 or by ForceAll.
        If PNum = 50 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT25NameL1.Text = PresetNameL1Text(50)
            PresetT25NameL2.Text = PresetNameL2AutoText(50)
            PresetT25ShowList.Text = PresetShowText(50)
            PresetT25Chem.Text = PresetChem4(50)

            If DevMode = True Then PresetNumT25.Cursor = Cursors.SizeNS Else PresetNumT25.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT25ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(50) <> 0

                    PresetT25ShowList.ForeColor = SystemColors.WindowText
                    PresetT25NameL1.ReadOnly = True
                    PresetT25ShowList.Enabled = False

                Case PresetT25ShowList.Text = "Hide"

                    PresetT25ShowList.ForeColor = Color.Red
                    PresetT25NameL1.ReadOnly = True
                    PresetT25ShowList.Enabled = True

                Case Else

                    PresetT25ShowList.ForeColor = SystemColors.WindowText
                    PresetT25NameL1.ReadOnly = False
                    PresetT25ShowList.Enabled = True

            End Select

        End If

        ' PresetT26 row, index 51.
        If PNum = 51 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT26NameL1.Text = PresetNameL1Text(51)
            PresetT26NameL2.Text = PresetNameL2AutoText(51)
            PresetT26ShowList.Text = PresetShowText(51)
            PresetT26Chem.Text = PresetChem4(51)

            If DevMode = True Then PresetNumT26.Cursor = Cursors.SizeNS Else PresetNumT26.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                ' The colour is reset to window text here, so a row that was red while hidden
                ' loses the red once it is locked out.
                Case PresetT26ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(51) <> 0

                    PresetT26ShowList.ForeColor = SystemColors.WindowText
                    PresetT26NameL1.ReadOnly = True
                    PresetT26ShowList.Enabled = False

                Case PresetT26ShowList.Text = "Hide"

                    PresetT26ShowList.ForeColor = Color.Red
                    PresetT26NameL1.ReadOnly = True
                    PresetT26ShowList.Enabled = True

                Case Else

                    PresetT26ShowList.ForeColor = SystemColors.WindowText
                    PresetT26NameL1.ReadOnly = False
                    PresetT26ShowList.Enabled = True

            End Select

        End If

        ' PresetT27 row, index 52, with the same three cases.
        If PNum = 52 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT27NameL1.Text = PresetNameL1Text(52)
            PresetT27NameL2.Text = PresetNameL2AutoText(52)
            PresetT27ShowList.Text = PresetShowText(52)
            PresetT27Chem.Text = PresetChem4(52)

            If DevMode = True Then PresetNumT27.Cursor = Cursors.SizeNS Else PresetNumT27.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT27ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(52) <> 0

                    PresetT27ShowList.ForeColor = SystemColors.WindowText
                    PresetT27NameL1.ReadOnly = True
                    PresetT27ShowList.Enabled = False

                Case PresetT27ShowList.Text = "Hide"

                    PresetT27ShowList.ForeColor = Color.Red
                    PresetT27NameL1.ReadOnly = True
                    PresetT27ShowList.Enabled = True

                Case Else

                    PresetT27ShowList.ForeColor = SystemColors.WindowText
                    PresetT27NameL1.ReadOnly = False
                    PresetT27ShowList.Enabled = True

            End Select

        End If

        ' PresetT28 row, index 53. Trace: DevMode True and a nonzero lock. The lock-out case
        ' applies even though developer mode is on.
        If PNum = 53 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT28NameL1.Text = PresetNameL1Text(53)
            PresetT28NameL2.Text = PresetNameL2AutoText(53)
            PresetT28ShowList.Text = PresetShowText(53)
            PresetT28Chem.Text = PresetChem4(53)

            If DevMode = True Then PresetNumT28.Cursor = Cursors.SizeNS Else PresetNumT28.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT28ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(53) <> 0

                    PresetT28ShowList.ForeColor = SystemColors.WindowText
                    PresetT28NameL1.ReadOnly = True
                    PresetT28ShowList.Enabled = False

                Case PresetT28ShowList.Text = "Hide"

                    PresetT28ShowList.ForeColor = Color.Red
                    PresetT28NameL1.ReadOnly = True
                    PresetT28ShowList.Enabled = True

                Case Else

                    PresetT28ShowList.ForeColor = SystemColors.WindowText
                    PresetT28NameL1.ReadOnly = False
                    PresetT28ShowList.Enabled = True

            End Select

        End If

        ' PresetT29 row, index 54.
        If PNum = 54 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT29NameL1.Text = PresetNameL1Text(54)
            PresetT29NameL2.Text = PresetNameL2AutoText(54)
            PresetT29ShowList.Text = PresetShowText(54)
            PresetT29Chem.Text = PresetChem4(54)

            If DevMode = True Then PresetNumT29.Cursor = Cursors.SizeNS Else PresetNumT29.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT29ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(54) <> 0

                    PresetT29ShowList.ForeColor = SystemColors.WindowText
                    PresetT29NameL1.ReadOnly = True
                    PresetT29ShowList.Enabled = False

                Case PresetT29ShowList.Text = "Hide"

                    PresetT29ShowList.ForeColor = Color.Red
                    PresetT29NameL1.ReadOnly = True
                    PresetT29ShowList.Enabled = True

                Case Else

                    PresetT29ShowList.ForeColor = SystemColors.WindowText
                    PresetT29NameL1.ReadOnly = False
                    PresetT29ShowList.Enabled = True

            End Select

        End If

        ' PresetT30 row, index 55. Each T row decides its state independently; nothing read or
        ' written here affects the other rows.
        If PNum = 55 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT30NameL1.Text = PresetNameL1Text(55)
            PresetT30NameL2.Text = PresetNameL2AutoText(55)
            PresetT30ShowList.Text = PresetShowText(55)
            PresetT30Chem.Text = PresetChem4(55)

            If DevMode = True Then PresetNumT30.Cursor = Cursors.SizeNS Else PresetNumT30.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT30ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(55) <> 0

                    PresetT30ShowList.ForeColor = SystemColors.WindowText
                    PresetT30NameL1.ReadOnly = True
                    PresetT30ShowList.Enabled = False

                Case PresetT30ShowList.Text = "Hide"

                    PresetT30ShowList.ForeColor = Color.Red
                    PresetT30NameL1.ReadOnly = True
                    PresetT30ShowList.Enabled = True

                Case Else

                    PresetT30ShowList.ForeColor = SystemColors.WindowText
                    PresetT30NameL1.ReadOnly = False
                    PresetT30ShowList.Enabled = True

            End Select

        End If

        ' PresetT31 row, index 56.
        If PNum = 56 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT31NameL1.Text = PresetNameL1Text(56)
            PresetT31NameL2.Text = PresetNameL2AutoText(56)
            PresetT31ShowList.Text = PresetShowText(56)
            PresetT31Chem.Text = PresetChem4(56)

            If DevMode = True Then PresetNumT31.Cursor = Cursors.SizeNS Else PresetNumT31.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT31ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(56) <> 0

                    PresetT31ShowList.ForeColor = SystemColors.WindowText
                    PresetT31NameL1.ReadOnly = True
                    PresetT31ShowList.Enabled = False

                Case PresetT31ShowList.Text = "Hide"

                    PresetT31ShowList.ForeColor = Color.Red
                    PresetT31NameL1.ReadOnly = True
                    PresetT31ShowList.Enabled = True

                Case Else

                    PresetT31ShowList.ForeColor = SystemColors.WindowText
                    PresetT31NameL1.ReadOnly = False
                    PresetT31ShowList.Enabled = True

            End Select

        End If

        ' PresetT32 row, index 57. Trace: DevMode True, text neither "Empty" nor "Hide", and no
        ' lock. Case Else makes the name editable with a normal-coloured, enabled list.
        If PNum = 57 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT32NameL1.Text = PresetNameL1Text(57)
            PresetT32NameL2.Text = PresetNameL2AutoText(57)
            PresetT32ShowList.Text = PresetShowText(57)
            PresetT32Chem.Text = PresetChem4(57)

            If DevMode = True Then PresetNumT32.Cursor = Cursors.SizeNS Else PresetNumT32.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT32ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(57) <> 0

                    PresetT32ShowList.ForeColor = SystemColors.WindowText
                    PresetT32NameL1.ReadOnly = True
                    PresetT32ShowList.Enabled = False

                Case PresetT32ShowList.Text = "Hide"

                    PresetT32ShowList.ForeColor = Color.Red
                    PresetT32NameL1.ReadOnly = True
                    PresetT32ShowList.Enabled = True

                Case Else

                    PresetT32ShowList.ForeColor = SystemColors.WindowText
                    PresetT32NameL1.ReadOnly = False
                    PresetT32ShowList.Enabled = True

            End Select

        End If

        ' PresetT33 row, index 58.
        If PNum = 58 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT33NameL1.Text = PresetNameL1Text(58)
            PresetT33NameL2.Text = PresetNameL2AutoText(58)
            PresetT33ShowList.Text = PresetShowText(58)
            PresetT33Chem.Text = PresetChem4(58)

            If DevMode = True Then PresetNumT33.Cursor = Cursors.SizeNS Else PresetNumT33.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT33ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(58) <> 0

                    PresetT33ShowList.ForeColor = SystemColors.WindowText
                    PresetT33NameL1.ReadOnly = True
                    PresetT33ShowList.Enabled = False

                Case PresetT33ShowList.Text = "Hide"

                    PresetT33ShowList.ForeColor = Color.Red
                    PresetT33NameL1.ReadOnly = True
                    PresetT33ShowList.Enabled = True

                Case Else

                    PresetT33ShowList.ForeColor = SystemColors.WindowText
                    PresetT33NameL1.ReadOnly = False
                    PresetT33ShowList.Enabled = True

            End Select

        End If

        ' PresetT34 row, index 59, the same developer-mode-first logic.
        If PNum = 59 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT34NameL1.Text = PresetNameL1Text(59)
            PresetT34NameL2.Text = PresetNameL2AutoText(59)
            PresetT34ShowList.Text = PresetShowText(59)
            PresetT34Chem.Text = PresetChem4(59)

            If DevMode = True Then PresetNumT34.Cursor = Cursors.SizeNS Else PresetNumT34.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT34ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(59) <> 0

                    PresetT34ShowList.ForeColor = SystemColors.WindowText
                    PresetT34NameL1.ReadOnly = True
                    PresetT34ShowList.Enabled = False

                Case PresetT34ShowList.Text = "Hide"

                    PresetT34ShowList.ForeColor = Color.Red
                    PresetT34NameL1.ReadOnly = True
                    PresetT34ShowList.Enabled = True

                Case Else

                    PresetT34ShowList.ForeColor = SystemColors.WindowText
                    PresetT34NameL1.ReadOnly = False
                    PresetT34ShowList.Enabled = True

            End Select

        End If

        If PNum = 60 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT35NameL1.Text = PresetNameL1Text(TrickleTimeout2Val)
            PresetT35NameL2.Text = PresetNameL2AutoText(TrickleTimeout2Val)
            PresetT35ShowList.Text = PresetShowText(TrickleTimeout2Val)
            PresetT35Chem.Text = PresetChem4(TrickleTimeout2Val)

            ' The cursor for PresetNumT35 follows developer mode alone, like every other T row.
            If DevMode = True Then PresetNumT35.Cursor = Cursors.SizeNS Else PresetNumT35.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT35ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(TrickleTimeout2Val) <> 0

                    PresetT35ShowList.ForeColor = SystemColors.WindowText
                    PresetT35NameL1.ReadOnly = True
                    PresetT35ShowList.Enabled = False

                ' A hidden row here is red and enabled only when the lock-out case above did not
                ' match.
                Case PresetT35ShowList.Text = "Hide"

                    PresetT35ShowList.ForeColor = Color.Red
                    PresetT35NameL1.ReadOnly = True
                    PresetT35ShowList.Enabled = True

                Case Else

                    PresetT35ShowList.ForeColor = SystemColors.WindowText
                    PresetT35NameL1.ReadOnly = False
                    PresetT35ShowList.Enabled = True

            End Select

        End If

        ' PresetT36 row, index 61.
        If PNum = 61 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT36NameL1.Text = PresetNameL1Text(61)
            PresetT36NameL2.Text = PresetNameL2AutoText(61)
            PresetT36ShowList.Text = PresetShowText(61)
            PresetT36Chem.Text = PresetChem4(61)

            If DevMode = True Then PresetNumT36.Cursor = Cursors.SizeNS Else PresetNumT36.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT36ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(61) <> 0

                    PresetT36ShowList.ForeColor = SystemColors.WindowText
                    PresetT36NameL1.ReadOnly = True
                    PresetT36ShowList.Enabled = False

                Case PresetT36ShowList.Text = "Hide"

                    PresetT36ShowList.ForeColor = Color.Red
                    PresetT36NameL1.ReadOnly = True
                    PresetT36ShowList.Enabled = True

                Case Else

                    PresetT36ShowList.ForeColor = SystemColors.WindowText
                    PresetT36NameL1.ReadOnly = False
                    PresetT36ShowList.Enabled = True

            End Select

        End If

        ' PresetT37 row, index 62. Trace: DevMode False. The first case matches at once and both
        ' the name and the list are locked regardless of the preset's content.
        If PNum = 62 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT37NameL1.Text = PresetNameL1Text(62)
            PresetT37NameL2.Text = PresetNameL2AutoText(62)
            PresetT37ShowList.Text = PresetShowText(62)
            PresetT37Chem.Text = PresetChem4(62)

            If DevMode = True Then PresetNumT37.Cursor = Cursors.SizeNS Else PresetNumT37.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT37ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(62) <> 0

                    PresetT37ShowList.ForeColor = SystemColors.WindowText
                    PresetT37NameL1.ReadOnly = True
                    PresetT37ShowList.Enabled = False

                Case PresetT37ShowList.Text = "Hide"

                    PresetT37ShowList.ForeColor = Color.Red
                    PresetT37NameL1.ReadOnly = True
                    PresetT37ShowList.Enabled = True

                Case Else

                    PresetT37ShowList.ForeColor = SystemColors.WindowText
                    PresetT37NameL1.ReadOnly = False
                    PresetT37ShowList.Enabled = True

            End Select

        End If

        If PNum = BalDeadBandMax Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT38NameL1.Text = PresetNameL1Text(63)
            PresetT38NameL2.Text = PresetNameL2AutoText(63)
            PresetT38ShowList.Text = PresetShowText(63)
            PresetT38Chem.Text = PresetChem4(63)

            If DevMode = True Then PresetNumT38.Cursor = Cursors.SizeNS Else PresetNumT38.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                ' The lock-out test for index 63 mirrors the other T rows: text "Empty", no
                ' developer mode, or a nonzero lock.
                Case PresetT38ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(63) <> 0

                    PresetT38ShowList.ForeColor = SystemColors.WindowText
                    PresetT38NameL1.ReadOnly = True
                    PresetT38ShowList.Enabled = False

                Case PresetT38ShowList.Text = "Hide"

                    PresetT38ShowList.ForeColor = Color.Red
                    PresetT38NameL1.ReadOnly = True
                    PresetT38ShowList.Enabled = True

                Case Else

                    PresetT38ShowList.ForeColor = SystemColors.WindowText
                    PresetT38NameL1.ReadOnly = False
                    PresetT38ShowList.Enabled = True

            End Select

        End If

        ' PresetT39 row, index 64.
        If PNum = 64 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT39NameL1.Text = PresetNameL1Text(64)
            PresetT39NameL2.Text = PresetNameL2AutoText(64)
            PresetT39ShowList.Text = PresetShowText(64)
            PresetT39Chem.Text = PresetChem4(64)

            If DevMode = True Then PresetNumT39.Cursor = Cursors.SizeNS Else PresetNumT39.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT39ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(64) <> 0

                    PresetT39ShowList.ForeColor = SystemColors.WindowText
                    PresetT39NameL1.ReadOnly = True
                    PresetT39ShowList.Enabled = False

                Case PresetT39ShowList.Text = "Hide"

                    PresetT39ShowList.ForeColor = Color.Red
                    PresetT39NameL1.ReadOnly = True
                    PresetT39ShowList.Enabled = True

                Case Else

                    PresetT39ShowList.ForeColor = SystemColors.WindowText
                    PresetT39NameL1.ReadOnly = False
                    PresetT39ShowList.Enabled = True

            End Select

        End If

        ' PresetT40 row, index 65. Hidden and editable states can appear only in developer mode.
        If PNum = 65 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT40NameL1.Text = PresetNameL1Text(65)
            PresetT40NameL2.Text = PresetNameL2AutoText(65)
            PresetT40ShowList.Text = PresetShowText(65)
            PresetT40Chem.Text = PresetChem4(65)

            If DevMode = True Then PresetNumT40.Cursor = Cursors.SizeNS Else PresetNumT40.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT40ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(65) <> 0

                    PresetT40ShowList.ForeColor = SystemColors.WindowText
                    PresetT40NameL1.ReadOnly = True
                    PresetT40ShowList.Enabled = False

                Case PresetT40ShowList.Text = "Hide"

                    PresetT40ShowList.ForeColor = Color.Red
                    PresetT40NameL1.ReadOnly = True
                    PresetT40ShowList.Enabled = True

                Case Else

                    PresetT40ShowList.ForeColor = SystemColors.WindowText
                    PresetT40NameL1.ReadOnly = False
                    PresetT40ShowList.Enabled = True

            End Select

        End If

        ' PresetT41 row, index 66.
        If PNum = 66 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT41NameL1.Text = PresetNameL1Text(66)
            PresetT41NameL2.Text = PresetNameL2AutoText(66)
            PresetT41ShowList.Text = PresetShowText(66)
            PresetT41Chem.Text = PresetChem4(66)

            If DevMode = True Then PresetNumT41.Cursor = Cursors.SizeNS Else PresetNumT41.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT41ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(66) <> 0

                    PresetT41ShowList.ForeColor = SystemColors.WindowText
                    PresetT41NameL1.ReadOnly = True
                    PresetT41ShowList.Enabled = False

                Case PresetT41ShowList.Text = "Hide"

                    PresetT41ShowList.ForeColor = Color.Red
                    PresetT41NameL1.ReadOnly = True
                    PresetT41ShowList.Enabled = True

                Case Else

                    PresetT41ShowList.ForeColor = SystemColors.WindowText
                    PresetT41NameL1.ReadOnly = False
                    PresetT41ShowList.Enabled = True

            End Select

        End If

        ' PresetT42 row, index 67, with the same order of tests.
        If PNum = 67 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT42NameL1.Text = PresetNameL1Text(67)
            PresetT42NameL2.Text = PresetNameL2AutoText(67)
            PresetT42ShowList.Text = PresetShowText(67)
            PresetT42Chem.Text = PresetChem4(67)

            If DevMode = True Then PresetNumT42.Cursor = Cursors.SizeNS Else PresetNumT42.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT42ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(67) <> 0

                    PresetT42ShowList.ForeColor = SystemColors.WindowText
                    PresetT42NameL1.ReadOnly = True
                    PresetT42ShowList.Enabled = False

                Case PresetT42ShowList.Text = "Hide"

                    PresetT42ShowList.ForeColor = Color.Red
                    PresetT42NameL1.ReadOnly = True
                    PresetT42ShowList.Enabled = True

                Case Else

                    PresetT42ShowList.ForeColor = SystemColors.WindowText
                    PresetT42NameL1.ReadOnly = False
                    PresetT42ShowList.Enabled = True

            End Select

        End If

        ' PresetT43 row, index 68. Trace: DevMode True, text "Hide", and a nonzero lock. The
        ' lock-out case wins, so the list is disabled and not red.
        If PNum = 68 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT43NameL1.Text = PresetNameL1Text(68)
            PresetT43NameL2.Text = PresetNameL2AutoText(68)
            PresetT43ShowList.Text = PresetShowText(68)
            PresetT43Chem.Text = PresetChem4(68)

            If DevMode = True Then PresetNumT43.Cursor = Cursors.SizeNS Else PresetNumT43.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT43ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(68) <> 0

                    PresetT43ShowList.ForeColor = SystemColors.WindowText
                    PresetT43NameL1.ReadOnly = True
                    PresetT43ShowList.Enabled = False

                Case PresetT43ShowList.Text = "Hide"

                    PresetT43ShowList.ForeColor = Color.Red
                    PresetT43NameL1.ReadOnly = True
                    PresetT43ShowList.Enabled = True

                Case Else

                    PresetT43ShowList.ForeColor = SystemColors.WindowText
                    PresetT43NameL1.ReadOnly = False
                    PresetT43ShowList.Enabled = True

            End Select

        End If

        ' PresetT44 row, index 69.
        If PNum = 69 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT44NameL1.Text = PresetNameL1Text(69)
            PresetT44NameL2.Text = PresetNameL2AutoText(69)
            PresetT44ShowList.Text = PresetShowText(69)
            PresetT44Chem.Text = PresetChem4(69)

            If DevMode = True Then PresetNumT44.Cursor = Cursors.SizeNS Else PresetNumT44.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT44ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(69) <> 0

                    PresetT44ShowList.ForeColor = SystemColors.WindowText
                    PresetT44NameL1.ReadOnly = True
                    PresetT44ShowList.Enabled = False

                Case PresetT44ShowList.Text = "Hide"

                    PresetT44ShowList.ForeColor = Color.Red
                    PresetT44NameL1.ReadOnly = True
                    PresetT44ShowList.Enabled = True

                Case Else

                    PresetT44ShowList.ForeColor = SystemColors.WindowText
                    PresetT44NameL1.ReadOnly = False
                    PresetT44ShowList.Enabled = True

            End Select

        End If

        ' PresetT45 row, index 70.
        If PNum = 70 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT45NameL1.Text = PresetNameL1Text(70)
            PresetT45NameL2.Text = PresetNameL2AutoText(70)
            PresetT45ShowList.Text = PresetShowText(70)
            PresetT45Chem.Text = PresetChem4(70)

            If DevMode = True Then PresetNumT45.Cursor = Cursors.SizeNS Else PresetNumT45.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT45ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(70) <> 0

                    PresetT45ShowList.ForeColor = SystemColors.WindowText
                    PresetT45NameL1.ReadOnly = True
                    PresetT45ShowList.Enabled = False

                Case PresetT45ShowList.Text = "Hide"

                    PresetT45ShowList.ForeColor = Color.Red
                    PresetT45NameL1.ReadOnly = True
                    PresetT45ShowList.Enabled = True

                Case Else

                    PresetT45ShowList.ForeColor = SystemColors.WindowText
                    PresetT45NameL1.ReadOnly = False
                    PresetT45ShowList.Enabled = True

            End Select

        End If

        ' PresetT46 row, index 71. Its four text fields are refilled before the cases are tested,
        ' so the "Empty" check sees the current text.
        If PNum = 71 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT46NameL1.Text = PresetNameL1Text(71)
            PresetT46NameL2.Text = PresetNameL2AutoText(71)
            PresetT46ShowList.Text = PresetShowText(71)
            PresetT46Chem.Text = PresetChem4(71)

            If DevMode = True Then PresetNumT46.Cursor = Cursors.SizeNS Else PresetNumT46.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT46ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(71) <> 0

                    PresetT46ShowList.ForeColor = SystemColors.WindowText
                    PresetT46NameL1.ReadOnly = True
                    PresetT46ShowList.Enabled = False

                Case PresetT46ShowList.Text = "Hide"

                    PresetT46ShowList.ForeColor = Color.Red
                    PresetT46NameL1.ReadOnly = True
                    PresetT46ShowList.Enabled = True

                Case Else

                    PresetT46ShowList.ForeColor = SystemColors.WindowText
                    PresetT46NameL1.ReadOnly = False
                    PresetT46ShowList.Enabled = True

            End Select

        End If

        ' PresetT47 row, index 72.
        If PNum = 72 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT47NameL1.Text = PresetNameL1Text(72)
            PresetT47NameL2.Text = PresetNameL2AutoText(72)
            PresetT47ShowList.Text = PresetShowText(72)
            PresetT47Chem.Text = PresetChem4(72)

            If DevMode = True Then PresetNumT47.Cursor = Cursors.SizeNS Else PresetNumT47.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT47ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(72) <> 0

                    PresetT47ShowList.ForeColor = SystemColors.WindowText
                    PresetT47NameL1.ReadOnly = True
                    PresetT47ShowList.Enabled = False

                Case PresetT47ShowList.Text = "Hide"

                    PresetT47ShowList.ForeColor = Color.Red
                    PresetT47NameL1.ReadOnly = True
                    PresetT47ShowList.Enabled = True

                Case Else

                    PresetT47ShowList.ForeColor = SystemColors.WindowText
                    PresetT47NameL1.ReadOnly = False
                    PresetT47ShowList.Enabled = True

            End Select

        End If

        ' PresetT48 row, index 73.
        If PNum = 73 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT48NameL1.Text = PresetNameL1Text(73)
            PresetT48NameL2.Text = PresetNameL2AutoText(73)
            PresetT48ShowList.Text = PresetShowText(73)
            PresetT48Chem.Text = PresetChem4(73)

            If DevMode = True Then PresetNumT48.Cursor = Cursors.SizeNS Else PresetNumT48.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT48ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(73) <> 0

                    PresetT48ShowList.ForeColor = SystemColors.WindowText
                    PresetT48NameL1.ReadOnly = True
                    PresetT48ShowList.Enabled = False

                Case PresetT48ShowList.Text = "Hide"

                    PresetT48ShowList.ForeColor = Color.Red
                    PresetT48NameL1.ReadOnly = True
                    PresetT48ShowList.Enabled = True

                Case Else

                    PresetT48ShowList.ForeColor = SystemColors.WindowText
                    PresetT48NameL1.ReadOnly = False
                    PresetT48ShowList.Enabled = True

            End Select

        End If

        ' PresetT49 row, index 74. Among the PresetT rows, only the last block comes after this
        ' one.
        If PNum = 74 Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT49NameL1.Text = PresetNameL1Text(74)
            PresetT49NameL2.Text = PresetNameL2AutoText(74)
            PresetT49ShowList.Text = PresetShowText(74)
            PresetT49Chem.Text = PresetChem4(74)

            If DevMode = True Then PresetNumT49.Cursor = Cursors.SizeNS Else PresetNumT49.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                Case PresetT49ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(74) <> 0

                    PresetT49ShowList.ForeColor = SystemColors.WindowText
                    PresetT49NameL1.ReadOnly = True
                    PresetT49ShowList.Enabled = False

                Case PresetT49ShowList.Text = "Hide"

                    PresetT49ShowList.ForeColor = Color.Red
                    PresetT49NameL1.ReadOnly = True
                    PresetT49ShowList.Enabled = True

                Case Else

                    PresetT49ShowList.ForeColor = SystemColors.WindowText
                    PresetT49NameL1.ReadOnly = False
                    PresetT49ShowList.Enabled = True

            End Select

        End If

        If PNum = TotalPresets Or ForceAll = True Then

            'Populate text boxes for names and other info fields
            PresetT50NameL1.Text = PresetNameL1Text(75)
            PresetT50NameL2.Text = PresetNameL2AutoText(75)
            PresetT50ShowList.Text = PresetShowText(75)
            PresetT50Chem.Text = PresetChem4(75)

            If DevMode = True Then PresetNumT50.Cursor = Cursors.SizeNS Else PresetNumT50.Cursor = Cursors.Default
            'Process field colors and readonly status
            Select Case True


                ' The final row reads index 75 and applies the same lock-out test as the other T
                ' rows.
                Case PresetT50ShowList.Text = "Empty" Or DevMode = False Or LoadLockPresetVal(75) <> 0

                    PresetT50ShowList.ForeColor = SystemColors.WindowText
                    PresetT50NameL1.ReadOnly = True
                    PresetT50ShowList.Enabled = False

                Case PresetT50ShowList.Text = "Hide"

                    PresetT50ShowList.ForeColor = Color.Red
                    PresetT50NameL1.ReadOnly = True
                    PresetT50ShowList.Enabled = True

                Case Else

                    PresetT50ShowList.ForeColor = SystemColors.WindowText
                    PresetT50NameL1.ReadOnly = False
                    PresetT50ShowList.Enabled = True

            End Select

        End If
        ' Stopped after the last block, so the elapsed time covers every row this call touched.
        sw.Stop()
        ' Because s always holds the prefix, this line always runs. For a full refresh it logs
        ' something like "UpdatePresetNames ALL 45mS": the prefix, the whole elapsed milliseconds,
        ' then "mS".
        If s <> "" Then WriteLogBox(s & sw.ElapsedMilliseconds.ToString & "mS")

    End Sub
#End Region

#End Region

End Class
