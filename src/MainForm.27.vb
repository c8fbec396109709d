Partial Public Class MainForm
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each handler maps one tile to preset number tile + 25 and always passes False as the second
    ''' argument. Across T5 to T45 that gives presets 30 to 70. Each handler is tied to its control
    ''' through its Handles clause, which names a WithEvents field, so renaming or removing that
    ''' field stops the clause from compiling.
    ''' </summary>
    Private Sub PresetT5Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT5Chem.Click
        ' Tile T5 selects preset 30 from its chemistry label, its list button and its number.
        ChangePreset(TrickleTimeout1Val, False)
    End Sub
    ''' <summary>
    ''' Enter runs when the list button gains focus, so tabbing onto it selects the preset without a
    ''' click. If a click also moves focus here, Enter runs before Click, and ChangePreset gets the
    ''' same value twice in a row. ChangePreset must therefore accept a repeat of the preset that is
    ''' already selected.
    ''' </summary>
    Private Sub PresetT5ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT5ShowList.Enter
        ' Passes the named constant TrickleTimeout1Val instead of a literal, so tile T5's preset
        ' is set where that constant is declared. Tile T6 passes 31, so the run of presets stays
        ' unbroken only while the constant equals 30.
        ChangePreset(TrickleTimeout1Val, False)
    End Sub
    ''' <summary>
    ''' Both Enter and Click are kept on the list button. Focus can arrive by keyboard with no
    ''' click, and a click on a button that already has focus raises no Enter, so each event covers
    ''' a case the other misses.
    ''' </summary>
    Private Sub PresetT5ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT5ShowList.Click
        ' Neither sender nor e is read, so the result does not depend on which control raised the
        ' event or how it was raised. The preset comes only from the constant passed here.
        ChangePreset(TrickleTimeout1Val, False)
    End Sub
    ''' <summary>
    ''' Only Click is handled for the tile number, so it selects the preset on a mouse press alone.
    ''' </summary>
    Private Sub PresetNumT5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT5.Click
        ' Reads the same constant as both list-button handlers above it. Editing that one
        ' declaration therefore moves every T5 handler at once, while each literal tile below must
        ' be edited handler by handler.
        ChangePreset(TrickleTimeout1Val, False)
    End Sub

    ''' <summary>
    ''' Tile T6 selects preset 31 (6 + 25). The first name line handles Enter as well as Click, so
    ''' focusing it selects the preset just as focusing the list button does.
    ''' </summary>
    Private Sub PresetT6NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT6NameL1.Enter
        ' Subtracting the offset gives back the tile number, 31 − 25 = 6. This is a quick check
        ' that a literal was not copied from a neighbouring tile.
        ChangePreset(31, False)
    End Sub
    ''' <summary>
    ''' When Enter has already fired for this click, this passes 31 a second time. That repeat is
    ''' expected, as described for the T5 list button.
    ''' </summary>
    Private Sub PresetT6NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT6NameL1.Click
        ' Every call in this file passes False as the second argument, so none of these tiles
        ' reaches ChangePreset with that flag set.
        ChangePreset(31, False)
    End Sub
    ''' <summary>
    ''' The second name line and the chemistry label handle only Click, so they select the preset on
    ''' a mouse press and never on focus.
    ''' </summary>
    Private Sub PresetT6NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT6NameL2.Click
        ChangePreset(31, False)
    End Sub
    ''' <summary>
    ''' The chemistry label of T6 passes the same 31 as both name lines, so a click anywhere on the
    ''' tile's text reaches one preset.
    ''' </summary>
    Private Sub PresetT6Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT6Chem.Click
        ChangePreset(31, False)
    End Sub
    ''' <summary>
    ''' This handler and the Click below both pass 31. Keeping them equal is what makes focus and
    ''' click on the same button agree.
    ''' </summary>
    Private Sub PresetT6ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT6ShowList.Enter
        ChangePreset(31, False)
    End Sub
    ''' <summary>
    ''' When a click moves focus here, Enter and then Click both run on the form's UI thread, one
    ''' after the other. ChangePreset therefore returns from the Enter call before this second call
    ''' begins.
    ''' </summary>
    Private Sub PresetT6ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT6ShowList.Click
        ChangePreset(31, False)
    End Sub
    ''' <summary>
    ''' All seven handlers of a tile must pass one value. A mismatch would let different parts of
    ''' one tile select different presets.
    ''' </summary>
    Private Sub PresetNumT6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT6.Click
        ChangePreset(31, False)
    End Sub

    ''' <summary>
    ''' Tile T7 selects preset 32 (7 + 25).
    ''' </summary>
    Private Sub PresetT7NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT7NameL1.Enter
        ' 32 is exactly one above T6's 31, matching the one-step gap between tile numbers 6 and 7.
        ' The offset of 25 therefore holds between adjacent tiles.
        ChangePreset(32, False)
    End Sub
    Private Sub PresetT7NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT7NameL1.Click
        ' When a mouse press gives the first name line focus, the Enter handler above has already
        ' passed 32, so this call repeats that value.
        ChangePreset(32, False)
    End Sub
    Private Sub PresetT7NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT7NameL2.Click
        ' No tile in this file gives its second name line an Enter handler. Of the two name lines,
        ' only the first reacts to focus.
        ChangePreset(32, False)
    End Sub
    Private Sub PresetT7Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT7Chem.Click
        ChangePreset(32, False)
    End Sub
    ''' <summary>
    ''' A click that moves focus onto this button runs Enter and then Click, both with 32.
    ''' </summary>
    Private Sub PresetT7ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT7ShowList.Enter
        ChangePreset(32, False)
    End Sub
    Private Sub PresetT7ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT7ShowList.Click
        ChangePreset(32, False)
    End Sub
    Private Sub PresetNumT7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT7.Click
        ' The tile number label reacts to Click only, so reaching it by keyboard leaves the
        ' selected preset where it was.
        ChangePreset(32, False)
    End Sub

    ''' <summary>
    ''' Tile T8 selects preset 33 (8 + 25). Because these values are literals, moving a tile means
    ''' changing all seven of its handlers together.
    ''' </summary>
    Private Sub PresetT8NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT8NameL1.Enter
        ' 33 − 25 = 8. If this literal were 34, tiles T8 and T9 would select the same preset and
        ' no handler here would pass 33.
        ChangePreset(33, False)
    End Sub
    Private Sub PresetT8NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT8NameL1.Click
        ChangePreset(33, False)
    End Sub
    Private Sub PresetT8NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT8NameL2.Click
        ' Passes the same value as the first name line, so the result is the same whichever of the
        ' two name lines the user clicks.
        ChangePreset(33, False)
    End Sub
    Private Sub PresetT8Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT8Chem.Click
        ChangePreset(33, False)
    End Sub
    Private Sub PresetT8ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT8ShowList.Enter
        ' Enter is raised whenever this button becomes the form's active control, including when
        ' code calls Focus or Select on it. Focus moved by other code therefore also selects
        ' preset 33.
        ChangePreset(33, False)
    End Sub
    Private Sub PresetT8ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT8ShowList.Click
        ChangePreset(33, False)
    End Sub
    Private Sub PresetNumT8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT8.Click
        ' Closes tile T8 with the same 33 as its other handlers, so no control on this tile
        ' selects a neighbour's preset.
        ChangePreset(33, False)
    End Sub

    ''' <summary>
    ''' Tile T9 selects preset 34 (9 + 25).
    ''' </summary>
    Private Sub PresetT9NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT9NameL1.Enter
        ChangePreset(34, False)
    End Sub
    Private Sub PresetT9NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT9NameL1.Click
        ' Passes 34 on a click on the first name line, whether or not its Enter handler ran just
        ' before.
        ChangePreset(34, False)
    End Sub
    Private Sub PresetT9NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT9NameL2.Click
        ChangePreset(34, False)
    End Sub
    Private Sub PresetT9Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT9Chem.Click
        ' The chemistry label passes the same 34 as every other T9 control, so the tile selects
        ' one preset whatever part of it is clicked.
        ChangePreset(34, False)
    End Sub
    ''' <summary>
    ''' Focus arriving here by Tab alone selects preset 34 through Enter, with no Click following.
    ''' </summary>
    Private Sub PresetT9ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT9ShowList.Enter
        ChangePreset(34, False)
    End Sub
    Private Sub PresetT9ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT9ShowList.Click
        ChangePreset(34, False)
    End Sub
    Private Sub PresetNumT9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT9.Click
        ' 34 − 25 = 9 matches the tile's name, confirming the offset on the last handler of this
        ' tile.
        ChangePreset(34, False)
    End Sub

    ''' <summary>
    ''' Tile T10 selects preset 35 (10 + 25). This is the first tile whose number has two digits,
    ''' and the offset stays the same.
    ''' </summary>
    Private Sub PresetT10NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT10NameL1.Enter
        ' 35 − 25 = 10. The step from T9's 34 to 35 is one, as it is between any two neighbouring
        ' tiles here.
        ChangePreset(35, False)
    End Sub
    Private Sub PresetT10NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT10NameL1.Click
        ChangePreset(35, False)
    End Sub
    Private Sub PresetT10NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT10NameL2.Click
        ' A click on the second name line calls ChangePreset only once, because no Enter handler
        ' is attached to that control.
        ChangePreset(35, False)
    End Sub
    Private Sub PresetT10Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT10Chem.Click
        ChangePreset(35, False)
    End Sub
    Private Sub PresetT10ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT10ShowList.Enter
        ChangePreset(35, False)
    End Sub
    Private Sub PresetT10ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT10ShowList.Click
        ' The handler ignores its arguments, so any Click on this button passes 35, whatever
        ' raised it.
        ChangePreset(35, False)
    End Sub
    Private Sub PresetNumT10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT10.Click
        ChangePreset(35, False)
    End Sub

    ''' <summary>
    ''' Tile T11 selects preset 36 (11 + 25).
    ''' </summary>
    Private Sub PresetT11NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT11NameL1.Enter
        ' Moving onto the first name line by keyboard selects 36 at once, before any click.
        ' Stepping focus through the tile therefore changes the active preset.
        ChangePreset(36, False)
    End Sub
    Private Sub PresetT11NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT11NameL1.Click
        ChangePreset(36, False)
    End Sub
    Private Sub PresetT11NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT11NameL2.Click
        ChangePreset(36, False)
    End Sub
    Private Sub PresetT11Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT11Chem.Click
        ' Passing 36 here keeps the chemistry label in step with the other six T11 handlers.
        ChangePreset(36, False)
    End Sub
    Private Sub PresetT11ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT11ShowList.Enter
        ChangePreset(36, False)
    End Sub
    Private Sub PresetT11ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT11ShowList.Click
        ChangePreset(36, False)
    End Sub
    Private Sub PresetNumT11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT11.Click
        ' Last of the seven T11 handlers. All seven pass 36, so the tile behaves the same from
        ' every one of its controls.
        ChangePreset(36, False)
    End Sub

    ''' <summary>
    ''' Tile T12 selects preset 37 (12 + 25).
    ''' </summary>
    Private Sub PresetT12NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT12NameL1.Enter
        ' 37 − 31 = 6 equals the tile distance 12 − 6. This gives a second way to check a literal,
        ' against tile T6.
        ChangePreset(37, False)
    End Sub
    Private Sub PresetT12NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT12NameL1.Click
        ChangePreset(37, False)
    End Sub
    Private Sub PresetT12NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT12NameL2.Click
        ChangePreset(37, False)
    End Sub
    Private Sub PresetT12Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT12Chem.Click
        ChangePreset(37, False)
    End Sub
    Private Sub PresetT12ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT12ShowList.Enter
        ' Focus landing on the list button selects 37 even when the pointer is elsewhere, because
        ' Enter depends only on which control becomes active.
        ChangePreset(37, False)
    End Sub
    Private Sub PresetT12ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT12ShowList.Click
        ChangePreset(37, False)
    End Sub
    Private Sub PresetNumT12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT12.Click
        ' The number label passes 37 and not its tile number 12, so the value reaching
        ' ChangePreset is always the preset number.
        ChangePreset(37, False)
    End Sub

    ''' <summary>
    ''' Tile T13 selects preset 38 (13 + 25).
    ''' </summary>
    Private Sub PresetT13NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT13NameL1.Enter
        ' 38 − 25 = 13. Each literal rises by one from the tile before, so 38 follows T12's 37
        ' directly.
        ChangePreset(38, False)
    End Sub
    Private Sub PresetT13NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT13NameL1.Click
        ChangePreset(38, False)
    End Sub
    Private Sub PresetT13NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT13NameL2.Click
        ' Clicking the second name line gives the same preset as focusing the first, so the result
        ' does not depend on which line is hit.
        ChangePreset(38, False)
    End Sub
    Private Sub PresetT13Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT13Chem.Click
        ChangePreset(38, False)
    End Sub
    Private Sub PresetT13ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT13ShowList.Enter
        ChangePreset(38, False)
    End Sub
    Private Sub PresetT13ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT13ShowList.Click
        ' When the same click also moved focus here, this call follows Enter's call with the same
        ' 38, so both calls ask for one preset.
        ChangePreset(38, False)
    End Sub
    Private Sub PresetNumT13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT13.Click
        ChangePreset(38, False)
    End Sub

    ''' <summary>
    ''' Tile T14 selects preset 39 (14 + 25).
    ''' </summary>
    Private Sub PresetT14NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT14NameL1.Enter
        ' 39 − 25 = 14. The next tile, T15, passes 40, so no preset number is skipped between the
        ' two tiles.
        ChangePreset(39, False)
    End Sub
    Private Sub PresetT14NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT14NameL1.Click
        ChangePreset(39, False)
    End Sub
    Private Sub PresetT14NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT14NameL2.Click
        ChangePreset(39, False)
    End Sub
    Private Sub PresetT14Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT14Chem.Click
        ' If another control were added to this Handles clause, it would also pass 39, because the
        ' handler does not look at sender.
        ChangePreset(39, False)
    End Sub
    Private Sub PresetT14ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT14ShowList.Enter
        ChangePreset(39, False)
    End Sub
    Private Sub PresetT14ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT14ShowList.Click
        ChangePreset(39, False)
    End Sub
    Private Sub PresetNumT14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT14.Click
        ' Matches the 39 passed by the six T14 handlers above it.
        ChangePreset(39, False)
    End Sub

    ''' <summary>
    ''' Tile T15 selects preset 40 (15 + 25), ten presets above tile T5's 30.
    ''' </summary>
    Private Sub PresetT15NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT15NameL1.Enter
        ' 40 − 25 = 15, and 40 − 35 = 5 matches the five-tile gap back to T10's 35.
        ChangePreset(40, False)
    End Sub
    Private Sub PresetT15NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT15NameL1.Click
        ChangePreset(40, False)
    End Sub
    Private Sub PresetT15NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT15NameL2.Click
        ChangePreset(40, False)
    End Sub
    Private Sub PresetT15Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT15Chem.Click
        ' The chemistry label's Click also passes 40, so every part of tile T15 selects the same
        ' preset.
        ChangePreset(40, False)
    End Sub
    Private Sub PresetT15ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT15ShowList.Enter
        ChangePreset(40, False)
    End Sub
    Private Sub PresetT15ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT15ShowList.Click
        ' Repeats the 40 that Enter passed when the same mouse press gave this button focus. When
        ' the button already had focus, this is the only call.
        ChangePreset(40, False)
    End Sub
    Private Sub PresetNumT15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT15.Click
        ChangePreset(40, False)
    End Sub

    ''' <summary>
    ''' Tile T16 selects preset 41 (16 + 25).
    ''' </summary>
    Private Sub PresetT16NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT16NameL1.Enter
        ' 41 − 25 = 16. Focus arriving on the first name line selects 41 straight away, before any
        ' click on it completes.
        ChangePreset(41, False)
    End Sub
    Private Sub PresetT16NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT16NameL1.Click
        ChangePreset(41, False)
    End Sub
    Private Sub PresetT16NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT16NameL2.Click
        ChangePreset(41, False)
    End Sub
    Private Sub PresetT16Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT16Chem.Click
        ' Click-only, like every chemistry label in this file, so this label changes the preset
        ' only when it is clicked.
        ChangePreset(41, False)
    End Sub
    Private Sub PresetT16ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT16ShowList.Enter
        ChangePreset(41, False)
    End Sub
    Private Sub PresetT16ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT16ShowList.Click
        ' A click on this button passes 41 even when focus was already here and Enter did not
        ' fire, so the button always selects its own tile.
        ChangePreset(41, False)
    End Sub
    Private Sub PresetNumT16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT16.Click
        ChangePreset(41, False)
    End Sub

    ''' <summary>
    ''' Tile T17 selects preset 42 (17 + 25).
    ''' </summary>
    Private Sub PresetT17NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT17NameL1.Enter
        ' 42 − 25 = 17. The literal increases by exactly one per tile, as it has from T6 onward.
        ChangePreset(42, False)
    End Sub
    Private Sub PresetT17NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT17NameL1.Click
        ChangePreset(42, False)
    End Sub
    Private Sub PresetT17NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT17NameL2.Click
        ChangePreset(42, False)
    End Sub
    Private Sub PresetT17Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT17Chem.Click
        ' The chemistry label takes part in selection only through Click, passing 42 like the name
        ' lines.
        ChangePreset(42, False)
    End Sub
    Private Sub PresetT17ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT17ShowList.Enter
        ChangePreset(42, False)
    End Sub
    Private Sub PresetT17ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT17ShowList.Click
        ChangePreset(42, False)
    End Sub
    Private Sub PresetNumT17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT17.Click
        ' Passes 42, the same as the list button, so clicking the tile's number or its list button
        ' selects one preset.
        ChangePreset(42, False)
    End Sub

    ''' <summary>
    ''' Tile T18 selects preset 43 (18 + 25).
    ''' </summary>
    Private Sub PresetT18NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT18NameL1.Enter
        ' 43 − 25 = 18. A copied 42 left here would make T17 and T18 select one preset, and no
        ' handler in this file would pass 43.
        ChangePreset(43, False)
    End Sub
    Private Sub PresetT18NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT18NameL1.Click
        ChangePreset(43, False)
    End Sub
    Private Sub PresetT18NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT18NameL2.Click
        ChangePreset(43, False)
    End Sub
    Private Sub PresetT18Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT18Chem.Click
        ' The chemistry label passes 43 like the rest of the tile, so T18 has no control that
        ' selects a different preset.
        ChangePreset(43, False)
    End Sub
    Private Sub PresetT18ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT18ShowList.Enter
        ChangePreset(43, False)
    End Sub
    Private Sub PresetT18ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT18ShowList.Click
        ' Runs after Enter on a click that moved focus here, or alone on a click on a button that
        ' already has focus. Both paths pass 43.
        ChangePreset(43, False)
    End Sub
    Private Sub PresetNumT18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT18.Click
        ChangePreset(43, False)
    End Sub

    ''' <summary>
    ''' Tile T19 selects preset 44 (19 + 25).
    ''' </summary>
    Private Sub PresetT19NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT19NameL1.Enter
        ' 44 is one below T20's 45, so the run of literals has no gap between these tiles.
        ChangePreset(44, False)
    End Sub
    Private Sub PresetT19NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT19NameL1.Click
        ChangePreset(44, False)
    End Sub
    Private Sub PresetT19NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT19NameL2.Click
        ' Only a click on the second name line passes 44. Focus passing over this control does
        ' nothing.
        ChangePreset(44, False)
    End Sub
    Private Sub PresetT19Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT19Chem.Click
        ChangePreset(44, False)
    End Sub
    Private Sub PresetT19ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT19ShowList.Enter
        ' Tabbing onto this button selects 44 even when the user only passes through it on the way
        ' to another control, since Enter fires on each arrival.
        ChangePreset(44, False)
    End Sub
    Private Sub PresetT19ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT19ShowList.Click
        ChangePreset(44, False)
    End Sub
    Private Sub PresetNumT19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT19.Click
        ChangePreset(44, False)
    End Sub

    ''' <summary>
    ''' Tile T20 selects preset 45 (20 + 25). Tile and preset numbers differ here, so code that
    ''' reads the tile number cannot be passed to ChangePreset without adding 25.
    ''' </summary>
    Private Sub PresetT20NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT20NameL1.Enter
        ' 45 − 31 = 14 equals 20 − 6, the tile distance from T6, so the literal agrees with both
        ' checks.
        ChangePreset(45, False)
    End Sub
    Private Sub PresetT20NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT20NameL1.Click
        ChangePreset(45, False)
    End Sub
    Private Sub PresetT20NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT20NameL2.Click
        ChangePreset(45, False)
    End Sub
    Private Sub PresetT20Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT20Chem.Click
        ' The chemistry label passes the same 45 as the name lines, so a click on any text of tile
        ' T20 has one outcome.
        ChangePreset(45, False)
    End Sub
    Private Sub PresetT20ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT20ShowList.Enter
        ChangePreset(45, False)
    End Sub
    Private Sub PresetT20ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT20ShowList.Click
        ChangePreset(45, False)
    End Sub
    Private Sub PresetNumT20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT20.Click
        ' The number label passes 45. The number the tile is named by, 20, is never what reaches
        ' ChangePreset.
        ChangePreset(45, False)
    End Sub

    ''' <summary>
    ''' Tile T21 selects preset 46 (21 + 25).
    ''' </summary>
    Private Sub PresetT21NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT21NameL1.Enter
        ' 46 − 25 = 21. Focus on the first name line alone, with no click, is enough to select it.
        ChangePreset(46, False)
    End Sub
    Private Sub PresetT21NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT21NameL1.Click
        ChangePreset(46, False)
    End Sub
    Private Sub PresetT21NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT21NameL2.Click
        ChangePreset(46, False)
    End Sub
    Private Sub PresetT21Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT21Chem.Click
        ' The chemistry label needs a click to select 46, because it has no Enter handler.
        ChangePreset(46, False)
    End Sub
    Private Sub PresetT21ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT21ShowList.Enter
        ChangePreset(46, False)
    End Sub
    Private Sub PresetT21ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT21ShowList.Click
        ' Passes 46 again after Enter when the click also moved focus, so both calls on this
        ' button name one preset.
        ChangePreset(46, False)
    End Sub
    Private Sub PresetNumT21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT21.Click
        ChangePreset(46, False)
    End Sub

    ''' <summary>
    ''' Tile T22 selects preset 47 (22 + 25).
    ''' </summary>
    Private Sub PresetT22NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT22NameL1.Enter
        ' 47 − 25 = 22. The value is one above T21's 46 and one below T23's 48.
        ChangePreset(47, False)
    End Sub
    Private Sub PresetT22NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT22NameL1.Click
        ChangePreset(47, False)
    End Sub
    Private Sub PresetT22NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT22NameL2.Click
        ' A second name line never reacts to focus in this file, so this Click is its only way to
        ' select 47.
        ChangePreset(47, False)
    End Sub
    Private Sub PresetT22Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT22Chem.Click
        ChangePreset(47, False)
    End Sub
    Private Sub PresetT22ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT22ShowList.Enter
        ChangePreset(47, False)
    End Sub
    Private Sub PresetT22ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT22ShowList.Click
        ChangePreset(47, False)
    End Sub
    Private Sub PresetNumT22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT22.Click
        ' Every T22 handler passes 47, so a change to this tile means editing all seven literals
        ' together.
        ChangePreset(47, False)
    End Sub

    ''' <summary>
    ''' Tile T23 selects preset 48 (23 + 25).
    ''' </summary>
    Private Sub PresetT23NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT23NameL1.Enter
        ' 48 − 25 = 23. Enter on this control lets keyboard users select the tile without a mouse.
        ChangePreset(48, False)
    End Sub
    Private Sub PresetT23NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT23NameL1.Click
        ChangePreset(48, False)
    End Sub
    Private Sub PresetT23NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT23NameL2.Click
        ChangePreset(48, False)
    End Sub
    Private Sub PresetT23Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT23Chem.Click
        ' Because sender is ignored, the chemistry label passes 48 purely from this literal.
        ChangePreset(48, False)
    End Sub
    Private Sub PresetT23ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT23ShowList.Enter
        ChangePreset(48, False)
    End Sub
    Private Sub PresetT23ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT23ShowList.Click
        ' Click passes 48 here whether or not Enter has just run for the same press.
        ChangePreset(48, False)
    End Sub
    Private Sub PresetNumT23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT23.Click
        ChangePreset(48, False)
    End Sub

    ''' <summary>
    ''' Tile T24 selects preset 49 (24 + 25).
    ''' </summary>
    Private Sub PresetT24NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT24NameL1.Enter
        ' 49 − 25 = 24. Tiles T24 and T25 pass 49 and 50, keeping one preset per tile.
        ChangePreset(49, False)
    End Sub
    Private Sub PresetT24NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT24NameL1.Click
        ChangePreset(49, False)
    End Sub
    Private Sub PresetT24NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT24NameL2.Click
        ' A click on either name line gives 49, so the two lines act as one target.
        ChangePreset(49, False)
    End Sub
    Private Sub PresetT24Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT24Chem.Click
        ChangePreset(49, False)
    End Sub
    Private Sub PresetT24ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT24ShowList.Enter
        ChangePreset(49, False)
    End Sub
    Private Sub PresetT24ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT24ShowList.Click
        ChangePreset(49, False)
    End Sub
    Private Sub PresetNumT24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT24.Click
        ' The number label passes the same 49 as the rest of the tile, so its Click agrees with
        ' every other T24 handler.
        ChangePreset(49, False)
    End Sub

    ''' <summary>
    ''' Tile T25 selects preset 50 (25 + 25).
    ''' </summary>
    Private Sub PresetT25NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT25NameL1.Enter
        ' 50 − 25 = 25, the one tile in this file whose preset is exactly twice its tile number.
        ChangePreset(50, False)
    End Sub
    Private Sub PresetT25NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT25NameL1.Click
        ChangePreset(50, False)
    End Sub
    Private Sub PresetT25NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT25NameL2.Click
        ChangePreset(50, False)
    End Sub
    Private Sub PresetT25Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT25Chem.Click
        ' The chemistry label's Click passes 50, matching the name lines and the list button.
        ChangePreset(50, False)
    End Sub
    Private Sub PresetT25ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT25ShowList.Enter
        ChangePreset(50, False)
    End Sub
    Private Sub PresetT25ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT25ShowList.Click
        ' Repeats the 50 that Enter passed if this click also gave the button focus. The repeat
        ' asks for the preset that was just selected.
        ChangePreset(50, False)
    End Sub
    Private Sub PresetNumT25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT25.Click
        ChangePreset(50, False)
    End Sub

    ''' <summary>
    ''' Tile T26 selects preset 51 (26 + 25).
    ''' </summary>
    Private Sub PresetT26NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT26NameL1.Enter
        ' 51 − 25 = 26. Focusing this first name line selects 51 the same way focusing a list
        ' button does.
        ChangePreset(51, False)
    End Sub
    Private Sub PresetT26NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT26NameL1.Click
        ChangePreset(51, False)
    End Sub
    Private Sub PresetT26NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT26NameL2.Click
        ChangePreset(51, False)
    End Sub
    Private Sub PresetT26Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT26Chem.Click
        ' The chemistry label reacts to Click only, so it never selects 51 through focus alone.
        ChangePreset(51, False)
    End Sub
    Private Sub PresetT26ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT26ShowList.Enter
        ChangePreset(51, False)
    End Sub
    Private Sub PresetT26ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT26ShowList.Click
        ChangePreset(51, False)
    End Sub
    Private Sub PresetNumT26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT26.Click
        ' The number label passes 51 like the six other T26 handlers.
        ChangePreset(51, False)
    End Sub

    ''' <summary>
    ''' Tile T27 selects preset 52 (27 + 25).
    ''' </summary>
    Private Sub PresetT27NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT27NameL1.Enter
        ' 52 − 31 = 21 equals 27 − 6, so this literal agrees with the T6 reference tile.
        ChangePreset(52, False)
    End Sub
    Private Sub PresetT27NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT27NameL1.Click
        ChangePreset(52, False)
    End Sub
    Private Sub PresetT27NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT27NameL2.Click
        ' The second name line selects 52 on a click only. Tabbing onto it leaves the current
        ' preset unchanged.
        ChangePreset(52, False)
    End Sub
    Private Sub PresetT27Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT27Chem.Click
        ChangePreset(52, False)
    End Sub
    Private Sub PresetT27ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT27ShowList.Enter
        ChangePreset(52, False)
    End Sub
    Private Sub PresetT27ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT27ShowList.Click
        ' Click here runs after Enter when focus moves on the same press. The handlers run one
        ' after the other on the UI thread, so the two calls never overlap.
        ChangePreset(52, False)
    End Sub
    Private Sub PresetNumT27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT27.Click
        ChangePreset(52, False)
    End Sub

    ''' <summary>
    ''' Tile T28 selects preset 53 (28 + 25).
    ''' </summary>
    Private Sub PresetT28NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT28NameL1.Enter
        ' 53 − 25 = 28. A duplicate of 52 or 54 here would give two tiles one preset.
        ChangePreset(53, False)
    End Sub
    Private Sub PresetT28NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT28NameL1.Click
        ChangePreset(53, False)
    End Sub
    Private Sub PresetT28NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT28NameL2.Click
        ChangePreset(53, False)
    End Sub
    Private Sub PresetT28Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT28Chem.Click
        ' The chemistry label passes 53, so the whole of tile T28 maps to one preset.
        ChangePreset(53, False)
    End Sub
    Private Sub PresetT28ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT28ShowList.Enter
        ChangePreset(53, False)
    End Sub
    Private Sub PresetT28ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT28ShowList.Click
        ChangePreset(53, False)
    End Sub
    Private Sub PresetNumT28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT28.Click
        ' Last T28 handler. Its 53 matches every other handler of the tile.
        ChangePreset(53, False)
    End Sub

    ''' <summary>
    ''' Tile T29 selects preset 54 (29 + 25).
    ''' </summary>
    Private Sub PresetT29NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT29NameL1.Enter
        ' 54 − 25 = 29. The next tile, T30, passes 55, so the sequence continues without a gap.
        ChangePreset(54, False)
    End Sub
    Private Sub PresetT29NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT29NameL1.Click
        ChangePreset(54, False)
    End Sub
    Private Sub PresetT29NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT29NameL2.Click
        ChangePreset(54, False)
    End Sub
    Private Sub PresetT29Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT29Chem.Click
        ' The chemistry label passes 54 only on a click, since it has no Enter handler.
        ChangePreset(54, False)
    End Sub
    Private Sub PresetT29ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT29ShowList.Enter
        ChangePreset(54, False)
    End Sub
    Private Sub PresetT29ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT29ShowList.Click
        ' Passes 54 on any click, so the list button selects its tile even when it already holds
        ' focus and Enter does not fire.
        ChangePreset(54, False)
    End Sub
    Private Sub PresetNumT29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT29.Click
        ChangePreset(54, False)
    End Sub

    ''' <summary>
    ''' Tile T30 selects preset 55 (30 + 25). Note that the literal 30 in TrickleTimeout1Val belongs
    ''' to tile T5, not to this tile.
    ''' </summary>
    Private Sub PresetT30NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT30NameL1.Enter
        ' 55 − 25 = 30. The preset number 55 is what reaches ChangePreset, never the tile's own
        ' number 30.
        ChangePreset(55, False)
    End Sub
    Private Sub PresetT30NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT30NameL1.Click
        ChangePreset(55, False)
    End Sub
    Private Sub PresetT30NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT30NameL2.Click
        ' A click on the second name line passes 55 once, with no preceding Enter call.
        ChangePreset(55, False)
    End Sub
    Private Sub PresetT30Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT30Chem.Click
        ChangePreset(55, False)
    End Sub
    Private Sub PresetT30ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT30ShowList.Enter
        ChangePreset(55, False)
    End Sub
    Private Sub PresetT30ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT30ShowList.Click
        ChangePreset(55, False)
    End Sub
    Private Sub PresetNumT30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT30.Click
        ' Closes tile T30 with the same 55 as its other handlers.
        ChangePreset(55, False)
    End Sub

    ''' <summary>
    ''' Tile T31 selects preset 56 (31 + 25).
    ''' </summary>
    Private Sub PresetT31NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT31NameL1.Enter
        ' 56 − 25 = 31. Preset 31 belongs to tile T6, so this tile's number and that tile's preset
        ' happen to be equal and must not be confused.
        ChangePreset(56, False)
    End Sub
    Private Sub PresetT31NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT31NameL1.Click
        ChangePreset(56, False)
    End Sub
    Private Sub PresetT31NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT31NameL2.Click
        ChangePreset(56, False)
    End Sub
    Private Sub PresetT31Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT31Chem.Click
        ' The chemistry label's 56 matches the name lines, so the tile selects one preset wherever
        ' it is clicked.
        ChangePreset(56, False)
    End Sub
    Private Sub PresetT31ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT31ShowList.Enter
        ChangePreset(56, False)
    End Sub
    Private Sub PresetT31ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT31ShowList.Click
        ' Follows Enter's 56 when the click also moved focus, or stands alone when focus was
        ' already here.
        ChangePreset(56, False)
    End Sub
    Private Sub PresetNumT31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT31.Click
        ChangePreset(56, False)
    End Sub

    ''' <summary>
    ''' Tile T32 selects preset 57 (32 + 25).
    ''' </summary>
    Private Sub PresetT32NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT32NameL1.Enter
        ' 57 − 25 = 32. As on tile T31, the tile number 32 is also the preset of another tile, T7.
        ChangePreset(57, False)
    End Sub
    Private Sub PresetT32NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT32NameL1.Click
        ChangePreset(57, False)
    End Sub
    Private Sub PresetT32NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT32NameL2.Click
        ChangePreset(57, False)
    End Sub
    Private Sub PresetT32Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT32Chem.Click
        ' The chemistry label passes 57 and ignores sender, so only this literal decides the
        ' result.
        ChangePreset(57, False)
    End Sub
    Private Sub PresetT32ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT32ShowList.Enter
        ChangePreset(57, False)
    End Sub
    Private Sub PresetT32ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT32ShowList.Click
        ChangePreset(57, False)
    End Sub
    Private Sub PresetNumT32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT32.Click
        ' Passes the same 57 as the rest of tile T32.
        ChangePreset(57, False)
    End Sub

    ''' <summary>
    ''' Tile T33 selects preset 58 (33 + 25).
    ''' </summary>
    Private Sub PresetT33NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT33NameL1.Enter
        ' 58 − 25 = 33. Entering this control by keyboard selects 58 without a click.
        ChangePreset(58, False)
    End Sub
    Private Sub PresetT33NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT33NameL1.Click
        ChangePreset(58, False)
    End Sub
    Private Sub PresetT33NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT33NameL2.Click
        ' The second name line has no Enter handler, so only a click on it passes 58.
        ChangePreset(58, False)
    End Sub
    Private Sub PresetT33Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT33Chem.Click
        ChangePreset(58, False)
    End Sub
    Private Sub PresetT33ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT33ShowList.Enter
        ChangePreset(58, False)
    End Sub
    Private Sub PresetT33ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT33ShowList.Click
        ' A click on the list button passes 58 after Enter has done so, when focus moved on the
        ' same press.
        ChangePreset(58, False)
    End Sub
    Private Sub PresetNumT33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT33.Click
        ChangePreset(58, False)
    End Sub

    ''' <summary>
    ''' Tile T34 selects preset 59 (34 + 25). The next tile's value comes from TrickleTimeout2Val
    ''' rather than from a literal.
    ''' </summary>
    Private Sub PresetT34NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT34NameL1.Enter
        ' 59 is the last literal before tile T35, which reads TrickleTimeout2Val, and literals
        ' resume at T36 with 61.
        ChangePreset(59, False)
    End Sub
    Private Sub PresetT34NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT34NameL1.Click
        ChangePreset(59, False)
    End Sub
    Private Sub PresetT34NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT34NameL2.Click
        ChangePreset(59, False)
    End Sub
    Private Sub PresetT34Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT34Chem.Click
        ' The chemistry label passes 59 like every other T34 handler.
        ChangePreset(59, False)
    End Sub
    Private Sub PresetT34ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT34ShowList.Enter
        ChangePreset(59, False)
    End Sub
    Private Sub PresetT34ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT34ShowList.Click
        ChangePreset(59, False)
    End Sub
    Private Sub PresetNumT34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT34.Click
        ' Passes 59 from the number label, keeping T34 consistent across all seven of its
        ' handlers.
        ChangePreset(59, False)
    End Sub

    ''' <summary>
    ''' Tile T35 takes its preset from TrickleTimeout2Val, which is 60 = 35 + 25. All seven handlers
    ''' of this tile read the same constant, so one edit there moves the whole tile.
    ''' </summary>
    Private Sub PresetT35NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT35NameL1.Enter
        ' T34 passes 59 and T36 passes 61, so the sequence stays unbroken only while
        ' TrickleTimeout2Val equals 60. Any other value would put T35 out of step with its
        ' neighbours.
        ChangePreset(TrickleTimeout2Val, False)
    End Sub
    Private Sub PresetT35NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT35NameL1.Click
        ' Reads the constant at the moment of the click, the same as the Enter handler above, so
        ' focus and click on this name line cannot disagree.
        ChangePreset(TrickleTimeout2Val, False)
    End Sub
    Private Sub PresetT35NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT35NameL2.Click
        ChangePreset(TrickleTimeout2Val, False)
    End Sub
    Private Sub PresetT35Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT35Chem.Click
        ChangePreset(TrickleTimeout2Val, False)
    End Sub
    Private Sub PresetT35ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT35ShowList.Enter
        ' Focus on the T35 list button passes the constant too, so keyboard and mouse selection of
        ' this tile both follow its declaration.
        ChangePreset(TrickleTimeout2Val, False)
    End Sub
    Private Sub PresetT35ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT35ShowList.Click
        ChangePreset(TrickleTimeout2Val, False)
    End Sub
    Private Sub PresetNumT35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT35.Click
        ' The number label is the last of the seven T35 handlers that read TrickleTimeout2Val, and
        ' all seven must keep doing so for the tile to stay uniform.
        ChangePreset(TrickleTimeout2Val, False)
    End Sub

    ''' <summary>
    ''' Tile T36 selects preset 61 (36 + 25), one above TrickleTimeout2Val.
    ''' </summary>
    Private Sub PresetT36NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT36NameL1.Enter
        ' 61 − 25 = 36. Literals resume here after the named constant used on T35.
        ChangePreset(61, False)
    End Sub
    Private Sub PresetT36NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT36NameL1.Click
        ChangePreset(61, False)
    End Sub
    Private Sub PresetT36NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT36NameL2.Click
        ChangePreset(61, False)
    End Sub
    Private Sub PresetT36Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT36Chem.Click
        ' The chemistry label passes 61, matching every other T36 handler.
        ChangePreset(61, False)
    End Sub
    Private Sub PresetT36ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT36ShowList.Enter
        ChangePreset(61, False)
    End Sub
    Private Sub PresetT36ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT36ShowList.Click
        ChangePreset(61, False)
    End Sub
    Private Sub PresetNumT36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT36.Click
        ' The number label's 61 closes a tile that passes one value from every control.
        ChangePreset(61, False)
    End Sub

    ''' <summary>
    ''' Tile T37 selects preset 62 (37 + 25).
    ''' </summary>
    Private Sub PresetT37NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT37NameL1.Enter
        ' 62 − 25 = 37. Focus arriving on the first name line selects 62 before any click is
        ' handled.
        ChangePreset(62, False)
    End Sub
    Private Sub PresetT37NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT37NameL1.Click
        ChangePreset(62, False)
    End Sub
    Private Sub PresetT37NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT37NameL2.Click
        ChangePreset(62, False)
    End Sub
    Private Sub PresetT37Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT37Chem.Click
        ' The chemistry label selects 62 only when clicked.
        ChangePreset(62, False)
    End Sub
    Private Sub PresetT37ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT37ShowList.Enter
        ChangePreset(62, False)
    End Sub
    Private Sub PresetT37ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT37ShowList.Click
        ' Repeats 62 after Enter when one click both focuses and activates the button.
        ChangePreset(62, False)
    End Sub
    Private Sub PresetNumT37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT37.Click
        ChangePreset(62, False)
    End Sub

    ''' <summary>
    ''' Tile T38 selects preset 63 (38 + 25).
    ''' </summary>
    Private Sub PresetT38NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT38NameL1.Enter
        ' 63 − 25 = 38. It sits one above T37's 62 and one below T39's 64.
        ChangePreset(63, False)
    End Sub
    Private Sub PresetT38NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT38NameL1.Click
        ChangePreset(63, False)
    End Sub
    Private Sub PresetT38NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT38NameL2.Click
        ' The second name line passes 63 on a click and ignores focus.
        ChangePreset(63, False)
    End Sub
    Private Sub PresetT38Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT38Chem.Click
        ChangePreset(63, False)
    End Sub
    Private Sub PresetT38ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT38ShowList.Enter
        ChangePreset(63, False)
    End Sub
    Private Sub PresetT38ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT38ShowList.Click
        ChangePreset(63, False)
    End Sub
    Private Sub PresetNumT38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT38.Click
        ' All T38 handlers pass 63. Editing just one of them would split the tile across two
        ' presets.
        ChangePreset(63, False)
    End Sub

    ''' <summary>
    ''' Tile T39 selects preset 64 (39 + 25).
    ''' </summary>
    Private Sub PresetT39NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT39NameL1.Enter
        ' 64 − 31 = 33 equals 39 − 6, so the literal matches the T6 reference check.
        ChangePreset(64, False)
    End Sub
    Private Sub PresetT39NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT39NameL1.Click
        ChangePreset(64, False)
    End Sub
    Private Sub PresetT39NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT39NameL2.Click
        ChangePreset(64, False)
    End Sub
    Private Sub PresetT39Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT39Chem.Click
        ' The chemistry label passes 64 through Click only, like every chemistry label here.
        ChangePreset(64, False)
    End Sub
    Private Sub PresetT39ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT39ShowList.Enter
        ChangePreset(64, False)
    End Sub
    Private Sub PresetT39ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT39ShowList.Click
        ' A click on a list button that already has focus raises no Enter, so this call is then
        ' the only one for that press.
        ChangePreset(64, False)
    End Sub
    Private Sub PresetNumT39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT39.Click
        ChangePreset(64, False)
    End Sub

    ''' <summary>
    ''' Tile T40 selects preset 65 (40 + 25).
    ''' </summary>
    Private Sub PresetT40NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT40NameL1.Enter
        ' 65 − 25 = 40. Keyboard focus on the first name line selects 65 without any click.
        ChangePreset(65, False)
    End Sub
    Private Sub PresetT40NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT40NameL1.Click
        ChangePreset(65, False)
    End Sub
    Private Sub PresetT40NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT40NameL2.Click
        ' Click-only second name line, passing the same 65 as the first.
        ChangePreset(65, False)
    End Sub
    Private Sub PresetT40Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT40Chem.Click
        ChangePreset(65, False)
    End Sub
    Private Sub PresetT40ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT40ShowList.Enter
        ChangePreset(65, False)
    End Sub
    Private Sub PresetT40ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT40ShowList.Click
        ChangePreset(65, False)
    End Sub
    Private Sub PresetNumT40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT40.Click
        ' The number label passes 65, keeping tile T40 in agreement with itself.
        ChangePreset(65, False)
    End Sub

    ''' <summary>
    ''' Tile T41 selects preset 66 (41 + 25).
    ''' </summary>
    Private Sub PresetT41NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT41NameL1.Enter
        ' 66 − 25 = 41. A duplicate 65 here would leave tiles T40 and T41 selecting one preset.
        ChangePreset(66, False)
    End Sub
    Private Sub PresetT41NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT41NameL1.Click
        ChangePreset(66, False)
    End Sub
    Private Sub PresetT41NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT41NameL2.Click
        ChangePreset(66, False)
    End Sub
    Private Sub PresetT41Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT41Chem.Click
        ' The chemistry label passes 66 like the rest of tile T41.
        ChangePreset(66, False)
    End Sub
    Private Sub PresetT41ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT41ShowList.Enter
        ChangePreset(66, False)
    End Sub
    Private Sub PresetT41ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT41ShowList.Click
        ' Passes 66 after Enter when focus moves on the same press. The handlers run one after the
        ' other, so ChangePreset sees two calls in a row.
        ChangePreset(66, False)
    End Sub
    Private Sub PresetNumT41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT41.Click
        ChangePreset(66, False)
    End Sub

    ''' <summary>
    ''' Tile T42 selects preset 67 (42 + 25).
    ''' </summary>
    Private Sub PresetT42NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT42NameL1.Enter
        ' 67 − 25 = 42. Focusing this first name line is enough to select 67.
        ChangePreset(67, False)
    End Sub
    Private Sub PresetT42NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT42NameL1.Click
        ChangePreset(67, False)
    End Sub
    Private Sub PresetT42NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT42NameL2.Click
        ChangePreset(67, False)
    End Sub
    Private Sub PresetT42Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT42Chem.Click
        ' Only a click on the chemistry label passes 67. Focus on it changes nothing.
        ChangePreset(67, False)
    End Sub
    Private Sub PresetT42ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT42ShowList.Enter
        ChangePreset(67, False)
    End Sub
    Private Sub PresetT42ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT42ShowList.Click
        ChangePreset(67, False)
    End Sub
    Private Sub PresetNumT42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT42.Click
        ' The number label's 67 matches every other T42 handler.
        ChangePreset(67, False)
    End Sub

    ''' <summary>
    ''' Tile T43 selects preset 68 (43 + 25).
    ''' </summary>
    Private Sub PresetT43NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT43NameL1.Enter
        ' 68 − 25 = 43, one above T42's 67 and one below T44's 69.
        ChangePreset(68, False)
    End Sub
    Private Sub PresetT43NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT43NameL1.Click
        ChangePreset(68, False)
    End Sub
    Private Sub PresetT43NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT43NameL2.Click
        ' The second name line selects 68 on a click and has no Enter handler.
        ChangePreset(68, False)
    End Sub
    Private Sub PresetT43Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT43Chem.Click
        ChangePreset(68, False)
    End Sub
    Private Sub PresetT43ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT43ShowList.Enter
        ChangePreset(68, False)
    End Sub
    Private Sub PresetT43ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT43ShowList.Click
        ' Click on this button passes 68 even when Enter did not fire because the button already
        ' had focus.
        ChangePreset(68, False)
    End Sub
    Private Sub PresetNumT43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT43.Click
        ChangePreset(68, False)
    End Sub

    ''' <summary>
    ''' Tile T44 selects preset 69 (44 + 25).
    ''' </summary>
    Private Sub PresetT44NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT44NameL1.Enter
        ' 69 − 25 = 44. Focus on the first name line selects 69 at once.
        ChangePreset(69, False)
    End Sub
    Private Sub PresetT44NameL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT44NameL1.Click
        ChangePreset(69, False)
    End Sub
    Private Sub PresetT44NameL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT44NameL2.Click
        ChangePreset(69, False)
    End Sub
    Private Sub PresetT44Chem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT44Chem.Click
        ' The chemistry label passes 69, so clicking any text on tile T44 gives one preset.
        ChangePreset(69, False)
    End Sub
    Private Sub PresetT44ShowList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT44ShowList.Enter
        ChangePreset(69, False)
    End Sub
    Private Sub PresetT44ShowList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT44ShowList.Click
        ChangePreset(69, False)
    End Sub
    Private Sub PresetNumT44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetNumT44.Click
        ' Ends tile T44 with the same 69 as its other six handlers.
        ChangePreset(69, False)
    End Sub

    ''' <summary>
    ''' Tile T45 selects preset 70 (45 + 25), the highest preset number passed from this file.
    ''' Focusing its first name line selects it the same way as on the other tiles.
    ''' </summary>
    Private Sub PresetT45NameL1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetT45NameL1.Enter
        ' 70 − 25 = 45. From T6 to T45 the presets run from 31 to 70, each tile one above the
        ' last, with T35 reading its value from a constant.
        ChangePreset(70, False)
    End Sub

End Class
