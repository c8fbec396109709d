Imports System.IO.Ports
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports System.Deployment.Application
Imports System.Deployment.Application.ApplicationDeployment
Imports System.Xml.XPath
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the background of all 75 preset rows on every call (5 fields each, 375 assignments).
    ''' The row whose number equals PNum gets the selected colour and every other row gets the
    ''' non-selected colour. The result depends only on PNum and never on which row was selected
    ''' before, so calling it twice with the same value is harmless. A PNum that matches no row's
    ''' test leaves every row in the non-selected colour. It touches form controls directly, so it
    ''' must run on the thread that owns the form.
    ''' </summary>
    Sub HilightSelectedPreset(PNum As Short)
        ' This local hides the inherited Control.DefaultBackColor inside this method. Here it
        ' means SystemColors.Control and marks the selected row, despite the "Clear" wording in
        ' the blocks below.
        Dim DefaultBackColor As Color = SystemColors.Control
        ' Rows that are not selected take the system window colour. Both colours are read from the
        ' current Windows theme at each call, so a theme change shows up on the next selection.
        Dim NonSelectedBackColor As Color = SystemColors.Window
        ' The timer starts before the first row is touched, so the logged figure covers all 75
        ' blocks.
        Dim sw As New Stopwatch()
        ' A new Stopwatch reads zero, so starting it here makes the final ElapsedMilliseconds
        ' cover only the comparisons and colour assignments below. Stopwatch uses the
        ' high-resolution performance counter when the machine has one, and otherwise falls back
        ' to the system timer.
        sw.Start()

        'Don't use looping io to testing for time consumption. TImes go from 0-1500mS for just this routine.
        If PNum = 1 Then
            'Clear selected channel
            PresetNum1.BackColor = DefaultBackColor
            ' The five fields of one row (number, chemistry, both name lines and the list field)
            ' always get the same colour. A new field added to a row needs a line in both
            ' branches, or it keeps whatever colour it had.
            Preset1Chem.BackColor = DefaultBackColor
            ' The two name lines are separate controls, so each needs its own assignment. If only
            ' NameL1 were coloured, the second name line of the selected row would stay in the
            ' window colour and the highlight would cover only part of the row.
            Preset1NameL1.BackColor = DefaultBackColor
            Preset1NameL2.BackColor = DefaultBackColor
            ' ShowList is the fifth field in every branch. Because each block uses the same five
            ' lines in the same order, a reader can check by eye that no field of any row was left
            ' out.
            Preset1ShowList.BackColor = DefaultBackColor
        Else
            ' Every unselected row is repainted to the window colour here. That is how the
            ' previously selected row loses its highlight without the method storing which row it
            ' was.
            PresetNum1.BackColor = NonSelectedBackColor
            ' If row 1 held the highlight before this call, these assignments remove it. For
            ' example, a call with PNum 2 takes this Else branch and returns row 1 to the window
            ' colour before row 2's block is reached.
            Preset1Chem.BackColor = NonSelectedBackColor
            Preset1NameL1.BackColor = NonSelectedBackColor
            ' Setting BackColor explicitly stops these controls from taking their background from
            ' their parent container, because BackColor is an ambient property in Windows Forms. A
            ' later change to the container's colour will therefore not reach these fields.
            Preset1NameL2.BackColor = NonSelectedBackColor
            Preset1ShowList.BackColor = NonSelectedBackColor
        End If
        ' Each block tests PNum on its own rather than through ElseIf. Every row therefore gets
        ' exactly one assignment per call, and the blocks could run in any order with the same
        ' outcome.
        If PNum = 2 Then
            'Clear selected channel
            PresetNum2.BackColor = DefaultBackColor
            ' Within one call, two rows can both hold the selected colour for a moment. With row 9
            ' selected before and PNum 2 now, row 2 turns selected here while row 9 keeps its old
            ' colour until its own block runs further down. This method does not repaint between
            ' blocks, so only the final state is meant to be drawn.
            Preset2Chem.BackColor = DefaultBackColor
            Preset2NameL1.BackColor = DefaultBackColor
            Preset2NameL2.BackColor = DefaultBackColor
            Preset2ShowList.BackColor = DefaultBackColor
        Else
            ' For standard Windows Forms controls, BackColorChanged is raised and a repaint
            ' requested only when the new colour differs from the current one. On a repeat call
            ' with the same PNum, these assignments leave such controls unchanged and request no
            ' repaint.
            PresetNum2.BackColor = NonSelectedBackColor
            Preset2Chem.BackColor = NonSelectedBackColor
            Preset2NameL1.BackColor = NonSelectedBackColor
            Preset2NameL2.BackColor = NonSelectedBackColor
            Preset2ShowList.BackColor = NonSelectedBackColor
        End If
        ' Standard rows use PresetNumN and PresetN... names, and N equals PNum for PNum 1 through
        ' 25. Example: PNum 3 selects PresetNum3, Preset3Chem, Preset3NameL1, Preset3NameL2 and
        ' Preset3ShowList.
        If PNum = 3 Then
            'Clear selected channel
            PresetNum3.BackColor = DefaultBackColor
            Preset3Chem.BackColor = DefaultBackColor
            Preset3NameL1.BackColor = DefaultBackColor
            Preset3NameL2.BackColor = DefaultBackColor
            Preset3ShowList.BackColor = DefaultBackColor
        Else
            ' When only one test in the method matches, 5 controls get the selected colour and the
            ' other 370 get the window colour. With PNum 3, for example, these five are among the
            ' 370.
            PresetNum3.BackColor = NonSelectedBackColor
            Preset3Chem.BackColor = NonSelectedBackColor
            Preset3NameL1.BackColor = NonSelectedBackColor
            Preset3NameL2.BackColor = NonSelectedBackColor
            Preset3ShowList.BackColor = NonSelectedBackColor
        End If
        ' PNum is a Short and the literal is an Integer, so Visual Basic widens PNum to Integer
        ' before it compares them. Any Short value from -32768 to 32767 is compared without
        ' overflow.
        If PNum = 4 Then
            'Clear selected channel
            PresetNum4.BackColor = DefaultBackColor
            ' Only BackColor changes here. Text, size, position and enabled state are left alone,
            ' so selecting a row never changes what the row shows, only how its background looks.
            Preset4Chem.BackColor = DefaultBackColor
            Preset4NameL1.BackColor = DefaultBackColor
            Preset4NameL2.BackColor = DefaultBackColor
            Preset4ShowList.BackColor = DefaultBackColor
        Else
            ' For PNum 0 or any negative value, every test against a literal fails, so each of
            ' those rows lands in an Else branch like this one.
            PresetNum4.BackColor = NonSelectedBackColor
            Preset4Chem.BackColor = NonSelectedBackColor
            Preset4NameL1.BackColor = NonSelectedBackColor
            Preset4NameL2.BackColor = NonSelectedBackColor
            Preset4ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 5 Then
            'Clear selected channel
            PresetNum5.BackColor = DefaultBackColor
            ' The highlight depends only on the difference between the Control and Window system
            ' colours. Under a theme that makes those two colours the same, the selected row would
            ' look exactly like the rest.
            Preset5Chem.BackColor = DefaultBackColor
            Preset5NameL1.BackColor = DefaultBackColor
            Preset5NameL2.BackColor = DefaultBackColor
            Preset5ShowList.BackColor = DefaultBackColor
        Else
            ' Nothing in this method catches exceptions. If an assignment throws, the blocks after
            ' it do not run and the log line is not written, so rows further down keep whatever
            ' colour they had before.
            PresetNum5.BackColor = NonSelectedBackColor
            Preset5Chem.BackColor = NonSelectedBackColor
            Preset5NameL1.BackColor = NonSelectedBackColor
            Preset5NameL2.BackColor = NonSelectedBackColor
            Preset5ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 6 Then
            'Clear selected channel
            PresetNum6.BackColor = DefaultBackColor
            ' With PNum 6, this is the only Then branch taken among rows 1 to 25, because those
            ' rows all test distinct literals. The other 24 standard rows each pass through their
            ' Else branch.
            Preset6Chem.BackColor = DefaultBackColor
            Preset6NameL1.BackColor = DefaultBackColor
            Preset6NameL2.BackColor = DefaultBackColor
            Preset6ShowList.BackColor = DefaultBackColor
        Else
            PresetNum6.BackColor = NonSelectedBackColor
            Preset6Chem.BackColor = NonSelectedBackColor
            Preset6NameL1.BackColor = NonSelectedBackColor
            Preset6NameL2.BackColor = NonSelectedBackColor
            Preset6ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 7 Then
            'Clear selected channel
            PresetNum7.BackColor = DefaultBackColor
            ' The selected colour goes onto the five fields themselves and not onto a container
            ' behind them. The highlight therefore shows only where these controls are drawn, and
            ' any gap between the fields keeps the parent's background.
            Preset7Chem.BackColor = DefaultBackColor
            Preset7NameL1.BackColor = DefaultBackColor
            Preset7NameL2.BackColor = DefaultBackColor
            Preset7ShowList.BackColor = DefaultBackColor
        Else
            PresetNum7.BackColor = NonSelectedBackColor
            Preset7Chem.BackColor = NonSelectedBackColor
            Preset7NameL1.BackColor = NonSelectedBackColor
            Preset7NameL2.BackColor = NonSelectedBackColor
            Preset7ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 8 Then
            'Clear selected channel
            PresetNum8.BackColor = DefaultBackColor
            ' Whatever PNum is, the method makes the same 75 comparisons and 375 property writes.
            ' Only which five writes use the selected colour changes, so the logged time does not
            ' depend on which row was picked.
            Preset8Chem.BackColor = DefaultBackColor
            Preset8NameL1.BackColor = DefaultBackColor
            Preset8NameL2.BackColor = DefaultBackColor
            Preset8ShowList.BackColor = DefaultBackColor
        Else
            PresetNum8.BackColor = NonSelectedBackColor
            Preset8Chem.BackColor = NonSelectedBackColor
            Preset8NameL1.BackColor = NonSelectedBackColor
            Preset8NameL2.BackColor = NonSelectedBackColor
            Preset8ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 9 Then
            'Clear selected channel
            PresetNum9.BackColor = DefaultBackColor
            ' To add a row by copying a block, every suffix in both branches must be changed
            ' together. One leftover suffix would colour a control of another row a second time
            ' and leave the new row's own control at its old colour.
            Preset9Chem.BackColor = DefaultBackColor
            Preset9NameL1.BackColor = DefaultBackColor
            Preset9NameL2.BackColor = DefaultBackColor
            Preset9ShowList.BackColor = DefaultBackColor
        Else
            PresetNum9.BackColor = NonSelectedBackColor
            Preset9Chem.BackColor = NonSelectedBackColor
            Preset9NameL1.BackColor = NonSelectedBackColor
            Preset9NameL2.BackColor = NonSelectedBackColor
            Preset9ShowList.BackColor = NonSelectedBackColor
        End If
        ' There is no loop or control lookup, so adding a preset row means adding a full block
        ' like this one. A row without a block is never recoloured and keeps its old colour.
        If PNum = 10 Then
            'Clear selected channel
            PresetNum10.BackColor = DefaultBackColor
            ' Row 10 is the first row with a two-digit suffix. A text search for Preset1Chem finds
            ' only row 1, but a search for Preset1 also matches Preset10 through Preset19.
            Preset10Chem.BackColor = DefaultBackColor
            Preset10NameL1.BackColor = DefaultBackColor
            Preset10NameL2.BackColor = DefaultBackColor
            Preset10ShowList.BackColor = DefaultBackColor
        Else
            PresetNum10.BackColor = NonSelectedBackColor
            Preset10Chem.BackColor = NonSelectedBackColor
            Preset10NameL1.BackColor = NonSelectedBackColor
            Preset10NameL2.BackColor = NonSelectedBackColor
            Preset10ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 11 Then
            'Clear selected channel
            PresetNum11.BackColor = DefaultBackColor
            Preset11Chem.BackColor = DefaultBackColor
            Preset11NameL1.BackColor = DefaultBackColor
            Preset11NameL2.BackColor = DefaultBackColor
            Preset11ShowList.BackColor = DefaultBackColor
        Else
            ' Colours are set outright here, not toggled, so a row cannot stay highlighted by
            ' mistake. Any call whose PNum is not 11 resets these five controls to the window
            ' colour.
            PresetNum11.BackColor = NonSelectedBackColor
            Preset11Chem.BackColor = NonSelectedBackColor
            Preset11NameL1.BackColor = NonSelectedBackColor
            Preset11NameL2.BackColor = NonSelectedBackColor
            Preset11ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 12 Then
            'Clear selected channel
            PresetNum12.BackColor = DefaultBackColor
            Preset12Chem.BackColor = DefaultBackColor
            Preset12NameL1.BackColor = DefaultBackColor
            Preset12NameL2.BackColor = DefaultBackColor
            Preset12ShowList.BackColor = DefaultBackColor
        Else
            PresetNum12.BackColor = NonSelectedBackColor
            Preset12Chem.BackColor = NonSelectedBackColor
            Preset12NameL1.BackColor = NonSelectedBackColor
            Preset12NameL2.BackColor = NonSelectedBackColor
            Preset12ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 13 Then
            'Clear selected channel
            PresetNum13.BackColor = DefaultBackColor
            Preset13Chem.BackColor = DefaultBackColor
            Preset13NameL1.BackColor = DefaultBackColor
            Preset13NameL2.BackColor = DefaultBackColor
            Preset13ShowList.BackColor = DefaultBackColor
        Else
            PresetNum13.BackColor = NonSelectedBackColor
            Preset13Chem.BackColor = NonSelectedBackColor
            Preset13NameL1.BackColor = NonSelectedBackColor
            Preset13NameL2.BackColor = NonSelectedBackColor
            Preset13ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 14 Then
            'Clear selected channel
            PresetNum14.BackColor = DefaultBackColor
            ' A control that is hidden, or sits on a page that is not in view, still takes its
            ' colour here. It shows that colour when it next appears, so switching pages does not
            ' need another call.
            Preset14Chem.BackColor = DefaultBackColor
            Preset14NameL1.BackColor = DefaultBackColor
            Preset14NameL2.BackColor = DefaultBackColor
            Preset14ShowList.BackColor = DefaultBackColor
        Else
            PresetNum14.BackColor = NonSelectedBackColor
            Preset14Chem.BackColor = NonSelectedBackColor
            Preset14NameL1.BackColor = NonSelectedBackColor
            Preset14NameL2.BackColor = NonSelectedBackColor
            Preset14ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 15 Then
            'Clear selected channel
            PresetNum15.BackColor = DefaultBackColor
            Preset15Chem.BackColor = DefaultBackColor
            Preset15NameL1.BackColor = DefaultBackColor
            Preset15NameL2.BackColor = DefaultBackColor
            Preset15ShowList.BackColor = DefaultBackColor
        Else
            PresetNum15.BackColor = NonSelectedBackColor
            Preset15Chem.BackColor = NonSelectedBackColor
            Preset15NameL1.BackColor = NonSelectedBackColor
            Preset15NameL2.BackColor = NonSelectedBackColor
            Preset15ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 16 Then
            'Clear selected channel
            PresetNum16.BackColor = DefaultBackColor
            ' Row 16 follows the same pattern. Under the test above, PNum 16 is the only value
            ' that sends these five controls to the selected colour.
            Preset16Chem.BackColor = DefaultBackColor
            Preset16NameL1.BackColor = DefaultBackColor
            Preset16NameL2.BackColor = DefaultBackColor
            Preset16ShowList.BackColor = DefaultBackColor
        Else
            PresetNum16.BackColor = NonSelectedBackColor
            Preset16Chem.BackColor = NonSelectedBackColor
            Preset16NameL1.BackColor = NonSelectedBackColor
            Preset16NameL2.BackColor = NonSelectedBackColor
            Preset16ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 17 Then
            'Clear selected channel
            PresetNum17.BackColor = DefaultBackColor
            ' Every If is evaluated even after one has matched. With PNum 17, the tests for rows
            ' 18 to 25 and for all the T rows still run and send those rows to their Else
            ' branches.
            Preset17Chem.BackColor = DefaultBackColor
            Preset17NameL1.BackColor = DefaultBackColor
            Preset17NameL2.BackColor = DefaultBackColor
            Preset17ShowList.BackColor = DefaultBackColor
        Else
            PresetNum17.BackColor = NonSelectedBackColor
            Preset17Chem.BackColor = NonSelectedBackColor
            Preset17NameL1.BackColor = NonSelectedBackColor
            Preset17NameL2.BackColor = NonSelectedBackColor
            Preset17ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 18 Then
            'Clear selected channel
            PresetNum18.BackColor = DefaultBackColor
            Preset18Chem.BackColor = DefaultBackColor
            Preset18NameL1.BackColor = DefaultBackColor
            Preset18NameL2.BackColor = DefaultBackColor
            Preset18ShowList.BackColor = DefaultBackColor
        Else
            PresetNum18.BackColor = NonSelectedBackColor
            Preset18Chem.BackColor = NonSelectedBackColor
            Preset18NameL1.BackColor = NonSelectedBackColor
            Preset18NameL2.BackColor = NonSelectedBackColor
            Preset18ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 19 Then
            'Clear selected channel
            PresetNum19.BackColor = DefaultBackColor
            ' Each branch assigns a whole Color value, so any colour that other code has put on
            ' these controls is replaced the next time this method runs.
            Preset19Chem.BackColor = DefaultBackColor
            Preset19NameL1.BackColor = DefaultBackColor
            Preset19NameL2.BackColor = DefaultBackColor
            Preset19ShowList.BackColor = DefaultBackColor
        Else
            PresetNum19.BackColor = NonSelectedBackColor
            Preset19Chem.BackColor = NonSelectedBackColor
            Preset19NameL1.BackColor = NonSelectedBackColor
            Preset19NameL2.BackColor = NonSelectedBackColor
            Preset19ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 20 Then
            'Clear selected channel
            PresetNum20.BackColor = DefaultBackColor
            Preset20Chem.BackColor = DefaultBackColor
            Preset20NameL1.BackColor = DefaultBackColor
            Preset20NameL2.BackColor = DefaultBackColor
            Preset20ShowList.BackColor = DefaultBackColor
        Else
            PresetNum20.BackColor = NonSelectedBackColor
            Preset20Chem.BackColor = NonSelectedBackColor
            Preset20NameL1.BackColor = NonSelectedBackColor
            Preset20NameL2.BackColor = NonSelectedBackColor
            Preset20ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 21 Then
            'Clear selected channel
            PresetNum21.BackColor = DefaultBackColor
            ' With PNum 21, the first twenty standard rows have already been set to the window
            ' colour by the time this branch runs, and every block after it still runs in turn.
            Preset21Chem.BackColor = DefaultBackColor
            Preset21NameL1.BackColor = DefaultBackColor
            Preset21NameL2.BackColor = DefaultBackColor
            Preset21ShowList.BackColor = DefaultBackColor
        Else
            PresetNum21.BackColor = NonSelectedBackColor
            Preset21Chem.BackColor = NonSelectedBackColor
            Preset21NameL1.BackColor = NonSelectedBackColor
            Preset21NameL2.BackColor = NonSelectedBackColor
            Preset21ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 22 Then
            'Clear selected channel
            PresetNum22.BackColor = DefaultBackColor
            ' The selected branch does nothing more than colour these five controls. The method
            ' keeps no record of the choice, so which row is selected can be read back only from
            ' PresetSelected or from the colours themselves.
            Preset22Chem.BackColor = DefaultBackColor
            Preset22NameL1.BackColor = DefaultBackColor
            Preset22NameL2.BackColor = DefaultBackColor
            Preset22ShowList.BackColor = DefaultBackColor
        Else
            PresetNum22.BackColor = NonSelectedBackColor
            Preset22Chem.BackColor = NonSelectedBackColor
            Preset22NameL1.BackColor = NonSelectedBackColor
            Preset22NameL2.BackColor = NonSelectedBackColor
            Preset22ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 23 Then
            'Clear selected channel
            PresetNum23.BackColor = DefaultBackColor
            Preset23Chem.BackColor = DefaultBackColor
            Preset23NameL1.BackColor = DefaultBackColor
            Preset23NameL2.BackColor = DefaultBackColor
            Preset23ShowList.BackColor = DefaultBackColor
        Else
            PresetNum23.BackColor = NonSelectedBackColor
            Preset23Chem.BackColor = NonSelectedBackColor
            Preset23NameL1.BackColor = NonSelectedBackColor
            Preset23NameL2.BackColor = NonSelectedBackColor
            Preset23ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 24 Then
            'Clear selected channel
            PresetNum24.BackColor = DefaultBackColor
            ' A PNum from 1 to 25 is matched among these literal tests. Each standard row block is
            ' independent of the T blocks that follow, so a match here does not skip them.
            Preset24Chem.BackColor = DefaultBackColor
            Preset24NameL1.BackColor = DefaultBackColor
            Preset24NameL2.BackColor = DefaultBackColor
            Preset24ShowList.BackColor = DefaultBackColor
        Else
            PresetNum24.BackColor = NonSelectedBackColor
            Preset24Chem.BackColor = NonSelectedBackColor
            Preset24NameL1.BackColor = NonSelectedBackColor
            Preset24NameL2.BackColor = NonSelectedBackColor
            Preset24ShowList.BackColor = NonSelectedBackColor
        End If
        ' Row 25 is the last standard preset. The next block starts the extra list.
        If PNum = 25 Then
            'Clear selected channel
            PresetNum25.BackColor = DefaultBackColor
            Preset25Chem.BackColor = DefaultBackColor
            Preset25NameL1.BackColor = DefaultBackColor
            Preset25NameL2.BackColor = DefaultBackColor
            Preset25ShowList.BackColor = DefaultBackColor
        Else
            PresetNum25.BackColor = NonSelectedBackColor
            Preset25Chem.BackColor = NonSelectedBackColor
            Preset25NameL1.BackColor = NonSelectedBackColor
            Preset25NameL2.BackColor = NonSelectedBackColor
            Preset25ShowList.BackColor = NonSelectedBackColor
        End If
        ' Extra presets use the PresetNumT/PresetT names, and the T number is PNum minus 25.
        ' Example: PNum 26 selects T1 and PNum 75 selects T50.
        If PNum = 26 Then
            'Clear selected channel
            PresetNumT1.BackColor = DefaultBackColor
            ' The T rows have the same five fields as the standard rows: number, chemistry, two
            ' name lines and the list field. The highlight therefore looks the same in both lists,
            ' and only the control names differ.
            PresetT1Chem.BackColor = DefaultBackColor
            PresetT1NameL1.BackColor = DefaultBackColor
            PresetT1NameL2.BackColor = DefaultBackColor
            PresetT1ShowList.BackColor = DefaultBackColor
        Else
            ' For any PNum from 1 to 25, this block takes its Else branch, as do the other T
            ' blocks tested against a literal, because those literals start at 26.
            PresetNumT1.BackColor = NonSelectedBackColor
            PresetT1Chem.BackColor = NonSelectedBackColor
            PresetT1NameL1.BackColor = NonSelectedBackColor
            PresetT1NameL2.BackColor = NonSelectedBackColor
            PresetT1ShowList.BackColor = NonSelectedBackColor
        End If
        ' PNum 27 minus 25 gives T2.
        If PNum = 27 Then
            'Clear selected channel
            PresetNumT2.BackColor = DefaultBackColor
            PresetT2Chem.BackColor = DefaultBackColor
            PresetT2NameL1.BackColor = DefaultBackColor
            PresetT2NameL2.BackColor = DefaultBackColor
            PresetT2ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT2.BackColor = NonSelectedBackColor
            PresetT2Chem.BackColor = NonSelectedBackColor
            PresetT2NameL1.BackColor = NonSelectedBackColor
            PresetT2NameL2.BackColor = NonSelectedBackColor
            PresetT2ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 28 Then
            'Clear selected channel
            PresetNumT3.BackColor = DefaultBackColor
            ' PNum 28 minus 25 gives 3, which is why the T3 controls are the ones coloured here.
            PresetT3Chem.BackColor = DefaultBackColor
            PresetT3NameL1.BackColor = DefaultBackColor
            PresetT3NameL2.BackColor = DefaultBackColor
            PresetT3ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT3.BackColor = NonSelectedBackColor
            PresetT3Chem.BackColor = NonSelectedBackColor
            PresetT3NameL1.BackColor = NonSelectedBackColor
            PresetT3NameL2.BackColor = NonSelectedBackColor
            PresetT3ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 29 Then
            'Clear selected channel
            PresetNumT4.BackColor = DefaultBackColor
            ' PNum 29 reaches this branch and selects T4. In the T list the number in the If and
            ' the suffix in the control names always differ by 25, so they never match each other.
            PresetT4Chem.BackColor = DefaultBackColor
            PresetT4NameL1.BackColor = DefaultBackColor
            PresetT4NameL2.BackColor = DefaultBackColor
            PresetT4ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT4.BackColor = NonSelectedBackColor
            PresetT4Chem.BackColor = NonSelectedBackColor
            PresetT4NameL1.BackColor = NonSelectedBackColor
            PresetT4NameL2.BackColor = NonSelectedBackColor
            PresetT4ShowList.BackColor = NonSelectedBackColor
        End If
        ' PNum 30 minus 25 gives T5.
        If PNum = 30 Then
            'Clear selected channel
            PresetNumT5.BackColor = DefaultBackColor
            PresetT5Chem.BackColor = DefaultBackColor
            PresetT5NameL1.BackColor = DefaultBackColor
            PresetT5NameL2.BackColor = DefaultBackColor
            PresetT5ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT5.BackColor = NonSelectedBackColor
            PresetT5Chem.BackColor = NonSelectedBackColor
            PresetT5NameL1.BackColor = NonSelectedBackColor
            PresetT5NameL2.BackColor = NonSelectedBackColor
            PresetT5ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 31 Then
            'Clear selected channel
            PresetNumT6.BackColor = DefaultBackColor
            ' Selecting T6 needs PNum 31. A caller that passes the T number itself, 6, would
            ' highlight standard row 6 instead, because that is the block whose literal is 6.
            PresetT6Chem.BackColor = DefaultBackColor
            PresetT6NameL1.BackColor = DefaultBackColor
            PresetT6NameL2.BackColor = DefaultBackColor
            PresetT6ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT6.BackColor = NonSelectedBackColor
            PresetT6Chem.BackColor = NonSelectedBackColor
            PresetT6NameL1.BackColor = NonSelectedBackColor
            PresetT6NameL2.BackColor = NonSelectedBackColor
            PresetT6ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 32 Then
            'Clear selected channel
            PresetNumT7.BackColor = DefaultBackColor
            ' PNum 32 gives T7. To read a T suffix back as a PNum, add 25: 7 plus 25 is 32.
            PresetT7Chem.BackColor = DefaultBackColor
            PresetT7NameL1.BackColor = DefaultBackColor
            PresetT7NameL2.BackColor = DefaultBackColor
            PresetT7ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT7.BackColor = NonSelectedBackColor
            PresetT7Chem.BackColor = NonSelectedBackColor
            PresetT7NameL1.BackColor = NonSelectedBackColor
            PresetT7NameL2.BackColor = NonSelectedBackColor
            PresetT7ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 33 Then
            'Clear selected channel
            PresetNumT8.BackColor = DefaultBackColor
            ' Selecting T8 with PNum 33 leaves all 25 standard rows in the window colour, because
            ' their tests use only the literals 1 to 25.
            PresetT8Chem.BackColor = DefaultBackColor
            PresetT8NameL1.BackColor = DefaultBackColor
            PresetT8NameL2.BackColor = DefaultBackColor
            PresetT8ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT8.BackColor = NonSelectedBackColor
            PresetT8Chem.BackColor = NonSelectedBackColor
            PresetT8NameL1.BackColor = NonSelectedBackColor
            PresetT8NameL2.BackColor = NonSelectedBackColor
            PresetT8ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 34 Then
            'Clear selected channel
            PresetNumT9.BackColor = DefaultBackColor
            ' With PNum 34 this is the ninth T row, and the blocks for T10 onward still run
            ' afterwards and return their rows to the window colour.
            PresetT9Chem.BackColor = DefaultBackColor
            PresetT9NameL1.BackColor = DefaultBackColor
            PresetT9NameL2.BackColor = DefaultBackColor
            PresetT9ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT9.BackColor = NonSelectedBackColor
            PresetT9Chem.BackColor = NonSelectedBackColor
            PresetT9NameL1.BackColor = NonSelectedBackColor
            PresetT9NameL2.BackColor = NonSelectedBackColor
            PresetT9ShowList.BackColor = NonSelectedBackColor
        End If
        ' PNum 35 minus 25 gives T10.
        If PNum = 35 Then
            'Clear selected channel
            PresetNumT10.BackColor = DefaultBackColor
            PresetT10Chem.BackColor = DefaultBackColor
            PresetT10NameL1.BackColor = DefaultBackColor
            PresetT10NameL2.BackColor = DefaultBackColor
            PresetT10ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT10.BackColor = NonSelectedBackColor
            PresetT10Chem.BackColor = NonSelectedBackColor
            PresetT10NameL1.BackColor = NonSelectedBackColor
            PresetT10NameL2.BackColor = NonSelectedBackColor
            PresetT10ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 36 Then
            'Clear selected channel
            PresetNumT11.BackColor = DefaultBackColor
            ' PNum 36 selects T11. The gap of 25 between PNum and the T number holds for every T
            ' block that is tested against a literal.
            PresetT11Chem.BackColor = DefaultBackColor
            PresetT11NameL1.BackColor = DefaultBackColor
            PresetT11NameL2.BackColor = DefaultBackColor
            PresetT11ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT11.BackColor = NonSelectedBackColor
            PresetT11Chem.BackColor = NonSelectedBackColor
            PresetT11NameL1.BackColor = NonSelectedBackColor
            PresetT11NameL2.BackColor = NonSelectedBackColor
            PresetT11ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = B5ChgAmpsRec Then
            'Clear selected channel
            PresetNumT12.BackColor = DefaultBackColor
            PresetT12Chem.BackColor = DefaultBackColor
            PresetT12NameL1.BackColor = DefaultBackColor
            PresetT12NameL2.BackColor = DefaultBackColor
            PresetT12ShowList.BackColor = DefaultBackColor
        Else
            ' T12's five controls take the window colour whenever the test above is false, in the
            ' same way as every other row.
            PresetNumT12.BackColor = NonSelectedBackColor
            PresetT12Chem.BackColor = NonSelectedBackColor
            PresetT12NameL1.BackColor = NonSelectedBackColor
            PresetT12NameL2.BackColor = NonSelectedBackColor
            PresetT12ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = BeepAtZero Then
            'Clear selected channel
            PresetNumT13.BackColor = DefaultBackColor
            PresetT13Chem.BackColor = DefaultBackColor
            PresetT13NameL1.BackColor = DefaultBackColor
            PresetT13NameL2.BackColor = DefaultBackColor
            PresetT13ShowList.BackColor = DefaultBackColor
        Else
            ' Like every other row, T13 gets exactly one of its two branches on each call, so its
            ' five controls always end the call in one of the two system colours.
            PresetNumT13.BackColor = NonSelectedBackColor
            PresetT13Chem.BackColor = NonSelectedBackColor
            PresetT13NameL1.BackColor = NonSelectedBackColor
            PresetT13NameL2.BackColor = NonSelectedBackColor
            PresetT13ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 39 Then
            'Clear selected channel
            PresetNumT14.BackColor = DefaultBackColor
            ' PNum 39 selects T14, since 39 minus 25 is 14.
            PresetT14Chem.BackColor = DefaultBackColor
            PresetT14NameL1.BackColor = DefaultBackColor
            PresetT14NameL2.BackColor = DefaultBackColor
            PresetT14ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT14.BackColor = NonSelectedBackColor
            PresetT14Chem.BackColor = NonSelectedBackColor
            PresetT14NameL1.BackColor = NonSelectedBackColor
            PresetT14NameL2.BackColor = NonSelectedBackColor
            PresetT14ShowList.BackColor = NonSelectedBackColor
        End If
        ' PNum 40 minus 25 gives T15.
        If PNum = 40 Then
            'Clear selected channel
            PresetNumT15.BackColor = DefaultBackColor
            PresetT15Chem.BackColor = DefaultBackColor
            PresetT15NameL1.BackColor = DefaultBackColor
            PresetT15NameL2.BackColor = DefaultBackColor
            PresetT15ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT15.BackColor = NonSelectedBackColor
            PresetT15Chem.BackColor = NonSelectedBackColor
            PresetT15NameL1.BackColor = NonSelectedBackColor
            PresetT15NameL2.BackColor = NonSelectedBackColor
            PresetT15ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 41 Then
            'Clear selected channel
            PresetNumT16.BackColor = DefaultBackColor
            ' PNum 41 gives T16. Going the other way, T16 plus 25 brings back the 41 tested above.
            PresetT16Chem.BackColor = DefaultBackColor
            PresetT16NameL1.BackColor = DefaultBackColor
            PresetT16NameL2.BackColor = DefaultBackColor
            PresetT16ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT16.BackColor = NonSelectedBackColor
            PresetT16Chem.BackColor = NonSelectedBackColor
            PresetT16NameL1.BackColor = NonSelectedBackColor
            PresetT16NameL2.BackColor = NonSelectedBackColor
            PresetT16ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 42 Then
            'Clear selected channel
            PresetNumT17.BackColor = DefaultBackColor
            ' With PNum 42, T17 takes the selected colour. No other T block with a literal test
            ' can match 42, because those literals are all different.
            PresetT17Chem.BackColor = DefaultBackColor
            PresetT17NameL1.BackColor = DefaultBackColor
            PresetT17NameL2.BackColor = DefaultBackColor
            PresetT17ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT17.BackColor = NonSelectedBackColor
            PresetT17Chem.BackColor = NonSelectedBackColor
            PresetT17NameL1.BackColor = NonSelectedBackColor
            PresetT17NameL2.BackColor = NonSelectedBackColor
            PresetT17ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 43 Then
            'Clear selected channel
            PresetNumT18.BackColor = DefaultBackColor
            ' PNum 43 minus 25 gives 18, so the T18 controls are the ones highlighted here.
            PresetT18Chem.BackColor = DefaultBackColor
            PresetT18NameL1.BackColor = DefaultBackColor
            PresetT18NameL2.BackColor = DefaultBackColor
            PresetT18ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT18.BackColor = NonSelectedBackColor
            PresetT18Chem.BackColor = NonSelectedBackColor
            PresetT18NameL1.BackColor = NonSelectedBackColor
            PresetT18NameL2.BackColor = NonSelectedBackColor
            PresetT18ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 44 Then
            'Clear selected channel
            PresetNumT19.BackColor = DefaultBackColor
            ' PNum 44 selects T19. Every earlier T block has already taken its Else branch by the
            ' time this line runs.
            PresetT19Chem.BackColor = DefaultBackColor
            PresetT19NameL1.BackColor = DefaultBackColor
            PresetT19NameL2.BackColor = DefaultBackColor
            PresetT19ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT19.BackColor = NonSelectedBackColor
            PresetT19Chem.BackColor = NonSelectedBackColor
            PresetT19NameL1.BackColor = NonSelectedBackColor
            PresetT19NameL2.BackColor = NonSelectedBackColor
            PresetT19ShowList.BackColor = NonSelectedBackColor
        End If
        ' PNum 45 minus 25 gives T20.
        If PNum = 45 Then
            'Clear selected channel
            PresetNumT20.BackColor = DefaultBackColor
            PresetT20Chem.BackColor = DefaultBackColor
            PresetT20NameL1.BackColor = DefaultBackColor
            PresetT20NameL2.BackColor = DefaultBackColor
            PresetT20ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT20.BackColor = NonSelectedBackColor
            PresetT20Chem.BackColor = NonSelectedBackColor
            PresetT20NameL1.BackColor = NonSelectedBackColor
            PresetT20NameL2.BackColor = NonSelectedBackColor
            PresetT20ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = B5ChgAmpsMax Then
            'Clear selected channel
            PresetNumT21.BackColor = DefaultBackColor
            PresetT21Chem.BackColor = DefaultBackColor
            PresetT21NameL1.BackColor = DefaultBackColor
            PresetT21NameL2.BackColor = DefaultBackColor
            PresetT21ShowList.BackColor = DefaultBackColor
        Else
            ' T21's controls return to the window colour here whenever the test above is false,
            ' just as the rows around it do.
            PresetNumT21.BackColor = NonSelectedBackColor
            PresetT21Chem.BackColor = NonSelectedBackColor
            PresetT21NameL1.BackColor = NonSelectedBackColor
            PresetT21NameL2.BackColor = NonSelectedBackColor
            PresetT21ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 47 Then
            'Clear selected channel
            PresetNumT22.BackColor = DefaultBackColor
            ' PNum 47 minus 25 gives 22, so these are the T22 controls, and all five of its fields
            ' change together.
            PresetT22Chem.BackColor = DefaultBackColor
            PresetT22NameL1.BackColor = DefaultBackColor
            PresetT22NameL2.BackColor = DefaultBackColor
            PresetT22ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT22.BackColor = NonSelectedBackColor
            PresetT22Chem.BackColor = NonSelectedBackColor
            PresetT22NameL1.BackColor = NonSelectedBackColor
            PresetT22NameL2.BackColor = NonSelectedBackColor
            PresetT22ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 48 Then
            'Clear selected channel
            PresetNumT23.BackColor = DefaultBackColor
            ' PNum 48 selects T23. Each T row, like each standard row, is coloured by its own
            ' block alone, and no other block touches these five controls.
            PresetT23Chem.BackColor = DefaultBackColor
            PresetT23NameL1.BackColor = DefaultBackColor
            PresetT23NameL2.BackColor = DefaultBackColor
            PresetT23ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT23.BackColor = NonSelectedBackColor
            PresetT23Chem.BackColor = NonSelectedBackColor
            PresetT23NameL1.BackColor = NonSelectedBackColor
            PresetT23NameL2.BackColor = NonSelectedBackColor
            PresetT23ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 49 Then
            'Clear selected channel
            PresetNumT24.BackColor = DefaultBackColor
            ' PNum 49 gives T24. Because the blocks run in list order, this row's colour is
            ' settled before T25 and later rows are reached.
            PresetT24Chem.BackColor = DefaultBackColor
            PresetT24NameL1.BackColor = DefaultBackColor
            PresetT24NameL2.BackColor = DefaultBackColor
            PresetT24ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT24.BackColor = NonSelectedBackColor
            PresetT24Chem.BackColor = NonSelectedBackColor
            PresetT24NameL1.BackColor = NonSelectedBackColor
            PresetT24NameL2.BackColor = NonSelectedBackColor
            PresetT24ShowList.BackColor = NonSelectedBackColor
        End If
        ' PNum 50 minus 25 gives T25.
        If PNum = 50 Then
            'Clear selected channel
            PresetNumT25.BackColor = DefaultBackColor
            PresetT25Chem.BackColor = DefaultBackColor
            PresetT25NameL1.BackColor = DefaultBackColor
            PresetT25NameL2.BackColor = DefaultBackColor
            PresetT25ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT25.BackColor = NonSelectedBackColor
            PresetT25Chem.BackColor = NonSelectedBackColor
            PresetT25NameL1.BackColor = NonSelectedBackColor
            PresetT25NameL2.BackColor = NonSelectedBackColor
            PresetT25ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 51 Then
            'Clear selected channel
            PresetNumT26.BackColor = DefaultBackColor
            ' PNum 51 selects T26. Suffix 26 is not PNum 26, which selects T1, so the two numbers
            ' must not be mixed up when matching a control to its test.
            PresetT26Chem.BackColor = DefaultBackColor
            PresetT26NameL1.BackColor = DefaultBackColor
            PresetT26NameL2.BackColor = DefaultBackColor
            PresetT26ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT26.BackColor = NonSelectedBackColor
            PresetT26Chem.BackColor = NonSelectedBackColor
            PresetT26NameL1.BackColor = NonSelectedBackColor
            PresetT26NameL2.BackColor = NonSelectedBackColor
            PresetT26ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 52 Then
            'Clear selected channel
            PresetNumT27.BackColor = DefaultBackColor
            ' PNum 52 minus 25 gives 27, so the T27 controls take the selected colour here.
            PresetT27Chem.BackColor = DefaultBackColor
            PresetT27NameL1.BackColor = DefaultBackColor
            PresetT27NameL2.BackColor = DefaultBackColor
            PresetT27ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT27.BackColor = NonSelectedBackColor
            PresetT27Chem.BackColor = NonSelectedBackColor
            PresetT27NameL1.BackColor = NonSelectedBackColor
            PresetT27NameL2.BackColor = NonSelectedBackColor
            PresetT27ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 53 Then
            'Clear selected channel
            PresetNumT28.BackColor = DefaultBackColor
            ' PNum 53 selects T28. Its Else branch below runs for every other value, including
            ' every PNum from 1 to 25.
            PresetT28Chem.BackColor = DefaultBackColor
            PresetT28NameL1.BackColor = DefaultBackColor
            PresetT28NameL2.BackColor = DefaultBackColor
            PresetT28ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT28.BackColor = NonSelectedBackColor
            PresetT28Chem.BackColor = NonSelectedBackColor
            PresetT28NameL1.BackColor = NonSelectedBackColor
            PresetT28NameL2.BackColor = NonSelectedBackColor
            PresetT28ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 54 Then
            'Clear selected channel
            PresetNumT29.BackColor = DefaultBackColor
            ' PNum 54 gives T29. The five assignments here match the five in the Else branch one
            ' for one, so the row never ends up half selected.
            PresetT29Chem.BackColor = DefaultBackColor
            PresetT29NameL1.BackColor = DefaultBackColor
            PresetT29NameL2.BackColor = DefaultBackColor
            PresetT29ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT29.BackColor = NonSelectedBackColor
            PresetT29Chem.BackColor = NonSelectedBackColor
            PresetT29NameL1.BackColor = NonSelectedBackColor
            PresetT29NameL2.BackColor = NonSelectedBackColor
            PresetT29ShowList.BackColor = NonSelectedBackColor
        End If
        ' PNum 55 minus 25 gives T30.
        If PNum = 55 Then
            'Clear selected channel
            PresetNumT30.BackColor = DefaultBackColor
            PresetT30Chem.BackColor = DefaultBackColor
            PresetT30NameL1.BackColor = DefaultBackColor
            PresetT30NameL2.BackColor = DefaultBackColor
            PresetT30ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT30.BackColor = NonSelectedBackColor
            PresetT30Chem.BackColor = NonSelectedBackColor
            PresetT30NameL1.BackColor = NonSelectedBackColor
            PresetT30NameL2.BackColor = NonSelectedBackColor
            PresetT30ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 56 Then
            'Clear selected channel
            PresetNumT31.BackColor = DefaultBackColor
            ' PNum 56 selects T31, since 56 minus 25 is 31.
            PresetT31Chem.BackColor = DefaultBackColor
            PresetT31NameL1.BackColor = DefaultBackColor
            PresetT31NameL2.BackColor = DefaultBackColor
            PresetT31ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT31.BackColor = NonSelectedBackColor
            PresetT31Chem.BackColor = NonSelectedBackColor
            PresetT31NameL1.BackColor = NonSelectedBackColor
            PresetT31NameL2.BackColor = NonSelectedBackColor
            PresetT31ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 57 Then
            'Clear selected channel
            PresetNumT32.BackColor = DefaultBackColor
            ' PNum 57 gives T32. Only the BackColor of these controls changes, so any text already
            ' in T32's fields stays as it was.
            PresetT32Chem.BackColor = DefaultBackColor
            PresetT32NameL1.BackColor = DefaultBackColor
            PresetT32NameL2.BackColor = DefaultBackColor
            PresetT32ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT32.BackColor = NonSelectedBackColor
            PresetT32Chem.BackColor = NonSelectedBackColor
            PresetT32NameL1.BackColor = NonSelectedBackColor
            PresetT32NameL2.BackColor = NonSelectedBackColor
            PresetT32ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 58 Then
            'Clear selected channel
            PresetNumT33.BackColor = DefaultBackColor
            ' PNum 58 selects T33. The blocks before it have already run and the blocks after it
            ' will still run, so where a row sits in the list does not change the result.
            PresetT33Chem.BackColor = DefaultBackColor
            PresetT33NameL1.BackColor = DefaultBackColor
            PresetT33NameL2.BackColor = DefaultBackColor
            PresetT33ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT33.BackColor = NonSelectedBackColor
            PresetT33Chem.BackColor = NonSelectedBackColor
            PresetT33NameL1.BackColor = NonSelectedBackColor
            PresetT33NameL2.BackColor = NonSelectedBackColor
            PresetT33ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 59 Then
            'Clear selected channel
            PresetNumT34.BackColor = DefaultBackColor
            ' PNum 59 gives T34, since 59 minus 25 is 34.
            PresetT34Chem.BackColor = DefaultBackColor
            PresetT34NameL1.BackColor = DefaultBackColor
            PresetT34NameL2.BackColor = DefaultBackColor
            PresetT34ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT34.BackColor = NonSelectedBackColor
            PresetT34Chem.BackColor = NonSelectedBackColor
            PresetT34NameL1.BackColor = NonSelectedBackColor
            PresetT34NameL2.BackColor = NonSelectedBackColor
            PresetT34ShowList.BackColor = NonSelectedBackColor
        End If
        ' PNum 60 minus 25 gives T35.
        If PNum = 60 Then
            'Clear selected channel
            PresetNumT35.BackColor = DefaultBackColor
            PresetT35Chem.BackColor = DefaultBackColor
            PresetT35NameL1.BackColor = DefaultBackColor
            PresetT35NameL2.BackColor = DefaultBackColor
            PresetT35ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT35.BackColor = NonSelectedBackColor
            PresetT35Chem.BackColor = NonSelectedBackColor
            PresetT35NameL1.BackColor = NonSelectedBackColor
            PresetT35NameL2.BackColor = NonSelectedBackColor
            PresetT35ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 61 Then
            'Clear selected channel
            PresetNumT36.BackColor = DefaultBackColor
            ' PNum 61 selects T36. Like every block, it writes all five fields in both branches,
            ' which keeps the count at 375 writes per call.
            PresetT36Chem.BackColor = DefaultBackColor
            PresetT36NameL1.BackColor = DefaultBackColor
            PresetT36NameL2.BackColor = DefaultBackColor
            PresetT36ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT36.BackColor = NonSelectedBackColor
            PresetT36Chem.BackColor = NonSelectedBackColor
            PresetT36NameL1.BackColor = NonSelectedBackColor
            PresetT36NameL2.BackColor = NonSelectedBackColor
            PresetT36ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 62 Then
            'Clear selected channel
            PresetNumT37.BackColor = DefaultBackColor
            ' PNum 62 gives T37, since 62 minus 25 is 37.
            PresetT37Chem.BackColor = DefaultBackColor
            PresetT37NameL1.BackColor = DefaultBackColor
            PresetT37NameL2.BackColor = DefaultBackColor
            PresetT37ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT37.BackColor = NonSelectedBackColor
            PresetT37Chem.BackColor = NonSelectedBackColor
            PresetT37NameL1.BackColor = NonSelectedBackColor
            PresetT37NameL2.BackColor = NonSelectedBackColor
            PresetT37ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = BalDeadBandMax Then
            'Clear selected channel
            PresetNumT38.BackColor = DefaultBackColor
            PresetT38Chem.BackColor = DefaultBackColor
            PresetT38NameL1.BackColor = DefaultBackColor
            PresetT38NameL2.BackColor = DefaultBackColor
            PresetT38ShowList.BackColor = DefaultBackColor
        Else
            ' T38's five controls return to the window colour whenever the test above is false,
            ' matching the Else branches of the other rows.
            PresetNumT38.BackColor = NonSelectedBackColor
            PresetT38Chem.BackColor = NonSelectedBackColor
            PresetT38NameL1.BackColor = NonSelectedBackColor
            PresetT38NameL2.BackColor = NonSelectedBackColor
            PresetT38ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 64 Then
            'Clear selected channel
            PresetNumT39.BackColor = DefaultBackColor
            ' PNum 64 selects T39. With this value, the standard rows and every other T row tested
            ' against a literal stay in the window colour.
            PresetT39Chem.BackColor = DefaultBackColor
            PresetT39NameL1.BackColor = DefaultBackColor
            PresetT39NameL2.BackColor = DefaultBackColor
            PresetT39ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT39.BackColor = NonSelectedBackColor
            PresetT39Chem.BackColor = NonSelectedBackColor
            PresetT39NameL1.BackColor = NonSelectedBackColor
            PresetT39NameL2.BackColor = NonSelectedBackColor
            PresetT39ShowList.BackColor = NonSelectedBackColor
        End If
        ' PNum 65 minus 25 gives T40.
        If PNum = 65 Then
            'Clear selected channel
            PresetNumT40.BackColor = DefaultBackColor
            PresetT40Chem.BackColor = DefaultBackColor
            PresetT40NameL1.BackColor = DefaultBackColor
            PresetT40NameL2.BackColor = DefaultBackColor
            PresetT40ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT40.BackColor = NonSelectedBackColor
            PresetT40Chem.BackColor = NonSelectedBackColor
            PresetT40NameL1.BackColor = NonSelectedBackColor
            PresetT40NameL2.BackColor = NonSelectedBackColor
            PresetT40ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 66 Then
            'Clear selected channel
            PresetNumT41.BackColor = DefaultBackColor
            ' PNum 66 gives T41, since 66 minus 25 is 41.
            PresetT41Chem.BackColor = DefaultBackColor
            PresetT41NameL1.BackColor = DefaultBackColor
            PresetT41NameL2.BackColor = DefaultBackColor
            PresetT41ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT41.BackColor = NonSelectedBackColor
            PresetT41Chem.BackColor = NonSelectedBackColor
            PresetT41NameL1.BackColor = NonSelectedBackColor
            PresetT41NameL2.BackColor = NonSelectedBackColor
            PresetT41ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 67 Then
            'Clear selected channel
            PresetNumT42.BackColor = DefaultBackColor
            ' PNum 67 selects T42. A row that sits out of view still receives its colour here and
            ' shows it when it becomes visible.
            PresetT42Chem.BackColor = DefaultBackColor
            PresetT42NameL1.BackColor = DefaultBackColor
            PresetT42NameL2.BackColor = DefaultBackColor
            PresetT42ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT42.BackColor = NonSelectedBackColor
            PresetT42Chem.BackColor = NonSelectedBackColor
            PresetT42NameL1.BackColor = NonSelectedBackColor
            PresetT42NameL2.BackColor = NonSelectedBackColor
            PresetT42ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 68 Then
            'Clear selected channel
            PresetNumT43.BackColor = DefaultBackColor
            ' PNum 68 gives T43, since 68 minus 25 is 43.
            PresetT43Chem.BackColor = DefaultBackColor
            PresetT43NameL1.BackColor = DefaultBackColor
            PresetT43NameL2.BackColor = DefaultBackColor
            PresetT43ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT43.BackColor = NonSelectedBackColor
            PresetT43Chem.BackColor = NonSelectedBackColor
            PresetT43NameL1.BackColor = NonSelectedBackColor
            PresetT43NameL2.BackColor = NonSelectedBackColor
            PresetT43ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 69 Then
            'Clear selected channel
            PresetNumT44.BackColor = DefaultBackColor
            ' PNum 69 selects T44. Its block runs after T43 and before T45 whatever PNum is,
            ' because the order of the blocks is fixed.
            PresetT44Chem.BackColor = DefaultBackColor
            PresetT44NameL1.BackColor = DefaultBackColor
            PresetT44NameL2.BackColor = DefaultBackColor
            PresetT44ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT44.BackColor = NonSelectedBackColor
            PresetT44Chem.BackColor = NonSelectedBackColor
            PresetT44NameL1.BackColor = NonSelectedBackColor
            PresetT44NameL2.BackColor = NonSelectedBackColor
            PresetT44ShowList.BackColor = NonSelectedBackColor
        End If
        ' PNum 70 minus 25 gives T45.
        If PNum = 70 Then
            'Clear selected channel
            PresetNumT45.BackColor = DefaultBackColor
            PresetT45Chem.BackColor = DefaultBackColor
            PresetT45NameL1.BackColor = DefaultBackColor
            PresetT45NameL2.BackColor = DefaultBackColor
            PresetT45ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT45.BackColor = NonSelectedBackColor
            PresetT45Chem.BackColor = NonSelectedBackColor
            PresetT45NameL1.BackColor = NonSelectedBackColor
            PresetT45NameL2.BackColor = NonSelectedBackColor
            PresetT45ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 71 Then
            'Clear selected channel
            PresetNumT46.BackColor = DefaultBackColor
            ' PNum 71 gives T46, since 71 minus 25 is 46.
            PresetT46Chem.BackColor = DefaultBackColor
            PresetT46NameL1.BackColor = DefaultBackColor
            PresetT46NameL2.BackColor = DefaultBackColor
            PresetT46ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT46.BackColor = NonSelectedBackColor
            PresetT46Chem.BackColor = NonSelectedBackColor
            PresetT46NameL1.BackColor = NonSelectedBackColor
            PresetT46NameL2.BackColor = NonSelectedBackColor
            PresetT46ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 72 Then
            'Clear selected channel
            PresetNumT47.BackColor = DefaultBackColor
            ' PNum 72 selects T47. It is one of the last literal tests, so a PNum above the
            ' literals used here still leaves this row in the window colour.
            PresetT47Chem.BackColor = DefaultBackColor
            PresetT47NameL1.BackColor = DefaultBackColor
            PresetT47NameL2.BackColor = DefaultBackColor
            PresetT47ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT47.BackColor = NonSelectedBackColor
            PresetT47Chem.BackColor = NonSelectedBackColor
            PresetT47NameL1.BackColor = NonSelectedBackColor
            PresetT47NameL2.BackColor = NonSelectedBackColor
            PresetT47ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = 73 Then
            'Clear selected channel
            PresetNumT48.BackColor = DefaultBackColor
            ' PNum 73 gives T48, since 73 minus 25 is 48.
            PresetT48Chem.BackColor = DefaultBackColor
            PresetT48NameL1.BackColor = DefaultBackColor
            PresetT48NameL2.BackColor = DefaultBackColor
            PresetT48ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT48.BackColor = NonSelectedBackColor
            PresetT48Chem.BackColor = NonSelectedBackColor
            PresetT48NameL1.BackColor = NonSelectedBackColor
            PresetT48NameL2.BackColor = NonSelectedBackColor
            PresetT48ShowList.BackColor = NonSelectedBackColor
        End If
        ' PNum 74 minus 25 gives T49.
        If PNum = 74 Then
            'Clear selected channel
            PresetNumT49.BackColor = DefaultBackColor
            PresetT49Chem.BackColor = DefaultBackColor
            PresetT49NameL1.BackColor = DefaultBackColor
            PresetT49NameL2.BackColor = DefaultBackColor
            PresetT49ShowList.BackColor = DefaultBackColor
        Else
            PresetNumT49.BackColor = NonSelectedBackColor
            PresetT49Chem.BackColor = NonSelectedBackColor
            PresetT49NameL1.BackColor = NonSelectedBackColor
            PresetT49NameL2.BackColor = NonSelectedBackColor
            PresetT49ShowList.BackColor = NonSelectedBackColor
        End If
        If PNum = TotalPresets Then
            'Clear selected channel
            PresetNumT50.BackColor = DefaultBackColor
            PresetT50Chem.BackColor = DefaultBackColor
            PresetT50NameL1.BackColor = DefaultBackColor
            PresetT50NameL2.BackColor = DefaultBackColor
            PresetT50ShowList.BackColor = DefaultBackColor
        Else
            ' The Else branch of T50 holds the last colour assignments in the method. After them,
            ' the timer stops and the only step left is the log write.
            PresetNumT50.BackColor = NonSelectedBackColor
            PresetT50Chem.BackColor = NonSelectedBackColor
            PresetT50NameL1.BackColor = NonSelectedBackColor
            PresetT50NameL2.BackColor = NonSelectedBackColor
            PresetT50ShowList.BackColor = NonSelectedBackColor
        End If
        ' The timer stops before the log write, so the cost of logging is not counted. Changing
        ' BackColor only marks the controls for repainting. The actual drawing happens later, when
        ' the message loop handles the paint requests, so the figure excludes paint time.
        sw.Stop()
        ' ElapsedMilliseconds is truncated to whole milliseconds, so a fast run logs 0. The line
        ' reads, for example, "HilightSelectedPreset 12  3mS" with two spaces before the time. The
        ' number shown comes from PresetSelected, not from the PNum argument.
        WriteLogBox("HilightSelectedPreset " & PresetSelected.ToString & "  " & sw.ElapsedMilliseconds.ToString & "mS")
    End Sub
End Class
