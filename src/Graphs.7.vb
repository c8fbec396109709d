' Renders the pack-voltage and supply-voltage charts into a new bitmap that is handed back through
' the ByRef DrawBuffer argument. Each routine sets Busy and paints the background. It derives a
' padded vertical scale from the recorded minimum and maximum plus the Y offsets, then draws 23
' shaded grid lines and a time axis whose unit depends on the logged span. It then walks every row
' of the Info table, re-filtering GraphBindingSource by that row's SlaveNum before sampling its
' trace, and finishes with DrawStats before clearing Busy. Along the way it writes the plot's
' pixel edges and value limits into the class's mouse and value fields.
Partial Public Class Graphs
    Inherits System.Windows.Forms.Form


#Region "   Plot Subs"


    ''' <summary>
    ''' Plot height everywhere is PageH - 60 - B_Margin - T_Margin, so a 600-pixel page gives a
    ''' 300-pixel plot.
    ''' </summary>
    Private Const B_Margin As Single = 200
    ''' <summary>
    ''' Traces are placed at T_Margin + 17 = 57 pixels from the top, the same row as the first grid
    ''' line (50 + 7) and T_MouseY.
    ''' </summary>
    Private Const T_Margin As Single = 40




    ''' <summary>
    ''' A new bitmap replaces DrawBuffer, so the caller receives the image only through the ByRef
    ''' argument. OnScreen is only passed on to DrawStats.
    ''' </summary>
    Public Sub ShowPackGraph(ByVal OnScreen As Boolean, ByVal PageH As Integer, ByVal PageW As Integer, ByRef DrawBuffer As Bitmap)

        ' Busy is set first and cleared only after all drawing and disposal have run.
        Busy = True
        DrawBuffer = New Bitmap(PageW, PageH)

        Dim i As Short

        Dim g As Graphics = Graphics.FromImage(DrawBuffer)


        g.FillRectangle(ColorBrush(BackColorDialog.Color), 0, 0, PageW, PageH)

        Dim yStep As Single
        Dim yVal As Single
        Dim yLast As Single
        Dim v1 As Single
        Dim v2 As Single
        Dim MyPen As Pen = New Pen(GridColorDialog.Color, 1)
        Dim MyPen2 As Pen = New Pen(GridColorDialog.Color, 2)


        ' The filter is set to slave 0 before T_Time is computed below, so the time axis length
        ' comes from that slave's record count.
        MainForm.GraphBindingSource.Filter = "SlaveNum = " & 0
        g.DrawString("PACK VOLTAGE", graph_font, ColorBrush(TextColorDialog.Color), CSng(PageW / 2.0 - 60.0), 6)


        Dim TickSpacing As Single


        Dim yp, yp2 As Integer


        Dim ExpNum As Short

        Dim valposition As Single

        Dim valtextplacement As Single

        Dim Yvalx As Single
        Dim yy As Single

        Dim YVal2 As Single
        Dim TopVal, BotVal As Single

        ' The range is split into 20 ticks and padded by one tick at each end, giving 22
        ' intervals. For example, Min 40, Max 60 and zero offsets give TickSpacing 1, TopVal 61
        ' and BotVal 39. When MinPackVolts equals 1000, every scale value is zero.
        If MinPackVolts <> 1000 Then
            TickSpacing = ((MaxPackVolts + MaxYOffset) - (MinPackVolts + MinYOffset)) / 20
            TopVal = MaxPackVolts + MaxYOffset + TickSpacing
            BotVal = MinPackVolts + MinYOffset - TickSpacing
            ' MinYFull and MaxYFull keep the raw extremes, without the padding or offsets.
            MinYFull = MinPackVolts
            MaxYFull = MaxPackVolts
        Else
            TickSpacing = 0
            TopVal = 0
            BotVal = 0
            MinYFull = 0
            MaxYFull = 0
        End If


        valposition = TopVal


        ' Labels start at y 50 and each grid line is drawn 7 pixels lower, so the first line lands
        ' at 57.
        valtextplacement = 50
        ' The plot box is recorded in pixels (x 60 to PageW - 60, y 57 to 57 + plot height) and in
        ' data units (TopVal/BotVal, L_Time/R_Time). It matches exactly where the grid and traces
        ' are drawn.
        T_MouseY = 57
        L_MouseX = 60
        R_MouseX = PageW - 30 - 30.0F
        B_MouseY = 57 + (PageH - 60 - B_Margin - T_Margin)
        T_Value = TopVal
        B_Value = BotVal
        L_Time = 0 + MinXOffset
        ' T_Time is the span in seconds: the record count under the current filter times
        ' DataInterval. The X offsets then shift both ends of the shown window.
        T_Time = MainForm.GraphBindingSource.Count * DataInterval
        R_Time = T_Time + MaxXOffset

        ' There are 23 lines over 22 equal steps of plot height / 22, so the first sits on TopVal
        ' and the last on BotVal. Each line gets its own shade from ShadeLine(i * 3). Where i is a
        ' multiple of 5 (5, 10, 15, 20, 25), the line is 2 pixels wide and labelled with
        ' ScaleVolts.
        For i = 4 To 26
            MyPen.Dispose()
            MyPen = New Pen(ShadeLine(i * 3, GridColorDialog.Color), 1)
            MyPen2.Dispose()
            MyPen2 = New Pen(ShadeLine(i * 3, GridColorDialog.Color), 2)
            If i / 5 = Int(i / 5) Then
                g.DrawString(ScaleVolts(valposition, TopVal), graph_font, ColorBrush(TextColorDialog.Color), 5.0, valtextplacement)
                g.DrawLine(MyPen2, 60, valtextplacement + 7, PageW - 30 - 30.0F, valtextplacement + 7)
            Else
                g.DrawLine(MyPen, 60, valtextplacement + 7, PageW - 30 - 30.0F, valtextplacement + 7)
            End If
            ' valposition drops one TickSpacing per line, keeping each label in step with its grid
            ' line.
            valposition = valposition - TickSpacing
            valtextplacement = valtextplacement + (PageH - 60 - B_Margin - T_Margin) / 22
        Next

        ' The first true case wins: no records gives a message, a span under 300 s is labelled in
        ' seconds, under 3600 s in minutes, otherwise in hours.
        Select Case True

            Case MainForm.GraphBindingSource.Count = 0
                g.DrawString("No Data", graph_font, ColorBrush(TextColorDialog.Color), CSng(PageW / 2.0 - 33.0), PageH - 16 - B_Margin)
                ' The disabled-graphing hint is drawn only in the no-data case.
                If MainForm.DisableGraphing.Checked = True Then g.DrawString("Graphing is disabled in View / Preferences", graph_font, ColorBrush(TextColorDialog.Color), CSng(PageW / 2.0 - 120.0), PageH - 170 - B_Margin)

            Case T_Time < 300
                g.DrawString("Seconds", graph_font, ColorBrush(TextColorDialog.Color), CSng(PageW / 2.0 - 33.0), PageH - 16 - B_Margin)

                ' Ten ticks are spaced at nine equal gaps from x 60 to PageW - 60, and each label
                ' advances by (R_Time - L_Time) / 9. With PageW 960, T_Time 120 and zero offsets,
                ' ticks fall every 93.3 pixels, labelled 0, 13, 27 … 120.
                Yvalx = 60
                yy = L_Time
                For i = 1 To 10

                    g.DrawLine(MyPen2, Yvalx, PageH - 45 - B_Margin, Yvalx, PageH - 39 - B_Margin)

                    Select Case True
                        ' Labels shift left by 3, 6 or 9 pixels by digit count to stay roughly
                        ' centred. The 9.5 and 99.5 cut-offs match where "0" formatting rounds up
                        ' to two or three digits.
                        Case yy < 9.5
                            g.DrawString(Format(yy, "0"), graph_font, ColorBrush(TextColorDialog.Color), CSng(Yvalx - 3), PageH - 35 - B_Margin)
                        Case yy < 99.5
                            g.DrawString(Format(yy, "0"), graph_font, ColorBrush(TextColorDialog.Color), CSng(Yvalx - 6), PageH - 35 - B_Margin)
                        Case Else
                            g.DrawString(Format(yy, "0"), graph_font, ColorBrush(TextColorDialog.Color), CSng(Yvalx - 9), PageH - 35 - B_Margin)
                    End Select

                    Yvalx = Yvalx + (PageW - 60 - 30.0F - 30.0F) / 9
                    yy = yy + (R_Time - L_Time) / 9
                Next


            Case T_Time < 3600
                g.DrawString("Minutes", graph_font, ColorBrush(TextColorDialog.Color), CSng(PageW / 2.0 - 33.0), PageH - 16 - B_Margin)
                Yvalx = 60
                yy = L_Time
                For i = 1 To 10

                    g.DrawLine(MyPen2, Yvalx, PageH - 45 - B_Margin, Yvalx, PageH - 39 - B_Margin)

                    Select Case True
                        ' Spans under 600 seconds show minutes with one decimal, e.g. 90 s shows
                        ' 1.5.
                        Case yy < 600
                            g.DrawString(Format(yy / 60, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), CSng(Yvalx - 7), PageH - 35 - B_Margin)
                        Case Else
                            g.DrawString(Format(yy / 60, "0"), graph_font, ColorBrush(TextColorDialog.Color), CSng(Yvalx - 6), PageH - 35 - B_Margin)
                    End Select

                    Yvalx = Yvalx + (PageW - 60 - 30.0F - 30.0F) / 9
                    yy = yy + (R_Time - L_Time) / 9
                Next

            Case Else
                g.DrawString("Hours", graph_font, ColorBrush(TextColorDialog.Color), CSng(PageW / 2.0 - 33.0), PageH - 16 - B_Margin)

                Yvalx = 60
                yy = L_Time
                For i = 1 To 10

                    g.DrawLine(MyPen2, Yvalx, PageH - 45 - B_Margin, Yvalx, PageH - 39 - B_Margin)

                    Select Case True
                        ' Spans under 36000 seconds show hours with one decimal, e.g. 5400 s shows
                        ' 1.5.
                        Case yy < 36000
                            g.DrawString(Format(yy / 3600, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), CSng(Yvalx - 7), PageH - 35 - B_Margin)
                        Case Else
                            g.DrawString(Format(yy / 3600, "0"), graph_font, ColorBrush(TextColorDialog.Color), CSng(Yvalx - 6), PageH - 35 - B_Margin)
                    End Select

                    Yvalx = Yvalx + (PageW - 60 - 30.0F - 30.0F) / 9
                    yy = yy + (R_Time - L_Time) / 9

                Next

        End Select

        ' GetInfo(ExpNum) must run before the filter line, because the filter uses the SlaveNum it
        ' loads.
        For ExpNum = 0 To MainForm.DataSetChg.Info.Rows.Count - 1 'loops thru all slaves

            GetInfo(ExpNum) 'goes to line in database where correct slave info is available

            MainForm.GraphBindingSource.Filter = "SlaveNum = " & Format(SlaveNum, "0")

            ' The first legend sits at y 28; later ones stack 20 pixels apart from y 48 (ExpNum *
            ' 20 - 12 + T_Margin). CellBrush(ExpNum + 1) matches the CellPen used for that slave's
            ' trace.
            If ExpNum = 0 Then
                g.DrawString("Pack Voltage", graph_font, CellBrush(1), 80, 28)

            Else
                g.DrawString("Pack Voltage Exp " & Format(SlaveNum, "0"), graph_font, CellBrush(ExpNum + 1), 80, (ExpNum * 20) - 12 + T_Margin)
            End If

            ' A slave with no filtered records gets a legend entry but no trace.
            If MainForm.GraphBindingSource.Count > 0 Then

                Yvalx = 0
                ' yStep is the sample-index advance per 4-pixel column, so the roughly (PageW -
                ' 120) / 4 columns span indices 0 to about 1000. A 960-pixel page gives about
                ' 4.76.
                yStep = (1000 / (PageW - 60 - 30.0F - 30.0F)) * 4


                ' yVal is pixels per volt. It stays 0 when TopVal equals BotVal, avoiding a divide
                ' by zero and flattening every point to the top row.
                If TopVal <> BotVal Then

                    yVal = (PageH - 60 - B_Margin - T_Margin) / (TopVal - BotVal)

                Else

                    yVal = 0
                End If

                ' The previous values are seeded from the first two samples, so the first column's
                ' edge tests compare against real data.
                yLast = PackVolts(0)
                YVal2 = PackVolts(CInt(yStep))

                ' Each pass draws one segment from x = i - 4 to i, starting at 60 (L_MouseX) and
                ' ending at or before PageW - 60.
                For i = 64 To PageW - 30 - 30.0F Step 4

                    v1 = PackVolts(CInt(Yvalx))
                    v2 = PackVolts(CInt(Yvalx + yStep))

                    ' A point that leaves the range right after an in-range point is pinned to the
                    ' edge it crossed. A point returning after an out-of-range one is also pinned
                    ' to that edge, so the trace meets the border. Because yLast then holds the
                    ' pinned value, further outside points match no test and fail the range check
                    ' below.
                    If v1 < BotVal And yLast > BotVal Then v1 = BotVal
                    If v1 > TopVal And yLast < TopVal Then v1 = TopVal
                    If v1 > BotVal And yLast < BotVal Then v1 = BotVal
                    If v1 < TopVal And yLast > TopVal Then v1 = TopVal
                    If v2 < BotVal And YVal2 > BotVal Then v2 = BotVal
                    If v2 > TopVal And YVal2 < TopVal Then v2 = TopVal
                    If v2 > BotVal And YVal2 < BotVal Then v2 = BotVal
                    If v2 < TopVal And YVal2 > TopVal Then v2 = TopVal

                    yLast = v1
                    YVal2 = v2

                    ' The offset from the top is (TopVal - v) * yVal. With TopVal 61, BotVal 39
                    ' and a 300-pixel plot, yVal is about 13.64, so v 50 gives 150, drawn at 150 +
                    ' 57 = 207.
                    yp = Int((TopVal - v1) * yVal)
                    yp2 = Int((TopVal - v2) * yVal)

                    ' A segment is drawn only when both ends lie inside BotVal to TopVal after
                    ' pinning.
                    If v1 >= BotVal And v1 <= TopVal And v2 >= BotVal And v2 <= TopVal Then
                        g.DrawLine(CellPen(ExpNum + 1), i - 4, yp + T_Margin + 17, i, yp2 + T_Margin + 17)
                    End If
                    Yvalx = Yvalx + yStep
                Next

            End If

        Next

        ' Statistics are drawn last so they sit above the grid and traces. The pens and graphics
        ' are released only after that.
        DrawStats(g, False, PageH, PageW, OnScreen)
        MyPen.Dispose()
        MyPen2.Dispose()
        g.Dispose()

        Busy = False

    End Sub


    ''' <summary>
    ''' Uses the same scale, grid, time axis and edge-pinning as ShowPackGraph, but the range comes
    ''' from the supply extremes and each slave gets two traces: SupplyVolts and LSupplyVolts.
    ''' </summary>
    Public Sub ShowSupplyGraph(ByVal OnScreen As Boolean, ByVal PageH As Integer, ByVal PageW As Integer, ByRef DrawBuffer As Bitmap)

        Busy = True
        DrawBuffer = New Bitmap(PageW, PageH)

        Dim i As Short

        Dim g As Graphics = Graphics.FromImage(DrawBuffer)


        g.FillRectangle(ColorBrush(BackColorDialog.Color), 0, 0, PageW, PageH)

        Dim yStep As Single
        Dim yVal As Single
        Dim valposition As Single
        Dim yLast, yLast1 As Single
        Dim v1, v11, v2, v22 As Single
        Dim MyPen As Pen = New Pen(GridColorDialog.Color, 1)
        Dim MyPen2 As Pen = New Pen(GridColorDialog.Color, 2)


        ' As in the pack chart, slave 0's record count sets T_Time.
        MainForm.GraphBindingSource.Filter = "SlaveNum = " & 0
        g.DrawString("SUPPLY VOLTAGE", graph_font, ColorBrush(TextColorDialog.Color), CSng(PageW / 2.0 - 60.0), 6)


        Dim TickSpacing As Single

        Dim Yvalx As Single
        Dim yy As Single

        Dim yp, yp2 As Integer


        Dim ExpNum As Short

        Dim valtextplacement As Single

        Dim YVal22 As Single

        Dim YVal2 As Single
        Dim TopVal, BotVal As Single

        ' The range must cover both traces, since they share one scale and one set of pixel rows.
        If MinSupplyVolts <> 1000 Then
            TickSpacing = ((MaxSupplyVolts + MaxYOffset) - (MinSupplyVolts + MinYOffset)) / 20
            TopVal = MaxSupplyVolts + MaxYOffset + TickSpacing
            BotVal = MinSupplyVolts + MinYOffset - TickSpacing
            MinYFull = MinSupplyVolts
            MaxYFull = MaxSupplyVolts
        Else
            TickSpacing = 0
            TopVal = 0
            BotVal = 0
            MinYFull = 0
            MaxYFull = 0
        End If

        valposition = TopVal


        valtextplacement = 50
        T_MouseY = 57
        L_MouseX = 60
        R_MouseX = PageW - 30 - 30.0F
        B_MouseY = 57 + (PageH - 60 - B_Margin - T_Margin)
        T_Value = TopVal
        B_Value = BotVal
        L_Time = 0 + MinXOffset
        T_Time = MainForm.GraphBindingSource.Count * DataInterval
        R_Time = T_Time + MaxXOffset

        For i = 4 To 26
            MyPen.Dispose()
            MyPen = New Pen(ShadeLine(i * 3, GridColorDialog.Color), 1)
            MyPen2.Dispose()
            MyPen2 = New Pen(ShadeLine(i * 3, GridColorDialog.Color), 2)
            If i / 5 = Int(i / 5) Then
                g.DrawString(ScaleVolts(valposition, TopVal), graph_font, ColorBrush(TextColorDialog.Color), 5.0, valtextplacement)
                g.DrawLine(MyPen2, 60, valtextplacement + 7, PageW - 30 - 30.0F, valtextplacement + 7)
            Else
                g.DrawLine(MyPen, 60, valtextplacement + 7, PageW - 30 - 30.0F, valtextplacement + 7)
            End If
            valposition = valposition - TickSpacing
            valtextplacement = valtextplacement + (PageH - 60 - B_Margin - T_Margin) / 22
        Next

        Select Case True

            Case MainForm.GraphBindingSource.Count = 0
                g.DrawString("No Data", graph_font, ColorBrush(TextColorDialog.Color), CSng(PageW / 2.0 - 33.0), PageH - 16 - B_Margin)
                If MainForm.DisableGraphing.Checked = True Then g.DrawString("Graphing is disabled in View / Preferences", graph_font, ColorBrush(TextColorDialog.Color), CSng(PageW / 2.0 - 120.0), PageH - 170 - B_Margin)

            Case T_Time < 300
                g.DrawString("Seconds", graph_font, ColorBrush(TextColorDialog.Color), CSng(PageW / 2.0 - 33.0), PageH - 16 - B_Margin)
                Yvalx = 60
                yy = L_Time
                For i = 1 To 10

                    g.DrawLine(MyPen2, Yvalx, PageH - 45 - B_Margin, Yvalx, PageH - 39 - B_Margin)

                    Select Case True
                        Case yy < 9.5
                            g.DrawString(Format(yy, "0"), graph_font, ColorBrush(TextColorDialog.Color), CSng(Yvalx - 3), PageH - 35 - B_Margin)
                        Case yy < 99.5
                            g.DrawString(Format(yy, "0"), graph_font, ColorBrush(TextColorDialog.Color), CSng(Yvalx - 6), PageH - 35 - B_Margin)
                        Case Else
                            g.DrawString(Format(yy, "0"), graph_font, ColorBrush(TextColorDialog.Color), CSng(Yvalx - 9), PageH - 35 - B_Margin)
                    End Select

                    Yvalx = Yvalx + (PageW - 60 - 30.0F - 30.0F) / 9
                    yy = yy + (R_Time - L_Time) / 9
                Next


            Case T_Time < 3600
                g.DrawString("Minutes", graph_font, ColorBrush(TextColorDialog.Color), CSng(PageW / 2.0 - 33.0), PageH - 16 - B_Margin)
                Yvalx = 60
                yy = L_Time
                For i = 1 To 10

                    g.DrawLine(MyPen2, Yvalx, PageH - 45 - B_Margin, Yvalx, PageH - 39 - B_Margin)

                    Select Case True
                        Case yy < 600
                            g.DrawString(Format(yy / 60, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), CSng(Yvalx - 7), PageH - 35 - B_Margin)
                        Case Else
                            g.DrawString(Format(yy / 60, "0"), graph_font, ColorBrush(TextColorDialog.Color), CSng(Yvalx - 6), PageH - 35 - B_Margin)
                    End Select

                    Yvalx = Yvalx + (PageW - 60 - 30.0F - 30.0F) / 9
                    yy = yy + (R_Time - L_Time) / 9
                Next

            Case Else
                g.DrawString("Hours", graph_font, ColorBrush(TextColorDialog.Color), CSng(PageW / 2.0 - 33.0), PageH - 16 - B_Margin)
                Yvalx = 60
                yy = L_Time
                For i = 1 To 10

                    g.DrawLine(MyPen2, Yvalx, PageH - 45 - B_Margin, Yvalx, PageH - 39 - B_Margin)

                    Select Case True
                        Case yy < 36000
                            g.DrawString(Format(yy / 3600, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), CSng(Yvalx - 7), PageH - 35 - B_Margin)
                        Case Else
                            g.DrawString(Format(yy / 3600, "0"), graph_font, ColorBrush(TextColorDialog.Color), CSng(Yvalx - 6), PageH - 35 - B_Margin)
                    End Select

                    Yvalx = Yvalx + (PageW - 60 - 30.0F - 30.0F) / 9
                    yy = yy + (R_Time - L_Time) / 9

                Next

        End Select

        For ExpNum = 0 To MainForm.DataSetChg.Info.Rows.Count - 1 'loops thru all slaves

            GetInfo(ExpNum) 'goes to line in database where correct slave info is available

            MainForm.GraphBindingSource.Filter = "SlaveNum = " & Format(SlaveNum, "0")

            ' Slave 0's legend also carries the noise label. Colour indexes pair up per slave: 2 *
            ' ExpNum + 1 for supply and 2 * ExpNum + 2 for loaded supply, so slave 1 uses 3 and 4.
            If ExpNum = 0 Then

                g.DrawString("Supply Voltage", graph_font, CellBrush(1), 80, 28)
                g.DrawString("Loaded Supply Voltage", graph_font, CellBrush(2), 210, 28)
                g.DrawString("Noise = Supply - LoadedSupply", graph_font, CellBrush(1), 410, 28)

            Else


                g.DrawString("Supply Voltage Exp " & Format(SlaveNum, "0"), graph_font, CellBrush((ExpNum * 2) + 1), 80, ExpNum * 20 - 12 + T_Margin)
                g.DrawString("Loaded Supply Voltage Exp " & Format(SlaveNum, "0"), graph_font, CellBrush((ExpNum * 2) + 2), 210, ExpNum * 20 - 12 + T_Margin)

            End If

            If MainForm.GraphBindingSource.Count > 0 Then

                Yvalx = 0
                yStep = (1000 / (PageW - 60 - 30.0F - 30.0F)) * 4

                If TopVal <> BotVal Then

                    yVal = (PageH - 60 - B_Margin - T_Margin) / (TopVal - BotVal)

                Else

                    yVal = 0
                End If

                ' Each trace keeps its own previous pair (yLast/YVal2 and yLast1/YVal22), so
                ' pinning one trace never alters the other's edge tests.
                yLast = SupplyVolts(0)
                yLast1 = LSupplyVolts(0)
                YVal2 = SupplyVolts(CInt(yStep))
                YVal22 = LSupplyVolts(CInt(yStep))
                For i = 64 To PageW - 30 - 30.0F Step 4

                    v1 = SupplyVolts(CInt(Yvalx))
                    v2 = SupplyVolts(CInt(Yvalx + yStep))

                    If v1 < BotVal And yLast > BotVal Then v1 = BotVal
                    If v1 > TopVal And yLast < TopVal Then v1 = TopVal
                    If v1 > BotVal And yLast < BotVal Then v1 = BotVal
                    If v1 < TopVal And yLast > TopVal Then v1 = TopVal
                    If v2 < BotVal And YVal2 > BotVal Then v2 = BotVal
                    If v2 > TopVal And YVal2 < TopVal Then v2 = TopVal
                    If v2 > BotVal And YVal2 < BotVal Then v2 = BotVal
                    If v2 < TopVal And YVal2 > TopVal Then v2 = TopVal

                    yLast = v1
                    YVal2 = v2

                    yp = Int((TopVal - v1) * yVal)
                    yp2 = Int((TopVal - v2) * yVal)

                    If v1 >= BotVal And v1 <= TopVal And v2 >= BotVal And v2 <= TopVal Then
                        g.DrawLine(CellPen((ExpNum * 2) + 1), i - 4, yp + T_Margin + 17, i, yp2 + T_Margin + 17)

                    End If

                    ' The loaded trace is sampled at the same indices and reuses yp and yp2 after
                    ' the supply segment has been drawn.
                    v11 = LSupplyVolts(CInt(Yvalx))
                    v22 = LSupplyVolts(CInt(Yvalx + yStep))

                    If v11 < BotVal And yLast1 > BotVal Then v11 = BotVal
                    If v11 > TopVal And yLast1 < TopVal Then v11 = TopVal
                    If v11 > BotVal And yLast1 < BotVal Then v11 = BotVal
                    If v11 < TopVal And yLast1 > TopVal Then v11 = TopVal
                    If v22 < BotVal And YVal22 > BotVal Then v22 = BotVal
                    If v22 > TopVal And YVal22 < TopVal Then v22 = TopVal
                    If v22 > BotVal And YVal22 < BotVal Then v22 = BotVal
                    If v22 < TopVal And YVal22 > TopVal Then v22 = TopVal

                    yLast1 = v11
                    YVal22 = v22

                    yp = Int((TopVal - v11) * yVal)
                    yp2 = Int((TopVal - v22) * yVal)

                    If v11 >= BotVal And v11 <= TopVal And v22 >= BotVal And v22 <= TopVal Then
                        g.DrawLine(CellPen((ExpNum * 2) + 2), i - 4, yp + T_Margin + 17, i, yp2 + T_Margin + 17)

                    End If

                    ' Yvalx advances only once per column, after both traces, keeping the two
                    ' aligned sample for sample.
                    Yvalx = Yvalx + yStep
                Next

            End If

        Next

        ' As in the pack chart, statistics go on top before the pens and graphics are released and
        ' Busy is cleared.
        DrawStats(g, False, PageH, PageW, OnScreen)
        MyPen.Dispose()
        MyPen2.Dispose()
        g.Dispose()

        Busy = False

    End Sub

#End Region


End Class
