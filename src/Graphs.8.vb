' Renders two line graphs, supply amps and fallback voltage, into a new off-screen bitmap. Each
' graph draws a 23-line value grid and a time axis chosen from the sample count. It then plots one
' coloured line per bay from the Info table. Each bay's rows are selected by changing the
' GraphBindingSource filter to its SlaveNum. Both methods also store the value range, time range
' and pixel bounds in shared fields for the mouse readout. They set Busy while they draw, and they
' finish by passing the Graphics object to DrawStats.
Partial Public Class Graphs

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller receives a new bitmap through DrawBuffer. The bitmap passed in is replaced, not
    ''' drawn on.
    ''' </summary>
    Public Sub ShowSupplyAmpsGraph(ByVal OnScreen As Boolean, ByVal PageH As Integer, ByVal PageW As Integer, ByRef DrawBuffer As Bitmap)

        Dim pen As Pen, gridpen As Pen
        Dim y1 As Single
        Dim y1R As Single
        Dim y2 As Single
        Dim y2R As Single
        Dim YPos As Single
        Dim t As Single, step_size As Single
        Dim b As Short
        Dim x As Short
        Dim y11, y12 As Integer
        ' Busy is True for the whole render and is cleared only after DrawStats and the disposals
        ' at the end.
        Busy = True
        DrawBuffer = New Bitmap(PageW, PageH)
        Dim g As Graphics = Graphics.FromImage(DrawBuffer)
        g.FillRectangle(ColorBrush(BackColorDialog.Color), 0, 0, PageW, PageH)

        gridpen = New Pen(GridColorDialog.Color, 1)      ' Pen color and weidth for the grid
        Dim boldgridpen As New Pen(GridColorDialog.Color, 2)
        ' With the filter set to the master rows, the Count read below for T_Time and for the "No
        ' Data" test covers only SlaveNum 0.
        MainForm.GraphBindingSource.Filter = "SlaveNum = 0"    ' Always use Master data for background stuff

        g.DrawString("SUPPLY AMPS", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 60, 6)
        Dim i As Short
        Dim ystep, ytop, ybottom, xn, ysupplystart, yd, yunit As Single
        Dim z1, z2, TF2, TF3 As Boolean
        ' MinSupplyAmps equal to 1000 is treated as "no minimum found", and every scale value
        ' falls back to zero. The scale has 20 steps across the padded data range plus one extra
        ' step above and below, so it spans 22 steps. For example, Min 10 and Max 30 with zero
        ' offsets give ystep 1, ytop 31 and ybottom 9.
        If (MinSupplyAmps <> 1000) Then
            ystep = (MaxSupplyAmps + MaxYOffset - (MinSupplyAmps + MinYOffset)) / 20  ' Max minus Min divided into 20 ys
            ytop = MaxSupplyAmps + MaxYOffset + ystep
            ybottom = MinSupplyAmps + MinYOffset - ystep
            MinYFull = MinSupplyAmps
            MaxYFull = MaxSupplyAmps
        Else
            ' With ytop equal to ybottom, YPos later becomes 0, and every point maps to the top
            ' line.
            ystep = 0
            ytop = 0
            ybottom = 0
            MinYFull = 0
            MaxYFull = 0
        End If


        ' The grid label starts at ytop and drops one ystep per grid line.
        ysupplystart = ytop
        xn = 50

        ' Display lines 
        T_MouseY = CInt(57)                      ' Establish bounderies for the mouse to find
        ' The first grid line lands at y = 57 (xn 50 + 7). The last lands at 57 + plot height, so
        ' these bounds match the drawn grid exactly.
        L_MouseX = CInt(60)
        R_MouseX = CInt(PageW - 30 - 30.0F)
        B_MouseY = CInt(57 + (PageH - 60 - B_Margin - T_Margin))
        ' T_Value and B_Value map the top and bottom mouse bounds back to values.
        T_Value = ytop
        B_Value = ybottom

        L_Time = 0 + MinXOffset            ' Time at left end of graph
        ' The time span is the master sample count times DataInterval, and MaxXOffset extends the
        ' right end.
        T_Time = CInt(MainForm.GraphBindingSource.Count * DataInterval)
        R_Time = T_Time + MaxXOffset

        For i = 4 To 26
            pen = New Pen(ShadeLine(CShort(i * 3), GridColorDialog.Color), 1)
            boldgridpen.Dispose()
            boldgridpen = New Pen(ShadeLine(CShort(i * 3), GridColorDialog.Color), 2)   ' Pen color and weidth for the grid
            ' Only multiples of 5 (5, 10, 15, 20, 25) get a bold line and a value label. With the
            ' example scale, i = 5 is labelled 30 and i = 25 is labelled 10.
            If (i / 5 = Int(i / 5)) Then                                                ' Increase intensity of pen color every lines
                g.DrawString(ScaleAmps(ysupplystart, ytop), graph_font, ColorBrush(TextColorDialog.Color), 5, xn)
                g.DrawLine(boldgridpen, 60, CSng(xn + 7), (PageW - 30) - 30.0F, CSng(xn + 7))    ' Draw gridlines
            Else
                g.DrawLine(pen, 60, CSng(xn + 7), (PageW - 30) - 30.0F, CSng(xn + 7))    ' Draw gridlines
            End If
            pen.Dispose()

            ysupplystart = ysupplystart - ystep
            ' The increment is a Single, so rounding can drift the lines slightly. Nothing snaps
            ' them to whole pixels.
            xn = xn + ((PageH - 60) - B_Margin - T_Margin) / 22
        Next i

        ' z1 = True, compared with each condition, acts like Select Case True. The first true test
        ' picks no data, seconds (under 300 s), minutes (under 3600 s) or hours.
        z1 = True

        ' Label position indicators

        If z1 = (MainForm.GraphBindingSource.Count = 0) Then
            ' The DisableGraphing note is added only on this no-data path.
            g.DrawString("No Data", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, (PageH - 16) - B_Margin)
            If MainForm.DisableGraphing.Checked Then
                g.DrawString("Graphing is disabled in View / Preferences", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 120, (PageH - 170) - B_Margin)
            End If
        ElseIf z1 = (T_Time < 300) Then
            g.DrawString("Seconds", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, (PageH - 16) - B_Margin)
            ' Ten ticks run from x = 60 to PageW - 60 in nine equal gaps, and the labels run from
            ' L_Time to R_Time in nine equal steps. For example, L_Time 0 and R_Time 180 give 0,
            ' 20, … 180.
            yd = 60 ' Start at left
            yunit = L_Time
            For i = 1 To 10
                g.DrawLine(boldgridpen, yd, PageH - 45 - B_Margin, yd, (PageH - 39) - B_Margin)
                z2 = True
                ' The label shifts left 3, 6 or 9 pixels for one, two or three-digit values to
                ' stay roughly centred on its tick. The cut-offs are at 9.5 and 99.5 because
                ' Format "0" rounds, so 9.6 already prints as "10".
                If z2 = (yunit < 9.5) Then
                    g.DrawString(Format(yunit, "0"), graph_font, ColorBrush(TextColorDialog.Color), yd - 3, PageH - 35 - B_Margin)
                ElseIf z2 = (yunit < 99.5) Then
                    g.DrawString(Format(yunit, "0"), graph_font, ColorBrush(TextColorDialog.Color), yd - 6, PageH - 35 - B_Margin)
                ElseIf z2 Then
                    g.DrawString(Format(yunit, "0"), graph_font, ColorBrush(TextColorDialog.Color), yd - 9, PageH - 35 - B_Margin)
                End If

                ' (PageW - 60) - 60 is the plot width from x = 60 to the right mouse bound.
                yd = yd + ((PageW - 60) - 30.0F - 30.0F) / 9
                yunit = yunit + (R_Time - L_Time) / 9
            Next i
        ElseIf z1 = (T_Time < 3600) Then
            g.DrawString("Minutes", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, (PageH - 16) - B_Margin)
            yd = 60 ' Start at left
            yunit = L_Time
            For i = 1 To 10
                g.DrawLine(boldgridpen, yd, PageH - 45 - B_Margin, yd, (PageH - 39) - B_Margin)
                TF3 = True
                ' Values under 10 minutes get one decimal, for example 450 s prints as 7.5. Longer
                ' times are whole minutes.
                If TF3 = (yunit < 600) Then
                    g.DrawString(Format(yunit / 60, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), yd - 7, PageH - 35 - B_Margin)
                ElseIf TF3 Then
                    g.DrawString(Format(yunit / 60, "0"), graph_font, ColorBrush(TextColorDialog.Color), yd - 6, PageH - 35 - B_Margin)
                End If
                yd = yd + ((PageW - 60) - 30.0F - 30.0F) / 9
                yunit = yunit + (R_Time - L_Time) / 9
            Next i
        ElseIf z1 Then
            g.DrawString("Hours", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, (PageH - 16) - B_Margin)
            yd = 60 ' Start at left
            yunit = L_Time
            For i = 1 To 10
                g.DrawLine(boldgridpen, yd, CSng(PageH - 45) - B_Margin, yd, (PageH - 39) - B_Margin)
                TF2 = True
                ' Under 10 hours (36000 s) the label keeps one decimal, and longer times are whole
                ' hours.
                If TF2 = (yunit < 36000) Then
                    g.DrawString(Format(yunit / 3600, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), yd - 7, (PageH - 35) - B_Margin)
                ElseIf TF2 Then
                    g.DrawString(Format(yunit / 3600, "0"), graph_font, ColorBrush(TextColorDialog.Color), yd - 6, (PageH - 35) - B_Margin)
                End If
                yd = yd + ((PageW - 60) - 30.0F - 30.0F) / 9
                yunit = yunit + (R_Time - L_Time) / 9
            Next i
        End If

        ' Each pass draws one bay. b = 0 is drawn with colour index 1 and later bays with b + 1,
        ' so the legend text and the line share a colour.
        For b = 0 To MainForm.DataSetChg.Info.Rows.Count - 1                 ' b = Bay Number

            GetInfo(b)                         ' Get all the constants for a selected bay
            ' The filter uses SlaveNum as it stands after GetInfo(b). It stays on the last bay
            ' when the loop ends.
            MainForm.GraphBindingSource.Filter = "SlaveNum = " & Format(SlaveNum, "0")

            ' The master's legend is pinned at y = 28, and the others stack 20 pixels apart from
            ' T_Margin + 8.
            If b = 0 Then
                g.DrawString("Supply Amps", graph_font, CellBrush(1), 80, CSng(28))
            Else
                g.DrawString("Supply Amps Exp " & Format(SlaveNum, "0"), graph_font, CellBrush(CShort(b + 1)), 80, CSng((b * 20) - 12 + T_Margin))
            End If

            ' A bay with no rows under its filter gets a legend but no line.
            If MainForm.GraphBindingSource.Count > 0 Then

                t = 0
                ' The sample index advances by step_size per 4-pixel column, so roughly indexes 0
                ' to 1000 are stretched across the plot whatever the page width. For example,
                ' PageW 620 gives a 500-pixel plot, step_size 8, and 125 columns with t ending at
                ' 992.
                step_size = (1000 / ((PageW - 60) - 30.0F - 30.0F)) * 4
                If ytop <> ybottom Then
                    ' YPos is pixels per unit. With the example range of 22 units over a 440-pixel
                    ' plot it is 20, so a value of 20 sits (31 - 20) * 20 = 220 pixels below the
                    ' top.
                    YPos = ((PageH - 60) - B_Margin - T_Margin) / (ytop - ybottom)
                Else
                    YPos = 0                                           ' Always plot something
                End If

                ' Both previous values start at the first samples, so the first column is not
                ' clipped against them.
                y1R = SupplyAmps(CInt(t))
                y2R = SupplyAmps(CInt(t + step_size))
                For x = 64 To (PageW - 30 - 30.0F) Step 4                 ' start and x and stop at x and step between 
                    ' Each column draws a segment from the sample at t to the one at t +
                    ' step_size. When a new value and the previous one lie on opposite sides of
                    ' ytop or ybottom, the new value is pinned to that boundary. A line leaving
                    ' the range therefore ends on the edge instead of stopping short.
                    y1 = SupplyAmps(CInt(t))
                    y2 = SupplyAmps(CInt(t + step_size))

                    ' clip lines that would flow off the graph area
                    If y1 < ybottom And y1R > ybottom Then y1 = ybottom
                    If y1 > ytop And y1R < ytop Then y1 = ytop
                    If y1 > ybottom And y1R < ybottom Then y1 = ybottom
                    If y1 < ytop And y1R > ytop Then y1 = ytop

                    If y2 < ybottom And y2R > ybottom Then y2 = ybottom
                    If y2 > ytop And y2R < ytop Then y2 = ytop
                    If y2 > ybottom And y2R < ybottom Then y2 = ybottom
                    If y2 < ytop And y2R > ytop Then y2 = ytop


                    ' Storing the pinned value matters. Once the previous value equals the
                    ' boundary, a further out-of-range value no longer satisfies the strict tests,
                    ' stays outside, and its segment is skipped.
                    y1R = y1
                    y2R = y2
                    ' Pixel offsets are measured down from ytop and truncated with Int before
                    ' conversion.
                    y11 = CInt(Int((ytop - y1) * YPos))
                    y12 = CInt(Int((ytop - y2) * YPos))

                    ' A segment is drawn only when both ends are inside the range after pinning.
                    If y1 >= ybottom And y1 <= ytop And y2 >= ybottom And y2 <= ytop Then
                        g.DrawLine(CellPen(CShort(b + 1)), x - 4, y11 + T_Margin + 17, x, y12 + T_Margin + 17)
                    End If
                    ' Each segment's t + step_size end becomes the next column's t.
                    t = t + step_size
                Next x
            End If
        Next b
        ' DrawStats runs with the last bay's filter still applied.
        DrawStats(g, False, PageH, PageW, OnScreen)
        boldgridpen.Dispose()
        gridpen.Dispose()
        g.Dispose()
        Busy = False
    End Sub

    ''' <summary>
    ''' Same layout and plotting as ShowSupplyAmpsGraph, using FallBackVolts samples. The scale is
    ''' anchored at zero instead of a measured minimum.
    ''' </summary>
    Public Sub ShowFallBackGraph(ByVal OnScreen As Boolean, ByVal PageH As Integer, ByVal PageW As Integer, ByRef DrawBuffer As Bitmap)

        Dim pen As Pen
        Dim y1 As Single
        Dim gridpen As Pen
        Dim y1R As Single
        Dim y2 As Single
        Dim y2R As Single
        Dim YPos As Single
        Dim t As Single
        Dim step_size As Single
        Dim b As Short
        Dim x As Short
        Dim ytop, ybottom, ystep, xn, fallbackstart As Single
        Dim z1, z2, TF2, TF3 As Boolean
        Dim l1, l2 As Integer
        Busy = True
        DrawBuffer = New Bitmap(PageW, PageH)
        Dim g As Graphics = Graphics.FromImage(DrawBuffer)
        g.FillRectangle(ColorBrush(BackColorDialog.Color), 0, 0, PageW, PageH)
        gridpen = New Pen(GridColorDialog.Color, 1) ' Pen color and weidth for the grid
        Dim boldgridpen = New Pen(GridColorDialog.Color, 2)
        MainForm.GraphBindingSource.Filter = "SlaveNum = 0"    ' Always use Master data for background stuff
        g.DrawString("FALLBACK VOLTAGE", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 67, 6)
        Dim i As Short
        Dim yd, yunit As Single

        ' There is no "no minimum" check here. If MaxFallBackVolts and both offsets are 0, ystep
        ' is 0, ytop equals ybottom, and YPos becomes 0. For example, Max 20 with zero offsets
        ' gives ystep 1, ytop 21 and ybottom -1.
        ystep = CSng((MaxFallBackVolts + MaxYOffset - (0 + MinYOffset)) / 20)  ' Max minus Min divided into 20 ys
        ytop = MaxFallBackVolts + MaxYOffset + ystep
        ybottom = 0 + MinYOffset - ystep
        MinYFull = 0
        MaxYFull = MaxFallBackVolts

        ' The label value starts at ytop and falls one ystep per line, so the bold lines at i = 5
        ' and i = 25 read Max and 0.
        fallbackstart = ytop
        xn = 50

        ' Display lines 
        T_MouseY = CInt(57)                      ' Establish bounderies for the mouse to find
        L_MouseX = CInt(60)
        R_MouseX = CInt(PageW - 30 - 30.0F)
        B_MouseY = CInt(57 + (PageH - 60 - B_Margin - T_Margin))

        T_Value = ytop
        B_Value = ybottom

        L_Time = 0 + MinXOffset            ' Time at left end of graph
        T_Time = CInt(MainForm.GraphBindingSource.Count * DataInterval)
        R_Time = T_Time + MaxXOffset

        ' Same 23-line grid as the supply graph, labelled through ScaleVolts.
        For i = 4 To 26

            pen = New Pen(ShadeLine(CShort(i * 3), GridColorDialog.Color), 1)
            boldgridpen.Dispose()
            boldgridpen = New Pen(ShadeLine(CShort(i * 3), GridColorDialog.Color), 2) ' Pen color and weidth for the grid
            If (i / 5 = Int(i / 5)) Then                                                ' Increase intensity of pen color every lines
                g.DrawString(ScaleVolts(fallbackstart, ytop), graph_font, ColorBrush(TextColorDialog.Color), 5, xn)
                g.DrawLine(boldgridpen, 60, CSng(xn + 7), (PageW - 30) - 30.0F, CSng(xn + 7))    ' Draw gridlines
            Else
                g.DrawLine(pen, 60, CSng(xn + 7), (PageW - 30) - 30.0F, CSng(xn + 7))    ' Draw gridlines
            End If
            pen.Dispose()

            fallbackstart = fallbackstart - ystep
            xn = xn + ((PageH - 60) - B_Margin - T_Margin) / 22

        Next i

        ' Label position indicators

        z1 = True
        ' The first true test selects the axis, exactly as in the supply graph: no data, seconds,
        ' minutes or hours.
        If z1 = (MainForm.GraphBindingSource.Count = 0) Then
            g.DrawString("No Data", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, (PageH - 16) - B_Margin)
            If MainForm.DisableGraphing.Checked Then
                g.DrawString("Graphing is disabled in View / Preferences", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 120, (PageH - 170) - B_Margin)
            End If
        ElseIf z1 = (T_Time < 300) Then
            g.DrawString("Seconds", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, (PageH - 16) - B_Margin)
            yd = 60 ' Start at left
            yunit = L_Time
            For i = 1 To 10
                g.DrawLine(boldgridpen, yd, CSng(PageH - 45) - B_Margin, yd, (PageH - 39) - B_Margin)
                z2 = True
                If z2 = (yunit < 9.5) Then
                    g.DrawString(Format(yunit, "0"), graph_font, ColorBrush(TextColorDialog.Color), yd - 3, CSng(PageH - 35) - B_Margin)
                ElseIf z2 = (yunit < 99.5) Then
                    g.DrawString(Format(yunit, "0"), graph_font, ColorBrush(TextColorDialog.Color), yd - 6, CSng(PageH - 35) - B_Margin)
                ElseIf z2 Then
                    g.DrawString(Format(yunit, "0"), graph_font, ColorBrush(TextColorDialog.Color), yd - 9, CSng(PageH - 35) - B_Margin)
                End If

                yd = yd + ((PageW - 60) - 30.0F - 30.0F) / 9
                yunit = yunit + (R_Time - L_Time) / 9
            Next i
        ElseIf z1 = (T_Time < 3600) Then
            g.DrawString("Minutes", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, (PageH - 16) - B_Margin)
            yd = 60 ' Start at left
            yunit = L_Time
            For i = 1 To 10
                g.DrawLine(boldgridpen, yd, CSng(PageH - 45) - B_Margin, yd, (PageH - 39) - B_Margin)
                TF3 = True
                If TF3 = (yunit < 600) Then
                    g.DrawString(Format(yunit / 60, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), yd - 7, CSng(PageH - 35) - B_Margin)
                ElseIf TF3 Then
                    g.DrawString(Format(yunit / 60, "0"), graph_font, ColorBrush(TextColorDialog.Color), yd - 6, CSng(PageH - 35) - B_Margin)
                End If
                yd = yd + ((PageW - 60) - 30.0F - 30.0F) / 9
                yunit = yunit + (R_Time - L_Time) / 9
            Next i
        ElseIf z1 Then
            g.DrawString("Hours", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, (PageH - 16) - B_Margin)
            yd = 60 ' Start at left
            yunit = L_Time
            For i = 1 To 10
                g.DrawLine(boldgridpen, yd, CSng(PageH - 45) - B_Margin, yd, (PageH - 39) - B_Margin)
                TF2 = True
                If TF2 = (yunit < 36000) Then
                    g.DrawString(Format(yunit / 3600, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), yd - 7, CSng(PageH - 35) - B_Margin)
                ElseIf TF2 Then
                    g.DrawString(Format(yunit / 3600, "0"), graph_font, ColorBrush(TextColorDialog.Color), yd - 6, CSng(PageH - 35) - B_Margin)
                End If
                yd = yd + ((PageW - 60) - 30.0F - 30.0F) / 9
                yunit = yunit + (R_Time - L_Time) / 9
            Next i
        End If
        ' One pass per Info row. SlaveNum and Chem8 are read after GetInfo(b) for that bay.
        For b = 0 To MainForm.DataSetChg.Info.Rows.Count - 1                 ' b = Bay Number

            GetInfo(b)                         ' Get all the constants for a selected bay
            MainForm.GraphBindingSource.Filter = "SlaveNum = " & Format(SlaveNum, "0")

            If b = 0 Then
                g.DrawString("Fallback Volts", graph_font, CellBrush(1), 80, CSng(28))
            Else
                g.DrawString("Fallback Volts Exp " & Format(SlaveNum, "0"), graph_font, CellBrush(CShort(b + 1)), 80, CSng((b * 20) - 12 + T_Margin))
            End If

            z2 = True
            ' The empty first branch skips the chemistry message when this bay has no rows.
            If z2 = (MainForm.GraphBindingSource.Count = 0) Then
            ElseIf z2 = ((Chem8 <> 6) And (Chem8 <> 7)) Then
                ' Every bay whose Chem8 is neither 6 nor 7 draws this message at the same spot.
                ' Plotting below still runs for that bay when it has rows.
                g.DrawString("Fallback can only be shown on NiCd/NiMH chemistries.", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 180, (PageH - T_Margin - B_Margin) / 2 - 20)
            End If

            ' The plotting block matches the supply graph, with FallBackVolts in place of
            ' SupplyAmps.
            If MainForm.GraphBindingSource.Count > 0 Then

                t = 0
                ' Same index stretch as the supply graph: about 0 to 1000 samples across the plot
                ' width.
                step_size = (1000 / ((PageW - 60) - 30.0F - 30.0F)) * 4
                If ytop <> ybottom Then
                    YPos = ((PageH - 60) - B_Margin - T_Margin) / (ytop - ybottom)
                Else
                    YPos = 0                                           ' Always plot something
                End If
                ' The previous values are seeded from the first two samples, so the first column
                ' is never pinned.
                y1R = FallBackVolts(CInt(t))
                y2R = FallBackVolts(CInt(t + step_size))
                ' The same pinning rule applies. A new value on the other side of ytop or ybottom
                ' from the previous one is moved onto that boundary.
                For x = 64 To (PageW - 30 - 30.0F) Step 4                 ' start and x and stop at x and step between 
                    y1 = FallBackVolts(CInt(t))
                    y2 = FallBackVolts(CInt(t + step_size))
                    ' clip lines that would flow off the graph area
                    If y1 < ybottom And y1R > ybottom Then y1 = ybottom
                    If y1 > ytop And y1R < ytop Then y1 = ytop
                    If y1 > ybottom And y1R < ybottom Then y1 = ybottom
                    If y1 < ytop And y1R > ytop Then y1 = ytop

                    If y2 < ybottom And y2R > ybottom Then y2 = ybottom
                    If y2 > ytop And y2R < ytop Then y2 = ytop
                    If y2 > ybottom And y2R < ybottom Then y2 = ybottom
                    If y2 < ytop And y2R > ytop Then y2 = ytop

                    y1R = y1
                    y2R = y2

                    ' These are pixel offsets below the top line, truncated with Int, before
                    ' T_Margin + 17 is added.
                    l1 = CInt(Int((ytop - y1) * YPos))
                    l2 = CInt(Int((ytop - y2) * YPos))

                    ' Segments with either end still outside ybottom to ytop are left undrawn.
                    If y1 >= ybottom And y1 <= ytop And y2 >= ybottom And y2 <= ytop Then
                        g.DrawLine(CellPen(CShort(b + 1)), x - 4, l1 + T_Margin + 17, x, l2 + T_Margin + 17)
                    End If
                    t = t + step_size
                Next x
            End If
        Next b

        ' Stats are drawn over the finished graph before the pens and Graphics are released and
        ' Busy is cleared.
        DrawStats(g, False, PageH, PageW, OnScreen)
        boldgridpen.Dispose()
        gridpen.Dispose()
        g.Dispose()
        Busy = False
    End Sub

End Class
