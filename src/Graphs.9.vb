' Renders two report pages for a cycle-life test into new bitmaps returned through DrawBuffer: a
' three-column statistics sheet, and a pack capacity chart of amp-hours in and out over time.
' ShowStatistics draws onto the shared gStats canvas. Prt and PrtCenter place each line at a
' position taken from the StatsColumn and StatsLine cursor, so those fields must be set before
' each block. ShowAmpHoursGraph builds the value and time scales and draws the grid and axis
' labels. It then plots one pair of curves per row of the Info table, switching the
' GraphBindingSource filter to each row's slave number. Both methods raise Busy while drawing and
' pass the finished canvas to DrawStats before disposing their graphics objects.
Partial Public Class Graphs
    Inherits System.Windows.Forms.Form

    Sub ShowStatistics(ByVal OnScreen As Boolean, _
                         ByVal PageH As Int32, ByVal PageW As Int32, _
                         ByRef DrawBuffer As Bitmap)
        'assume all values in tables are in Amps except in measured units (e.g. A, V, mOhms, Ah)

        Busy = True
        ' The new bitmap is assigned to the ByRef parameter, so the caller receives the page;
        ' gStats is a field because Prt and PrtCenter draw onto it.
        DrawBuffer = New Bitmap(PageW, PageH)
        gStats = Graphics.FromImage(DrawBuffer)

        'setup background and title
        gStats.FillRectangle(ColorBrush(BackColorDialog.Color), 0, 0, PageW, PageH) 'background

        ' StatsColumn and StatsLine act as a text cursor read by Prt and PrtCenter; each printed
        ' line moves StatsLine down one row of 17 pixels.
        StatsColumn = 1
        StatsLine = 1

        ' GetInfo(0) runs before any figures are read, and every figure below comes from the first
        ' Info row only.
        GetInfo(0)
        gStats.DrawString("CYCLE LIFE STATISTICS", graph_font, ColorBrush(TextColorDialog.Color), 270, 6)
        ' With an empty Info table the page holds only the background, the title and whatever
        ' DrawStats adds.
        If MainForm.DataSetChg.Info.Rows.Count > 0 Then
            'nominal values are on the right comments are on the left
            Prt("          CYCLE 1 CHARGE", "BLANK")
            Prt("Capacity IN", WrtAhr(MainForm.DataSetChg.Info(0).ChargeAhrCyc1))
            Prt("Average C.C. Amps", WrtAmps(MainForm.DataSetChg.Info(0).AvgChgAmpsCyc1))
            Prt("Charge C Rate", WrtCRate(MainForm.DataSetChg.Info(0).ChgCCyc1))
            Prt("Average Volts", WrtVolts(MainForm.DataSetChg.Info(0).AvgChgVoltsCyc1))
            Prt("Average Int. Res.", WrtOhms(MainForm.DataSetChg.Info(0).AvgIRCyc1))

            ' An empty label with "BLANK" leaves an empty row between the charge and discharge
            ' blocks.
            Prt("", "BLANK")
            Prt("        CYCLE 1 DISCHARGE", "BLANK")
            Prt("Capacity OUT", WrtAhr(MainForm.DataSetChg.Info(0).DischargeAhrCyc1))
            Prt("Average Amps", WrtAmps(MainForm.DataSetChg.Info(0).AvgDschAmpsCyc1))
            Prt("Discharge C Rate", WrtCRate(MainForm.DataSetChg.Info(0).DschCCyc1))
            Prt("Average Volts", WrtVolts(MainForm.DataSetChg.Info(0).AvgDschVoltsCyc1))

            StatsColumn = 2
            StatsLine = 1
            Prt("                              CYCLE 2 CHARGE", "BLANK")
            Prt("Capacity IN", WrtAhr(MainForm.DataSetChg.Info(0).ChargeAhrCyc2))
            Prt("Average C.C. Amps", WrtAmps(MainForm.DataSetChg.Info(0).AvgChgAmpsCyc2))
            Prt("Charge C Rate", WrtCRate(MainForm.DataSetChg.Info(0).ChgCCyc2))
            Prt("Average Volts", WrtVolts(MainForm.DataSetChg.Info(0).AvgChgVoltsCyc2))
            Prt("Average Int. Res.", WrtOhms(MainForm.DataSetChg.Info(0).AvgIRCyc2))

            Prt("", "BLANK")
            Prt("                            CYCLE 2 DISCHARGE", "BLANK")
            Prt("Capacity OUT", WrtAhr(MainForm.DataSetChg.Info(0).DischargeAhrCyc2))
            Prt("Average Amps", WrtAmps(MainForm.DataSetChg.Info(0).AvgDschAmpsCyc2))
            Prt("Discharge C Rate", WrtCRate(MainForm.DataSetChg.Info(0).DschCCyc2))
            Prt("Average Volts", WrtVolts(MainForm.DataSetChg.Info(0).AvgDschVoltsCyc2))

            StatsColumn = 3
            StatsLine = 1
            ' CycLast is treated as zero-based, so the heading shows CycLast + 1, for example
            ' CycLast 49 gives cycle 50; when it is zero or less the number is replaced by n/a.
            If MainForm.DataSetChg.Info(0).CycLast > 0 Then
                Prt("        CYLCE " & Format$(MainForm.DataSetChg.Info(0).CycLast + 1, "0") & " CHARGE", "BLANK")
            Else
                Prt("        CYCLE n/a CHARGE", "BLANK")
            End If
            Prt("Capacity IN", WrtAhr(MainForm.DataSetChg.Info(0).ChargeAhrCycL))
            Prt("Average C.C. Amps", WrtAmps(MainForm.DataSetChg.Info(0).AvgChgAmpsCycL))
            Prt("Charge C Rate", WrtCRate(MainForm.DataSetChg.Info(0).ChgCCycL))
            Prt("Average Volts", WrtVolts(MainForm.DataSetChg.Info(0).AvgChgVoltsCycL))
            Prt("Average Int. Res.", WrtOhms(MainForm.DataSetChg.Info(0).AvgIRCycL))

            Prt("", "BLANK")
            If MainForm.DataSetChg.Info(0).CycLast > 0 Then
                Prt("      CYLCE " & Format$(MainForm.DataSetChg.Info(0).CycLast + 1, "0") & " DISCHARGE", "BLANK")
            Else
                Prt("      CYCLE n/a DISCHARGE", "BLANK")
            End If
            Prt("Capacity OUT", WrtAhr(MainForm.DataSetChg.Info(0).DischargeAhrCycL))
            Prt("Average Amps", WrtAmps(MainForm.DataSetChg.Info(0).AvgDschAmpsCycL))
            Prt("Discharge C Rate", WrtCRate(MainForm.DataSetChg.Info(0).DschCCycL))
            Prt("Average Volts", WrtVolts(MainForm.DataSetChg.Info(0).AvgDschVoltsCycL))

            StatsColumn = 2
            StatsLine = 14
            Prt("Total Cycles Run", Format$(MainForm.DataSetChg.Info(0).CycLast + 1, "0"))
            ' A negative CycMax prints an empty value, which Prt turns into n/a.
            If MainForm.DataSetChg.Info(0).CycMax >= 0 Then
                Prt("Cycle with Max Discharge Capacity", WrtCycle(MainForm.DataSetChg.Info(0).CycMax + 1))
            Else
                Prt("Cycle with Max Discharge Capacity", "")
            End If
            Prt("Max Discharge Capacity", WrtAhr(MainForm.DataSetChg.Info(0).DischargeAhrCycM))
            ' PercentRemaining is a fraction: 0.8534 prints as 85.34%.
            Prt("Capacity Remaining at end of run", Format$(MainForm.DataSetChg.Info(0).PercentRemaining * 100, "0.00") & "%")
            ' The sign of AhrPerCycle picks the wording: a positive value is labelled as a loss,
            ' and zero or negative as a gain.
            If MainForm.DataSetChg.Info(0).AhrPerCycle > 0 Then
                Prt("Capacity Lost per Cycle", WrtAhr(MainForm.DataSetChg.Info(0).AhrPerCycle))
            Else
                Prt("Capacity Gained per Cycle", WrtAhr(MainForm.DataSetChg.Info(0).AhrPerCycle))
            End If

            If MainForm.DataSetChg.Info(0).CyclesDecreased > 0 Then
                Prt("Cycles used in Cycle Life Calculation", WrtCycle(MainForm.DataSetChg.Info(0).CyclesDecreased))
            Else
                Prt("Cycles used in Cycle Life Calculation", "")
            End If

            ' Skips one row so the prediction stands apart from the summary above it.
            StatsLine = StatsLine + 1
            Prt("PREDICTED CYCLE LIFE TO 80% CAPACITY", Format$(MainForm.DataSetChg.Info(0).CycleLife80, "0"))
            PrtCenter(MainForm.DataSetChg.Info(0).CalculatedError)
        End If
        ' DrawStats gets the filled canvas before gStats is disposed; the bitmap itself stays with
        ' the caller through DrawBuffer.
        DrawStats(gStats, False, PageH, PageW, OnScreen)
        gStats.Dispose()
        Busy = False

    End Sub

    ''' <summary>
    ''' Centres text about x = 350 by allowing roughly 8 pixels per character, so a 50-character
    ''' label starts at 350 - 200 = 150; it uses the same row spacing as Prt and also advances
    ''' StatsLine.
    ''' </summary>
    Private Sub PrtCenter(ByVal Label As String)   'postion printing of statistics to be centered on the page
        Dim Gap As Single
        Dim Y As Short

        Gap = 350 - Len(Label) * 4
        Y = 20 + StatsLine * 17
        gStats.DrawString(Label, stats_font, ColorBrush(TextColorDialog.Color), Gap, Y)
        StatsLine = StatsLine + 1
    End Sub


    Private Sub Prt(ByVal Label As String, ByVal Value As String) 'Print statistics data
        Dim Coulumns, Data, Y As Short
        Dim ShowData As Boolean
        ' Labels are padded on the left to this many characters so the colons line up within a
        ' column; column 2 holds the longer summary labels and gets 40.
        If StatsColumn = 2 Then Coulumns = 40 Else Coulumns = 20
        'OffSet column 1
        Data = 1 + (StatsColumn - 1) * 220 'these columns are arbitrary dimensions
        ' Column x positions are 1 + (column - 1) * 220, with column 2 moved 150 left, giving x =
        ' 1, 71 and 441 for columns 1, 2 and 3.
        If StatsColumn = 2 Then
            'offset column2
            Data = Data - 150
        End If
        Y = 20 + StatsLine * 17
        ShowData = True
        ' Select Case on True runs the first Case whose condition is True, so "BLANK" headings are
        ' handled before the n/a test.
        Select Case ShowData
            Case Value = "BLANK"
                gStats.DrawString(Label, stats_font, ColorBrush(TextColorDialog.Color), Data, Y)
            ' Values that ValNoPercent reads as zero, and empty strings, print as n/a instead of a
            ' number.
            Case (ValNoPercent(Value) = 0) Or (Value = "")
                gStats.DrawString(Space(Coulumns - Len(Label)) & Label & ": " & "n/a", stats_font, ColorBrush(TextColorDialog.Color), Data, Y)
            Case True
                ' With Coulumns at 20, "Capacity IN" (11 characters) gets 9 leading spaces before
                ' the label, colon and value.
                gStats.DrawString(Space(Coulumns - Len(Label)) & Label & ": " & Value, stats_font, ColorBrush(TextColorDialog.Color), Data, Y)
        End Select
        StatsLine = StatsLine + 1
    End Sub

    Sub ShowAmpHoursGraph(ByVal OnScreen As Boolean, _
                    ByVal PageH As Int32, ByVal PageW As Int32, _
                    ByRef DrawBuffer As Bitmap)    'prints Ahr vs Time in cycles.

        Busy = True
        ' The new bitmap goes back to the caller through DrawBuffer, while g is local and is
        ' disposed at the end.
        DrawBuffer = New Bitmap(PageW, PageH)
        Dim X, Y, Xinc As Single
        Dim Temp As Int16

        Dim g As Graphics = Graphics.FromImage(DrawBuffer)     'destination graphics device

        g.FillRectangle(ColorBrush(BackColorDialog.Color), 0, 0, PageW, PageH) 'background

        Dim MinY As Single
        Dim MaxY As Single
        Dim IncY As Single        'Y incrment in percent calculations
        Dim IncOY As Single 'Y incrment in percent calculations
        Dim Writen As Single
        Dim Slave As Int16


        Dim GridThin As New Pen(GridColorDialog.Color, 1)
        Dim GridThick As New Pen(GridColorDialog.Color, 2)
        ' Filtering to slave 0 first means the row count used for T_Time below comes from that
        ' slave alone.
        MainForm.GraphBindingSource.Filter = "SlaveNum = 0"
        g.DrawString("PACK CAPACITY", graph_font, ColorBrush(TextColorDialog.Color), (PageW / 2) - 60, 6)

        ' The vertical range pads the MaxAmpHours span, adjusted by the Y offsets, by one
        ' twentieth above and below, so it covers 22 increments. For MaxAmpHours 100 and zero
        ' offsets, IncY is 5, MaxY 105 and MinY -5. A MaxAmpHours of exactly 1000 sets every bound
        ' to zero.
        If MaxAmpHours <> 1000 Then
            IncY = (MaxAmpHours + MaxYOffset _
                                            - (0 + MinYOffset)) / 20
            MaxY = MaxAmpHours + MaxYOffset + IncY
            MinY = 0 + MinYOffset - IncY

            ' MinYFull and MaxYFull keep the range without offsets or padding.
            MinYFull = 0
            MaxYFull = MaxAmpHours
        Else
            IncY = 0
            MinY = 0
            MaxY = 0
            MinYFull = 0
            MaxYFull = 0
        End If
        Writen = MaxY
        IncOY = 50
        'horizontal line at the bottom                        
        T_MouseY = 57
        ' Together with T_MouseY, these fields record the plot's pixel edges and the Ah and time
        ' values at them; the bottom edge is 57 plus the plot height, which is where the last grid
        ' line falls.
        L_MouseX = 60
        R_MouseX = PageW - 30 - 30.0F
        B_MouseY = 57 + (PageH - 60 - B_Margin - T_Margin)
        T_Value = MaxY

        B_Value = MinY
        L_Time = 0 + MinXOffset
        ' T_Time is the row count times DataInterval, and the axis labels below treat it as
        ' seconds.
        T_Time = MainForm.GraphBindingSource.Count * DataInterval
        R_Time = T_Time + MaxXOffset

        ' Draws 23 horizontal lines with 22 spacings of one twenty-second of the plot height from
        ' y = 57, each lowering the value by IncY so the last line reads MinY. Every fifth line
        ' (Temp 5, 10, 15, 20 and 25) is thick and labelled; with the example range above the
        ' labels read 100, 75, 50, 25 and 0.
        For Temp = 4 To 26
            'draw the lines along the left   
            GridThin.Dispose()
            GridThick.Dispose()
            GridThin = New Pen(ShadeLine(Temp * 3, GridColorDialog.Color), 1)
            GridThick = New Pen(ShadeLine(Temp * 3, GridColorDialog.Color), 2)

            If Temp / 5 = Int(Temp / 5) Then
                g.DrawString(ScaleAhr(Writen, MaxY), graph_font, ColorBrush(TextColorDialog.Color), 5, IncOY)
                g.DrawLine(GridThick, _
                                    60, IncOY + 7, PageW - 30 - 30.0F, IncOY + 7)
            Else
                g.DrawLine(GridThin, _
                                    60, IncOY + 7, PageW - 30 - 30.0F, IncOY + 7)
            End If

            Writen = Writen - IncY
            IncOY = IncOY + (PageH - 60 - B_Margin - T_Margin) / 22

        Next Temp

        ' The time unit follows the total span: seconds under 300 s, minutes under 3600 s,
        ' otherwise hours; an empty slave 0 view shows No Data instead of ticks.
        Select Case True
            Case MainForm.GraphBindingSource.Count = 0
                g.DrawString("No Data", graph_font, ColorBrush(TextColorDialog.Color), (PageW / 2) - 33, PageH - 16 - B_Margin)
                If MainForm.DisableGraphing.Checked Then
                    g.DrawString("Graphing is disabled in View / Preferences", _
                        graph_font, ColorBrush(TextColorDialog.Color), _
                        (PageW / 2) - 120, PageH - 170 - B_Margin)
                End If
            Case T_Time < 300                'seconds
                g.DrawString("Seconds", graph_font, ColorBrush(TextColorDialog.Color), (PageW / 2) - 33, (PageH - 16) - B_Margin)
                X = 60
                Xinc = L_Time
                ' Ten ticks split the width between x = 60 and PageW - 60 into nine equal steps,
                ' with the time value rising by a ninth of R_Time - L_Time per tick; labels shift
                ' further left as they gain digits.
                For Temp = 1 To 10
                    'draw the lines along the bottom    
                    g.DrawLine(GridThick, _
                                        X, PageH - 45 - B_Margin, X, PageH - 39 - B_Margin)
                    Select Case True
                        Case Xinc < 9.5
                            g.DrawString(Format$(Xinc, "0"), graph_font, ColorBrush(TextColorDialog.Color), X - 3, (PageH - 35) - B_Margin)
                        Case Xinc < 99.5
                            g.DrawString(Format$(Xinc, "0"), graph_font, ColorBrush(TextColorDialog.Color), X - 6, (PageH - 35) - B_Margin)
                        Case True
                            g.DrawString(Format$(Xinc, "0"), graph_font, ColorBrush(TextColorDialog.Color), X - 9, (PageH - 35) - B_Margin)
                    End Select
                    X = X + (PageW - 60 - 30.0F - 30.0F) / 9
                    Xinc = Xinc + (R_Time - L_Time) / 9
                Next Temp
            Case T_Time < 3600                'minutes
                g.DrawString("Minutes", graph_font, ColorBrush(TextColorDialog.Color), (PageW / 2) - 33, (PageH - 16) - B_Margin)
                X = 60
                Xinc = L_Time
                For Temp = 1 To 10
                    'draw the lines along the bottom   
                    g.DrawLine(GridThick, _
                                        X, PageH - 45 - B_Margin, X, PageH - 39 - B_Margin)
                    Select Case True
                        ' Below 600 s the minute labels keep one decimal, so a 900 s span reads
                        ' 0.0, 1.7, 3.3 up to 8.3, then 10, 12, 13 and 15.
                        Case Xinc < 600
                            g.DrawString(Format$(Xinc / 60, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), X - 7, (PageH - 35) - B_Margin)
                        Case True
                            g.DrawString(Format$(Xinc / 60, "0"), graph_font, ColorBrush(TextColorDialog.Color), X - 6, (PageH - 35) - B_Margin)
                    End Select
                    X = X + (PageW - 60 - 30.0F - 30.0F) / 9
                    Xinc = Xinc + (R_Time - L_Time) / 9
                Next Temp
            Case True                     'hours
                g.DrawString("Hours", graph_font, ColorBrush(TextColorDialog.Color), (PageW / 2) - 33, (PageH - 16) - B_Margin)
                X = 60
                Xinc = L_Time
                For Temp = 1 To 10
                    'draw the lines along the bottom timereadings
                    g.DrawLine(GridThick, _
                                        X, PageH - 45 - B_Margin, X, PageH - 39 - B_Margin)
                    Select Case True
                        ' Hour labels keep one decimal below 10 hours (36000 s).
                        Case Xinc < 36000
                            g.DrawString(Format$(Xinc / 3600, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), X - 7, PageH - 35 - B_Margin)
                        Case True
                            g.DrawString(Format$(Xinc / 3600, "0"), graph_font, ColorBrush(TextColorDialog.Color), X - 6, (PageH - 35) - B_Margin)
                    End Select
                    X = X + (PageW - 60 - 30.0F - 30.0F) / 9
                    Xinc = Xinc + (R_Time - L_Time) / 9
                Next Temp
        End Select
        ' Graph Amp Hours vs time.

        For Slave = 0 To MainForm.DataSetChg.Info.Rows.Count - 1
            ' GetInfo(Slave) runs before SlaveNum is used to refilter the view to that slave's
            ' rows.
            GetInfo(Slave)
            MainForm.GraphBindingSource.Filter = "SlaveNum = " & Format$(SlaveNum, "0")


            ' Legend and curve colours use index Slave * 2 + 1 for Ahr IN and Slave * 2 + 2 for
            ' Ahr OUT, so each slave gets its own pair; later slaves stack their legends 20 pixels
            ' apart.
            If Slave = 0 Then
                g.DrawString("Ahr IN", graph_font, CellBrush(1), 80, 28)
                g.DrawString("Ahr OUT", graph_font, CellBrush(2), 190, 28)
            Else
                g.DrawString("Ahr IN Exp " & Format$(SlaveNum, "0"), graph_font, CellBrush(Slave * 2 + 1), 80, Slave * 20 - 12 + T_Margin)
                g.DrawString("Ahr OUT Exp " & Format$(SlaveNum, "0"), graph_font, CellBrush(Slave * 2 + 2), 190, Slave * 20 - 12 + T_Margin)
            End If

            If MainForm.GraphBindingSource.Count > 0 Then
                'reading the time in the bottom line
                X = 0
                ' Xinc is the number of sample indexes that one 4-pixel step covers when 1000
                ' samples span the plot width, so a plot 1000 pixels wide gives 4; X is rounded
                ' with CInt when indexing AhIN and AhOUT.
                Xinc = 1000 / (PageW - 60 - 30.0F - 30.0F) * 4
                ' Y becomes pixels per amp-hour; when the range has collapsed to a single value it
                ' is 0, and every point then maps to the top of the plot.
                If MaxY <> MinY Then
                    Y = (PageH - 60 - B_Margin - T_Margin) / (MaxY - MinY)
                Else
                    Y = 0
                End If
                ' The previous values start at the first samples, so the pinning below changes
                ' nothing on the first step.
                Dim Yprev1 As Single = AhIN(CInt(X))
                Dim Yprev2 As Single = AhIN(CInt(X + Xinc))
                Dim Yprev3 As Single = AhOUT(CInt(X))
                Dim Yprev4 As Single = AhOUT(CInt(X + Xinc))
                Dim YS1, YS2, YS3, YS4 As Single
                ' Each pass draws one segment from x = Temp - 4 to x = Temp, the first one
                ' starting at x = 60, joining sample X to sample X + Xinc.
                For Temp = 64 To PageW - 30 - 30.0F Step 4
                    YS1 = AhIN(CInt(X))
                    YS2 = AhIN(CInt(X + Xinc))
                    ' A point that crossed MinY or MaxY since the previous step is pinned to that
                    ' limit, so the trace ends at the grid edge. Yprev starts at the first point.
                    If YS1 < MinY And Yprev1 > MinY Then YS1 = MinY
                    If YS1 > MaxY And Yprev1 < MaxY Then YS1 = MaxY
                    If YS1 > MinY And Yprev1 < MinY Then YS1 = MinY
                    If YS1 < MaxY And Yprev1 > MaxY Then YS1 = MaxY
                    If YS2 < MinY And Yprev2 > MinY Then YS2 = MinY
                    If YS2 > MaxY And Yprev2 < MaxY Then YS2 = MaxY
                    If YS2 > MinY And Yprev2 < MinY Then YS2 = MinY
                    If YS2 < MaxY And Yprev2 > MaxY Then YS2 = MaxY
                    Yprev1 = YS1
                    Yprev2 = YS2
                    ' A value maps to pixels as its distance below MaxY times Y, shifted down by
                    ' T_Margin + 17.
                    Dim Ya1 As Int32 = Int((MaxY - YS1) * Y)
                    Dim Ya2 As Int32 = Int((MaxY - YS2) * Y)
                    ' A segment is drawn only when both ends lie inside the range after pinning,
                    ' so stretches that stay outside the range leave gaps.
                    If YS1 >= MinY And YS1 <= MaxY And YS2 >= MinY And YS2 <= MaxY Then
                        g.DrawLine(CellPen(Slave * 2 + 1), Temp - 4, Ya1 + T_Margin + 17, Temp, Ya2 + T_Margin + 17)
                    End If



                    ' The OUT curve repeats the same pinning and mapping with its own previous
                    ' values.
                    YS3 = AhOUT(CInt(X))
                    YS4 = AhOUT(CInt(X + Xinc))
                    If YS3 < MinY And Yprev3 > MinY Then YS3 = MinY
                    If YS3 > MaxY And Yprev3 < MaxY Then YS3 = MaxY
                    If YS3 > MinY And Yprev3 < MinY Then YS3 = MinY
                    If YS3 < MaxY And Yprev3 > MaxY Then YS3 = MaxY
                    If YS4 < MinY And Yprev4 > MinY Then YS4 = MinY
                    If YS4 > MaxY And Yprev4 < MaxY Then YS4 = MaxY
                    If YS4 > MinY And Yprev4 < MinY Then YS4 = MinY
                    If YS4 < MaxY And Yprev4 > MaxY Then YS4 = MaxY
                    Yprev3 = YS3
                    Yprev4 = YS4
                    Dim Ya3 As Int32 = Int((MaxY - YS3) * Y)
                    Dim Ya4 As Int32 = Int((MaxY - YS4) * Y)
                    If YS3 >= MinY And YS3 <= MaxY And YS4 >= MinY And YS4 <= MaxY Then
                        g.DrawLine(CellPen(Slave * 2 + 2), Temp - 4, Ya3 + T_Margin + 17, Temp, Ya4 + T_Margin + 17)
                    End If

                    ' X advances once per pass, after both curves, so the IN and OUT segments
                    ' share sample positions.
                    X = X + Xinc
                Next
            End If
        Next
        ' DrawStats receives the finished chart before the pens and g are disposed.
        DrawStats(g, False, PageH, PageW, OnScreen)
        GridThin.Dispose()
        GridThick.Dispose()
        g.Dispose()

        Busy = False
    End Sub
End Class
