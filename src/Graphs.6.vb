' Draws the pack-current graph into an offscreen bitmap and provides lookups that turn a
' horizontal position from 0 to 1000 into values from the log rows exposed by
' MainForm.GraphBindingSource. CellVolts and CellIR map that position through the visible time
' window (L_Time to R_Time). The amp-hour lookups instead scan forward for the first row of a
' cycle whose AhrIN or AhrOUT passes a target, and hand the row index back through RowNum so the
' next call can resume there. ShowAmpsGraph sets the shared window and scale fields (T_Time,
' L_Time, R_Time, the mouse bounds and the full ranges) and changes GraphBindingSource.Filter per
' unit, so every lookup reads whatever filter and window the last drawing left behind. Busy is
' raised while drawing runs.
Partial Public Class Graphs
    Inherits System.Windows.Forms.Form

#Region "   Methods -- Graphs" ' ---------------------------------------------- Methods - Graphs

    ''' <summary>
    ''' Returns the voltage of cell 1–16 at a position X from 0 to 1000 across the visible time
    ''' window; any other Cell number returns 0.
    ''' </summary>
    Function CellVolts(Cell As Short, X As Integer) As Single
        Dim RawL, RawR As Integer
        Dim D As DataSetChg.DataRow

        Dim C As Integer = MainForm.GraphBindingSource.Count
        CellVolts = 0
        ' Guards the divisions below against zero; when no data has set it, this writes 1 into the
        ' shared T_Time.
        If T_Time = 0 Then T_Time = 1
        ' Converts the window edges from seconds into row indexes by their share of the total
        ' logged time. Example: 500 rows, T_Time 1000, L_Time 200 and R_Time 800 give RawL 100 and
        ' RawR 400.
        RawL = CInt(C * L_Time / T_Time)
        RawR = CInt(C * R_Time / T_Time)
        ' Interpolates linearly between the two edge rows; with the numbers above, X 500 lands on
        ' row 100 + 500 * 300 / 1000 = 250. CInt rounds halves to the even number.
        X = CInt(RawL + (X * (RawR - RawL) / 1000))
        ' Clamps the index into the filtered rows, since the X offsets can push R_Time past T_Time
        ' or L_Time below zero.
        If X > C - 1 Then X = C - 1
        If X < 0 Then X = 0
        ' Reads through the binding source, so the current Filter (SlaveNum) decides which rows
        ' are counted and indexed.
        D = CType(MainForm.GraphBindingSource(X).row, DataSetChg.DataRow)
        Select Case Cell
            Case 1
                CellVolts = D.Cell1Volts
            Case 2
                CellVolts = D.Cell2Volts
            Case 3
                CellVolts = D.Cell3Volts
            Case 4
                CellVolts = D.Cell4Volts
            Case 5
                CellVolts = D.Cell5Volts
            Case 6
                CellVolts = D.Cell6Volts
            Case 7
                CellVolts = D.Cell7Volts
            Case 8
                CellVolts = D.Cell8Volts
            Case 9
                CellVolts = D.Cell9Volts
                '
            ' 2016-06-08 - 6.09
            ' Add 16 cell charger, add look up for 10 - > 16
            '
            Case 10
                CellVolts = D.Cell10Volts
            Case 11
                CellVolts = D.Cell11Volts
            Case 12
                CellVolts = D.Cell12Volts
            Case 13
                CellVolts = D.Cell13Volts
            Case 14
                CellVolts = D.Cell14Volts
            Case 15
                CellVolts = D.Cell15Volts
            Case 16
                CellVolts = D.Cell16Volts
        End Select

    End Function

    ''' <summary>
    ''' Finds the highest cell voltage at one amp-hour point of a cycle. X from 0 to 1000 is scaled
    ''' to 0..MaxAmpHours; for example, MaxAmpHours 5 and X 400 give 2 Ahr. It returns 0 and leaves
    ''' RowNum unchanged when no row qualifies.
    ''' </summary>
    Function MaxCellvsAhrV(X As Integer, ByRef RowNum As Integer, ByRef Abort As Boolean, Cycle As Integer, Charge As Boolean) As Single
        Dim Ahr As Single, Pos As Integer, Found As Boolean = False
        Ahr = (X * MaxAmpHours) / 1000
        MaxCellvsAhrV = 0
        ' Backs the start up by one row so the search resumes just before the row matched on the
        ' previous call, and a caller stepping X upward does not rescan from the top. A RowNum of
        ' 0 or 1 is left as it is.
        If RowNum > 1 Then RowNum -= 1
        ' This only takes effect when X exceeds 1000.
        If Ahr > MaxAmpHours Then Ahr = MaxAmpHours
        For Pos = RowNum To MainForm.GraphBindingSource.Count - 1
            ' Charge looks for the first mode 6 row in this cycle with AhrIN above Ahr; discharge
            ' uses mode 8 and AhrOUT. Rows are read through the filtered GraphBindingSource view.
            If MainForm.GraphBindingSource.Item(Pos).row.Cycle = Cycle Then
                If Charge Then
                    If MainForm.GraphBindingSource.Item(Pos).row.Mode = 6 Then
                        If MainForm.GraphBindingSource.Item(Pos).row.AhrIN > Ahr Then
                            Found = True
                            Exit For
                        End If
                    End If
                Else
                    If MainForm.GraphBindingSource.Item(Pos).row.Mode = 8 Then
                        If MainForm.GraphBindingSource.Item(Pos).row.AhrOUT > Ahr Then
                            Found = True
                            Exit For
                        End If
                    End If
                End If
            End If
        Next

        ' Pos holds the index where Exit For left the loop; without a match it has run past the
        ' last row, so it is used only when Found is set.
        If Found Then
            ' Hands the matched row back so the next call starts near it.
            RowNum = Pos
            MaxCellvsAhrV = CType(MainForm.GraphBindingSource.Item(Pos).row, DataSetChg.DataRow).MaxCellVolts
        End If

    End Function

    ''' <summary>
    ''' Runs the same forward amp-hour search as MaxCellvsAhrV but returns the chosen cell's
    ''' voltage, which is 0 for a Cell outside 1–16. It sets Abort when no row of the cycle reaches
    ''' the target, so a caller drawing a curve can stop once the data runs out.
    ''' </summary>
    Function CellvsAhrVolts(Cell As Short, X As Integer, ByRef RowNum As Integer, ByRef Abort As Boolean, Cycle As Integer, Charge As Boolean) As Single
        Dim Ahr As Single, Pos As Integer, Found As Boolean = False
        Dim D As DataSetChg.DataRow
        Ahr = (X * MaxAmpHours) / 1000
        CellvsAhrVolts = 0
        ' As in MaxCellvsAhrV, the search resumes one row before the last match.
        If RowNum > 1 Then RowNum -= 1
        If Ahr > MaxAmpHours Then Ahr = MaxAmpHours
        For Pos = RowNum To MainForm.GraphBindingSource.Count - 1
            ' Rows are read through the filtered GraphBindingSource view.
            If MainForm.GraphBindingSource.Item(Pos).row.Cycle = Cycle Then
                If Charge Then
                    If MainForm.GraphBindingSource.Item(Pos).row.Mode = 6 Then
                        If MainForm.GraphBindingSource.Item(Pos).row.AhrIN > Ahr Then
                            Found = True
                            Exit For
                        End If
                    End If
                Else
                    If MainForm.GraphBindingSource.Item(Pos).row.Mode = 8 Then
                        If MainForm.GraphBindingSource.Item(Pos).row.AhrOUT > Ahr Then
                            Found = True
                            Exit For
                        End If
                    End If
                End If
            End If
        Next

        If Found Then
            RowNum = Pos
            D = CType(MainForm.GraphBindingSource.Item(Pos).row, DataSetChg.DataRow)
            Select Case Cell
                Case 1
                    CellvsAhrVolts = D.Cell1Volts
                Case 2
                    CellvsAhrVolts = D.Cell2Volts
                Case 3
                    CellvsAhrVolts = D.Cell3Volts
                Case 4
                    CellvsAhrVolts = D.Cell4Volts
                Case 5
                    CellvsAhrVolts = D.Cell5Volts
                Case 6
                    CellvsAhrVolts = D.Cell6Volts
                Case 7
                    CellvsAhrVolts = D.Cell7Volts
                Case 8
                    CellvsAhrVolts = D.Cell8Volts
                Case 9
                    CellvsAhrVolts = D.Cell9Volts
                    '
                    ' 2016-06-08 - 6.09
                    ' Add 16 cell charger, add look up for 10 - > 16
                    '
                Case 10
                    CellvsAhrVolts = D.Cell10Volts
                Case 11
                    CellvsAhrVolts = D.Cell11Volts
                Case 12
                    CellvsAhrVolts = D.Cell12Volts
                Case 13
                    CellvsAhrVolts = D.Cell13Volts
                Case 14
                    CellvsAhrVolts = D.Cell14Volts
                Case 15
                    CellvsAhrVolts = D.Cell15Volts
                Case 16
                    CellvsAhrVolts = D.Cell16Volts
            End Select
        Else
            ' This function sets Abort but never clears it, so the caller must reset it before
            ' starting a new curve.
            Abort = True
        End If

    End Function

    ''' <summary>
    ''' Returns the internal resistance of cell 1–16 at position X from 0 to 1000, using the same
    ''' row mapping and clamping as CellVolts; other Cell numbers return 0.
    ''' </summary>
    Function CellIR(Cell As Short, X As Integer) As Single
        Dim RawL, RawR As Integer
        Dim D As DataSetChg.DataRow

        Dim C As Integer = MainForm.GraphBindingSource.Count
        CellIR = 0
        If T_Time = 0 Then T_Time = 1
        ' Uses the same time-to-row conversion as in CellVolts, so both lookups pick the same row
        ' for the same X.
        RawL = CInt(C * L_Time / T_Time)
        RawR = CInt(C * R_Time / T_Time)
        X = CInt(RawL + (X * (RawR - RawL) / 1000))
        If X > C - 1 Then X = C - 1
        If X < 0 Then X = 0
        D = CType(MainForm.GraphBindingSource(X).row, DataSetChg.DataRow)
        Select Case Cell
            Case 1
                CellIR = D.Cell1IR
            Case 2
                CellIR = D.Cell2IR
            Case 3
                CellIR = D.Cell3IR
            Case 4
                CellIR = D.Cell4IR
            Case 5
                CellIR = D.Cell5IR
            Case 6
                CellIR = D.Cell6IR
            Case 7
                CellIR = D.Cell7IR
            Case 8
                CellIR = D.Cell8IR
            Case 9
                CellIR = D.Cell9IR
                '
                ' 2016-06-08 - 6.09
                ' Add 16 cell charger, add look up for 10 - > 16
                '
            Case 10
                CellIR = D.Cell10IR
            Case 11
                CellIR = D.Cell11IR
            Case 12
                CellIR = D.Cell12IR
            Case 13
                CellIR = D.Cell13IR
            Case 14
                CellIR = D.Cell14IR
            Case 15
                CellIR = D.Cell15IR
            Case 16
                CellIR = D.Cell16IR
        End Select

    End Function

    ''' <summary>
    ''' Draws the pack current for the main unit and for each expansion as coloured segments over a
    ''' shaded grid and a time axis, into a new bitmap that is returned through DrawBuffer. OnScreen
    ''' is only passed on to DrawStats.
    ''' </summary>
    Sub ShowAmpsGraph(OnScreen As Boolean, PageH As Integer, PageW As Integer, ByRef DrawBuffer As Bitmap)
        ' The grid loop runs from 4 to this value, drawing 23 horizontal lines that split the plot
        ' height into 22 steps.
        Const NumberOfRows = 26

        Dim xx1, xx2 As Single
        Dim iListPointer As Short
        Dim Y As Short
        Dim Pos, CurrentRowY As Single
        Dim MaxZero, ReMaxZero As Single
        Dim Row As Single, IncX, AmpTick As Single
        Dim SameCell As Boolean
        Dim x As Short
        Dim LastMax, LastMin As Single
        Dim X1, X2 As Integer
        Dim Disable As Boolean
        Busy = True

        ' Replaces whatever bitmap the caller passed in; the caller receives the new one.
        DrawBuffer = New Bitmap(PageW, PageH)
        Dim PageGraphs As Graphics = Graphics.FromImage(DrawBuffer)

        PageGraphs.FillRectangle(ColorBrush(BackColorDialog.Color), 0, 0, PageW, PageH)

        Dim thin_pen As New Pen(GridColorDialog.Color, 1)
        Dim thick_pen As New Pen(GridColorDialog.Color, 2)

        ' Filters to the main unit first, so the row count below sets the time axis from its data
        ' alone.
        MainForm.GraphBindingSource.Filter = "SlaveNum = 0"

        PageGraphs.DrawString("PACK CURRENT", graph_font, ColorBrush(TextColorDialog.Color), CSng((PageW / 2) - 57), 6)

        ' A MinAmps of 1000 selects the flat zero scale in the Else branch; any other value builds
        ' the scale from the measured range.
        If MinAmps <> 1000 Then
            ' One tick is a twentieth of the span, and one extra tick is added above and below, so
            ' the 22 grid steps cover exactly MaxZero down to ReMaxZero. Example: MaxAmps 10,
            ' MinAmps -10 and no offsets give AmpTick 1, MaxZero 11 and ReMaxZero -11.
            AmpTick = CSng(((MaxAmps + MaxYOffset) - (MinAmps + MinYOffset)) / 20)
            MaxZero = CSng(MaxAmps + MaxYOffset) + AmpTick
            ReMaxZero = CSng(MinAmps + MinYOffset) - AmpTick
            MinYFull = MinAmps
            MaxYFull = MaxAmps
        Else
            AmpTick = 0
            MaxZero = 0
            ReMaxZero = 0
            MinYFull = 0
            MaxYFull = 0
        End If

        Pos = MaxZero
        Row = 50
        ' Stores the plot bounds in pixels and the value and time ranges in shared fields;
        ' CellVolts and CellIR read L_Time, R_Time and T_Time from here.
        T_MouseY = 57
        L_MouseX = 60
        R_MouseX = CInt((PageW - 30) - 30)
        B_MouseY = CInt(57 + (PageH - 60 - B_Margin - T_Margin))
        T_Value = MaxZero
        B_Value = ReMaxZero
        L_Time = 0 + MinXOffset
        ' Total logged seconds are the row count times DataInterval; the X offsets then shift or
        ' widen the visible window.
        T_Time = CSng(MainForm.GraphBindingSource.Count * DataInterval)
        R_Time = T_Time + MaxXOffset
        MinXFull = 0
        MaxXFull = T_Time
        For iListPointer = 4 To NumberOfRows

            ' The pens are replaced for each line so ShadeLine can give every grid line its own
            ' shade from iListPointer.
            thin_pen.Dispose()
            thick_pen.Dispose()
            thin_pen = New Pen(ShadeLine(CShort(iListPointer * 3), GridColorDialog.Color), 1)
            thick_pen = New Pen(ShadeLine(CShort(iListPointer * 3), GridColorDialog.Color), 2)

            ' Every fifth line (5, 10, 15, 20 and 25) is thick and labelled with its amp value.
            ' The first line, at Row 50 + 7 = 57, matches T_MouseY.
            If iListPointer / 5 = Int(iListPointer / 5) Then
                PageGraphs.DrawString(ScaleAmps(Pos, MaxZero - ReMaxZero), graph_font, ColorBrush(TextColorDialog.Color), 5, Row)
                PageGraphs.DrawLine(thick_pen, 60, Row + 7, PageW - 30 - 30, Row + 7)
            Else
                PageGraphs.DrawLine(thin_pen, 60, Row + 7, PageW - 30 - 30, Row + 7)
            End If

            Pos -= AmpTick
            ' Each step is one 22nd of the plot height, so the last line lands on B_MouseY.
            Row += CSng(((PageH - 60) - B_Margin - T_Margin) / 22)
        Next

        ' Disable is forced to True, so each "Disable = (condition)" test below is simply the
        ' condition.
        Disable = True
        If Disable = (MainForm.GraphBindingSource.Count = 0) Then
            ' "No Data" reflects only the main unit; each expansion is checked separately in the
            ' drawing loop.
            PageGraphs.DrawString("No Data", graph_font, ColorBrush(TextColorDialog.Color), CSng((PageW / 2) - 33), PageH - 16 - B_Margin)
            If MainForm.DisableGraphing.Checked Then PageGraphs.DrawString("Graphing is disabled in View / Preferences", graph_font, ColorBrush(TextColorDialog.Color), CSng((PageW / 2) - 120), PageH - 170 - B_Margin)
        Else
            '
            ' Draw X-Axis
            '
            If Disable = (T_Time < 300) Then
                PageGraphs.DrawString("Seconds", graph_font, ColorBrush(TextColorDialog.Color), CSng((PageW / 2) - 33), PageH - 16 - B_Margin)
                Row = 60  ' 60 pixels
                AmpTick = L_Time
                ' Draws ten ticks, a ninth of the plot width apart from pixel 60 to PageW - 60;
                ' each tick advances by a ninth of the window.
                For iListPointer = 1 To 10
                    PageGraphs.DrawLine(thick_pen, Row, CInt((PageH - 45) - B_Margin), Row, CInt((PageH - 39) - B_Margin))
                    Disable = True
                    ' The label moves left by 3, 6 or 9 pixels as the number gains digits, which
                    ' keeps it roughly centred on its tick.
                    If Disable = (AmpTick < 9.5) Then
                        PageGraphs.DrawString(Format(AmpTick, "0"), graph_font, ColorBrush(TextColorDialog.Color), Row - 3, CInt((PageH - 35) - B_Margin))
                    ElseIf Disable = (AmpTick < 99.5) Then
                        PageGraphs.DrawString(Format(AmpTick, "0"), graph_font, ColorBrush(TextColorDialog.Color), Row - 6, CInt((PageH - 35) - B_Margin))
                    ElseIf Disable Then
                        PageGraphs.DrawString(Format(AmpTick, "0"), graph_font, ColorBrush(TextColorDialog.Color), Row - 9, CInt((PageH - 35) - B_Margin))
                    End If

                    Row += CSng((PageW - 60) - 30 - 30) / 9
                    AmpTick = AmpTick + CSng((R_Time - L_Time) / 9)
                Next
            ElseIf Disable = (T_Time < 3600) Then
                PageGraphs.DrawString("Minutes", graph_font, ColorBrush(TextColorDialog.Color), CSng((PageW / 2) - 33), PageH - 16 - B_Margin)
                Row = 60  ' 60 pixels
                AmpTick = L_Time
                For iListPointer = 1 To 10
                    PageGraphs.DrawLine(thick_pen, Row, CInt((PageH - 45) - B_Margin), Row, CInt((PageH - 39) - B_Margin))
                    Disable = True
                    ' Below ten minutes one decimal is shown. Example: a tick at 270 s prints 4.5,
                    ' and a tick at 900 s prints 15.
                    If Disable = (AmpTick < (60 * 10)) Then
                        PageGraphs.DrawString(Format(AmpTick / 60, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), Row - 7, CInt((PageH - 35) - B_Margin))
                    ElseIf Disable Then
                        PageGraphs.DrawString(Format(AmpTick / 60, "0"), graph_font, ColorBrush(TextColorDialog.Color), Row - 6, CInt((PageH - 35) - B_Margin))
                    End If

                    Row += CSng((PageW - 60) - 30 - 30) / 9
                    AmpTick = AmpTick + CSng((R_Time - L_Time) / 9)
                Next
            ElseIf Disable Then
                PageGraphs.DrawString("Hours", graph_font, ColorBrush(TextColorDialog.Color), CSng((PageW / 2) - 33), PageH - 16 - B_Margin)
                Row = 60  ' 60 pixels
                AmpTick = L_Time
                For iListPointer = 1 To 10
                    PageGraphs.DrawLine(thick_pen, Row, CInt((PageH - 45) - B_Margin), Row, CInt((PageH - 39) - B_Margin))
                    Disable = True
                    ' Hours follow the same rule, with one decimal below 10 h.
                    If Disable = (AmpTick < (3600 * 10)) Then
                        PageGraphs.DrawString(Format(AmpTick / 3600, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), Row - 7, CInt((PageH - 35) - B_Margin))
                    ElseIf Disable Then
                        PageGraphs.DrawString(Format(AmpTick / 3600, "0"), graph_font, ColorBrush(TextColorDialog.Color), Row - 6, CInt((PageH - 35) - B_Margin))
                    End If

                    Row += CSng((PageW - 60) - 30 - 30) / 9
                    AmpTick = AmpTick + CSng((R_Time - L_Time) / 9)
                Next
            End If

        End If
        ' Makes one pass per row of the Info table, with the main unit first and then each
        ' expansion.
        For Y = 0 To CShort(MainForm.DataSetChg.Info.Rows.Count - 1)

            GetInfo(Y)

            ' The filter uses the SlaveNum left by GetInfo(Y). It stays on the last unit after
            ' drawing, and the lookups above then read those rows.
            MainForm.GraphBindingSource.Filter = "SlaveNum = " & Format(SlaveNum, "0")

            If Y = 0 Then
                PageGraphs.DrawString("Charge Amps", graph_font, CellBrush(1), 80, 28)
                PageGraphs.DrawString("Discharge Amps", graph_font, CellBrush(2), 190, 28)
            Else
                ' Expansion legends stack 20 pixels apart and use the colour pair 2Y+1 for charge
                ' and 2Y+2 for discharge.
                PageGraphs.DrawString("Chg. Amps Exp " & Format(SlaveNum, "0"), graph_font, CellBrush(CShort((Y * 2) + 1)), 80, ((Y * 20) - 12) + T_Margin)
                PageGraphs.DrawString("Dsch. Amps Exp " & Format(SlaveNum, "0"), graph_font, CellBrush(CShort((Y * 2) + 2)), 190, ((Y * 20) - 12) + T_Margin)
            End If
            ' A unit with no rows still gets its legend but no trace.
            If MainForm.GraphBindingSource.Count > 0 Then
                Row = 0
                ' Row is a position on the 0 to 1000 scale passed to Amps, and IncX is how far it
                ' moves per 4-pixel step. Example: a 1000-pixel plot width (PageW 1120) gives IncX
                ' 4.
                IncX = 1000 / CSng((PageW - 60) - 30 - 30) * 4
                If MaxZero <> ReMaxZero Then
                    ' Gives pixels per amp. A zero span would divide by zero, so it falls back to
                    ' 0.
                    CurrentRowY = ((PageH - 60) - B_Margin - T_Margin) / (MaxZero - ReMaxZero)
                Else
                    CurrentRowY = 0
                End If
                LastMax = 0
                LastMin = 0

                ' Draws one segment per 4 pixels, from the left plot edge to PageW - 60.
                For x = 64 To CShort((PageW - 30) - 30) Step 4                      '     End point of graph
                    '
                    ' X lines where K is time along the X axis
                    '
                    xx1 = Amps(CInt(Row))
                    xx2 = Amps(CInt(Row + IncX))

                    ' When a sample crosses MaxZero or ReMaxZero compared with the previous
                    ' sample, it is pinned to that bound so the trace runs up to the edge. Samples
                    ' that stay outside fail the range test below and are not drawn. When several
                    ' checks apply, the later one wins.
                    If xx1 < ReMaxZero And LastMax > ReMaxZero Then
                        xx1 = ReMaxZero
                    End If
                    If xx1 > MaxZero And LastMax < MaxZero Then
                        xx1 = MaxZero
                    End If
                    If xx1 > ReMaxZero And LastMax < ReMaxZero Then
                        xx1 = ReMaxZero
                    End If
                    If xx1 < MaxZero And LastMax > MaxZero Then
                        xx1 = MaxZero
                    End If
                    If xx2 < ReMaxZero And LastMin > ReMaxZero Then
                        xx2 = ReMaxZero
                    End If
                    If xx2 > MaxZero And LastMin < MaxZero Then
                        xx2 = MaxZero
                    End If
                    If xx2 > ReMaxZero And LastMin < ReMaxZero Then
                        xx2 = ReMaxZero
                    End If
                    If xx2 < MaxZero And LastMin > MaxZero Then
                        xx2 = MaxZero
                    End If

                    ' Keeps the pinned ends of this segment for the next crossing test.
                    LastMax = xx1
                    LastMin = xx2

                    ' SameCell is forced to True, as Disable is above, so each test below is just
                    ' its condition.
                    SameCell = True
                    ' A segment that crosses zero is split at the zero line: the positive part
                    ' uses the charge colour 2Y+1 and the negative part the discharge colour 2Y+2.
                    ' Example: xx1 2, xx2 -3, MaxZero 11 and CurrentRowY 10 give a charge line
                    ' from y 90 to 110 and a discharge line from 110 to 140, before the T_Margin +
                    ' 17 offset.
                    If SameCell = (xx1 > 0 And xx2 < 0) Then
                        X1 = CInt(Int((MaxZero - xx1) * CurrentRowY))
                        X2 = CInt(Int((MaxZero - 0) * CurrentRowY))
                        If xx1 >= ReMaxZero And xx1 <= MaxZero And xx2 >= ReMaxZero And xx2 <= MaxZero Then PageGraphs.DrawLine(CellPen(CShort((Y * 2) + 1)), CSng(x - 4), CSng(X1 + T_Margin + 17), CSng(x), CSng(X2 + T_Margin + 17))

                        X1 = CInt(Int((MaxZero - 0) * CurrentRowY))
                        X2 = CInt(Int((MaxZero - xx2) * CurrentRowY))
                        If xx1 >= ReMaxZero And xx1 <= MaxZero And xx2 >= ReMaxZero And xx2 <= MaxZero Then PageGraphs.DrawLine(CellPen(CShort((Y * 2) + 2)), CSng(x - 4), CSng(X1 + T_Margin + 17), CSng(x), CSng(X2 + T_Margin + 17))
                    ElseIf SameCell = (xx2 > 0 And xx1 < 0) Then
                        X1 = CInt(Int((MaxZero - 0) * CurrentRowY))
                        X2 = CInt(Int((MaxZero - xx2) * CurrentRowY))
                        If xx1 >= ReMaxZero And xx1 <= MaxZero And xx2 >= ReMaxZero And xx2 <= MaxZero Then PageGraphs.DrawLine(CellPen(CShort((Y * 2) + 1)), CSng(x - 4), CSng(X1 + T_Margin + 17), CSng(x), CSng(X2 + T_Margin + 17))

                        X1 = CInt(Int((MaxZero - xx1) * CurrentRowY))
                        X2 = CInt(Int((MaxZero - 0) * CurrentRowY))
                        If xx1 >= ReMaxZero And xx1 <= MaxZero And xx2 >= ReMaxZero And xx2 <= MaxZero Then PageGraphs.DrawLine(CellPen(CShort((Y * 2) + 2)), CSng(x - 4), CSng(X1 + T_Margin + 17), CSng(x), CSng(X2 + T_Margin + 17))
                    ElseIf SameCell Then
                        X1 = CInt(Int((MaxZero - xx1) * CurrentRowY))
                        X2 = CInt(Int((MaxZero - xx2) * CurrentRowY))

                        If xx1 >= ReMaxZero And xx1 <= MaxZero And xx2 >= ReMaxZero And xx2 <= MaxZero Then
                            ' A same-sign segment uses the charge colour only when both ends are
                            ' at or above zero, so a segment that touches zero from below is drawn
                            ' in the discharge colour.
                            If xx1 >= 0 And xx2 >= 0 Then PageGraphs.DrawLine(CellPen(CShort((Y * 2) + 1)), CSng(x - 4), CSng(X1 + T_Margin + 17), CSng(x), CSng(X2 + T_Margin + 17)) Else PageGraphs.DrawLine(CellPen(CShort((Y * 2) + 2)), CSng(x - 4), CSng(X1 + T_Margin + 17), CSng(x), CSng(X2 + T_Margin + 17))
                        End If
                    End If

                    Row += IncX
                Next
            End If
        Next

        ' The statistics are drawn last so they sit on top of the traces.
        DrawStats(PageGraphs, False, PageH, PageW, OnScreen)

        thin_pen.Dispose()
        thick_pen.Dispose()
        ' Disposing the Graphics leaves the bitmap intact for the caller.
        PageGraphs.Dispose()

        ' Busy stays True from the start of drawing until this point.
        Busy = False

    End Sub

#End Region     ' --------------------------------------------------------------- End Methods - Graphs

End Class
