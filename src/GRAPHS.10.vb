Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing

Partial Public Class Graphs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This renders the IR chart into a new PageW x PageH bitmap returned through DrawBuffer. Busy
    ''' stays True while drawing.
    ''' </summary>
    Public Sub ShowIRGraph(ByVal OnScreen As Boolean, ByVal PageH As Integer, ByVal PageW As Integer, ByRef DrawBuffer As Bitmap)

        'pages size H and W are the goal sizes and often different
        'than the current screen size. This allows for print preview
        'and printing of a modified screen size.
        Dim N, count As Int16
        Dim RndPaint() As Boolean
        Dim NewCell As Boolean
        Dim SList As Int16
        Dim GraphCount As Int16
        Dim CellRange As Single
        Dim N1 As Int16
        Dim YPad, TopValue, BottomValue As Single
        Dim TrackPos As Single
        Dim PixScale As Single
        Dim DP1, DP2 As Integer
        Dim LblTime As Single

        Busy = True
        'DrawBuffer is the bitmap graphic storage area used to avoid flickering 
        'when updating the screen.  Draw everything everytime to an offscreen Buffer 
        'and when completed copy the whole buffer to the screen. Also this buffer is
        'used for printing and print previewing to avoid being screen resolution limited.
        DrawBuffer = New Bitmap(PageW, PageH)
        Dim g As Graphics = Graphics.FromImage(DrawBuffer)   'initial Graphic to set background
        g.FillRectangle(ColorBrush(BackColorDialog.Color), 0, 0, PageW, PageH)

        ' Rows are cells 1 to 16; columns are the 1001 data slots 0 to 1000 read by the plot loop.
        Dim b(16, 1000) As Single 'b(N,) holds the averaged IR of each cell
        Dim B_Track As Single, T_Track As Single   'used for color coding the waveform
        Dim Lx(), Ly() As Single     ' to maintain the line
        Dim GridPen As New Pen(GridColorDialog.Color, 1)
        Dim AxisPen As New Pen(GridColorDialog.Color, 2)
        Lx = New Single(16) {}
        Ly = New Single(16) {}
        RndPaint = New Boolean(16) {}
        Call GetInfo(0)
        ' T_Time below is counted under this filter, so the time axis follows the first
        ' experiment.
        MainForm.GraphBindingSource.Filter = "SlaveNum = 0"  'select only the  Cell of interest

        'write the title on the screen at the top of the graph
        g.DrawString("CELL INTERNAL RESISTANCE", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 93, 6)

        ' -1000 marks that no IR maximum is known. The scale then collapses to zero height and
        ' PixScale becomes 0 below.
        If MaxIR <> -1000 Then
            ' The span Top - Bottom is 22 pads, matching the 22 grid gaps below, so grid lines are
            ' one YPad apart. MaxIR = 20 with no zoom gives YPad = 1, Top = 21, Bottom = -1.
            YPad = (MaxIR + MaxYOffset - (0 + MinYOffset)) / 20   '5% of the full scale
            TopValue = MaxIR + MaxYOffset + YPad  'full scale value
            BottomValue = 0 + MinYOffset - YPad    'set the bottom value 5% below zero
            MinYFull = 0
            MaxYFull = MaxIR
        Else
            YPad = 0 : TopValue = 0 : BottomValue = 0
            MinYFull = 0 : MaxYFull = 0
        End If

        Dim TempMarkValue As Single = TopValue
        Dim MarkY As Single = 50

        ' The selection bounds are the plot rectangle. Top 57 and bottom 57 + (PageH - 300) match
        ' the first and last grid lines; left 60 and right PageW - 60 match the ends of each grid
        ' line.
        T_MouseY = 57
        L_MouseX = 60
        R_MouseX = PageW - 30 - 30
        B_MouseY = 57 + (PageH - 60 - B_Margin - T_Margin)  '60 for top and 70 for bottom
        T_Value = TopValue
        B_Value = BottomValue

        'set scales for cursor
        L_Time = 0 + MinXOffset
        ' DataInterval is seconds per row, hence the 300 and 3600 limits below.
        T_Time = (MainForm.GraphBindingSource.Count) * DataInterval
        R_Time = T_Time + MaxXOffset
        MinXFull = 0 'the full view of this data
        MaxXFull = T_Time
        'now to the actual drawing of the graph - first the lines
        For N = 4 To 26
            ' The pens are rebuilt for every line, passing N * 3 (12 to 78) to ShadeLine.
            GridPen.Dispose() : AxisPen.Dispose()
            GridPen = New Pen(ShadeLine(N * 3, GridColorDialog.Color), 1)
            AxisPen = New Pen(ShadeLine(N * 3, GridColorDialog.Color), 2)

            ' N / 5 gives a Double, so this is true only when N is a multiple of 5.
            If N / 5 = Int(N / 5) Then   'label every fifth line
                If MaxIR > 0 And PowerWiresConnected Then
                    g.DrawString(Format(TempMarkValue, "0.0") & "mΩ", graph_font, ColorBrush(TextColorDialog.Color), 5, MarkY)
                End If
                g.DrawLine(AxisPen, 60, MarkY + 7, PageW - 30 - 30, MarkY + 7)
            Else
                g.DrawLine(GridPen, 60, MarkY + 7, PageW - 30 - 30, MarkY + 7)
            End If
            TempMarkValue = TempMarkValue - YPad
            MarkY = MarkY + (PageH - 60 - B_Margin - T_Margin) / 22  'this is the spacing numbers from the top of form

        Next
        Dim XLbl As Single
        'label the time at the bottom of the form
        If MainForm.GraphBindingSource.Count = 0 Then
            ' "No Data" takes the place of the unit name.
            g.DrawString("No Data", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, PageH - 16 - B_Margin)
            If MainForm.DisableGraphing.Checked = True Then g.DrawString("Graphing is disabled in View / Preferences", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 120, PageH - 170 - B_Margin)
        ElseIf T_Time < 300 Then        'display seconds
            g.DrawString("Seconds", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, PageH - 16 - B_Margin)
            XLbl = 60          'label pos on screen
            LblTime = L_Time
            For N = 1 To 10
                g.DrawLine(AxisPen, XLbl, PageH - 45 - B_Margin, XLbl, PageH - 39 - B_Margin)
                ' Format "0" rounds 9.5 up to "10", so the limits 9.5 and 99.5 switch the shift
                ' from 3 to 6 to 9 px exactly when the text gains a digit, keeping it centred on
                ' the tick.
                If LblTime < 9.5 Then
                    g.DrawString(Format(LblTime, "0"), graph_font, ColorBrush(TextColorDialog.Color), XLbl - 3, PageH - 35 - B_Margin)
                ElseIf LblTime < 99.5 Then
                    g.DrawString(Format(LblTime, "0"), graph_font, ColorBrush(TextColorDialog.Color), XLbl - 6, PageH - 35 - B_Margin)
                ElseIf True Then
                    g.DrawString(Format(LblTime, "0"), graph_font, ColorBrush(TextColorDialog.Color), XLbl - 9, PageH - 35 - B_Margin)
                End If
                ' Ten ticks with nine gaps run from x = 60 to PageW - 60. PageW = 920 gives 800 /
                ' 9 ≈ 88.9 px apart, each step adding a ninth of R_Time - L_Time.
                XLbl = XLbl + (PageW - 60 - 30 - 30) / 9 'this is the spacing numbers for time of belowform
                LblTime = LblTime + (R_Time - L_Time) / 9
            Next
        ElseIf T_Time < 3600 Then   'display Minutes
            g.DrawString("Minutes", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, PageH - 16 - B_Margin)
            XLbl = 60          'label pos on screen
            LblTime = L_Time
            For N = 1 To 10
                g.DrawLine(AxisPen, XLbl, PageH - 45 - B_Margin, XLbl, PageH - 39 - B_Margin)
                ' Below 10 minutes one decimal is shown; above it whole minutes.
                If LblTime < 600 Then
                    g.DrawString(Format(LblTime / 60, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), XLbl - 7, PageH - 35 - B_Margin)
                ElseIf True Then
                    g.DrawString(Format(LblTime / 60, "0"), graph_font, ColorBrush(TextColorDialog.Color), XLbl - 6, PageH - 35 - B_Margin)
                End If
                XLbl = XLbl + (PageW - 60 - 30 - 30) / 9 'this is the spacing numbers for time of belowform
                LblTime = LblTime + (R_Time - L_Time) / 9
            Next
        ElseIf T_Time >= 3600 Then   'display Hours
            g.DrawString("Hours", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, PageH - 16 - B_Margin)
            XLbl = 60          'label pos on screen
            LblTime = L_Time
            For N = 1 To 10
                g.DrawLine(AxisPen, XLbl, PageH - 45 - B_Margin, XLbl, PageH - 39 - B_Margin)
                ' Below 10 hours one decimal is shown; above it whole hours.
                If LblTime < 36000 Then
                    g.DrawString(Format(LblTime / 3600, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), XLbl - 7, PageH - 35 - B_Margin)
                ElseIf True Then
                    g.DrawString(Format(LblTime / 3600, "0"), graph_font, ColorBrush(TextColorDialog.Color), XLbl - 6, PageH - 35 - B_Margin)
                End If
                XLbl = XLbl + (PageW - 60 - 30 - 30) / 9 'this is the spacing numbers for time of belowform
                LblTime = LblTime + (R_Time - L_Time) / 9
            Next
        End If

        Dim CellCntr As Int16
        CellCntr = 0
        ' This makes one pass per Info row, each switching the binding filter to that row's
        ' SlaveNum. CellCntr carries the colour index on, so a first experiment with 6 cells uses
        ' legend brushes 1 to 6 and the next starts at 7.
        For SList = 0 To MainForm.DataSetChg.Info.Rows.Count - 1
            Call GetInfo(SList)
            MainForm.GraphBindingSource.Filter = "SlaveNum = " & Format(SlaveNum, "0")
            GraphCount = 1
            'add cell name number in color
            If SList > 0 Then g.DrawString("Exp " & Format(SList, "0"), graph_font, CellBrush(CellCntr + GraphCount), 50 + (GraphCount - 1) * 45 + 30, SList * 20 - 12 + T_Margin)
            ' Chemistry codes 6, 7 and 8 get no cell legend; the message below states IR applies
            ' only to lithium.
            If Not Chem8 = 6 And Not Chem8 = 7 And Not Chem8 = 8 Then
                For GraphCount = 1 To ChgCells
                    g.DrawString("Cell " & Format(GraphCount, "0"), graph_font, CellBrush(CellCntr + GraphCount), 50 + (GraphCount - 1) * 45 + 30, SList * 20 - 12 + T_Margin)
                Next
            End If
            ' Select Case True runs only the first true case, so no data outranks chemistry, then
            ' power wires, then node wires.
            Select Case True
                Case MainForm.GraphBindingSource.Count = 0
                    'nothing to report without data
                Case Chem8 = 6 Or Chem8 = 7 Or Chem8 = 8
                    g.DrawString("Internal Resistance can only be measured on lithium chemistries.", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 180, (PageH - T_Margin - B_Margin) / 2 - 20)
                Case Not PowerWiresConnected
                    g.DrawString("Requires 4 wire measurement using the Bananas and Node Wires.", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 180, (PageH - T_Margin - B_Margin) / 2 - 20)
                Case Not UseNodes
                    g.DrawString("Requires 4 wire measurement using the Bananas and Node Wires.", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 180, (PageH - T_Margin - B_Margin) / 2 - 20)
            End Select


            'only perform this when there is data available and
            'power wires connected 
            If MainForm.GraphBindingSource.Count > 0 And PowerWiresConnected And MaxIR <> 0 Then
                ' This smooths each cell with an exponential average of factor 1/30, seeded from
                ' slot 15. A previous average of 10 and a reading of 13 give 10 + 3/30 = 10.1.
                ' Only cells 1 to 10 are filled.
                If AverageIR.Checked Then  'This code used to plot the average
                    For N = 1 To 10
                        b(N, 0) = CellIR(N, 15)
                    Next
                    For N1 = 1 To 1000
                        For N = 1 To 10
                            b(N, N1) = b(N, N1 - 1) + (CellIR(N, N1) - b(N, N1 - 1)) / 30
                        Next
                    Next
                End If

                TrackPos = 0                        'position in the data for the current pixel
                ' This stretches the 1000 data slots across the plot width whatever PageW is. With
                ' PageW = 920 the plot is 800 px and CellRange = 5; the 200 columns from 64 to 860
                ' then end reading slot 199*5 + 5 = 1000.
                CellRange = 1000 / (PageW - 60 - 30 - 30) * 4 '4 is the new ratio between Xfull & Rtime
                If BottomValue <> TopValue Then 'fix "overflow error" e.g. zooming by dividing by zero in pixels
                    ' This maps values to pixels so TopValue lands on y = 57 (T_Margin + 17) and
                    ' BottomValue on the last grid line. PageH = 700 and a span of 22 give 400 /
                    ' 22 ≈ 18.2 px per unit.
                    PixScale = (PageH - 60 - B_Margin - T_Margin) / (TopValue - BottomValue)  'Line scaling pixels per percent
                Else
                    PixScale = 0                       'trap and fix divide by zero error in graphs
                End If

                ' Reseeding before each plot makes RandomPaint pick the same cell order on every
                ' redraw, so screen, preview and print come out identical.
                Rnd(-1)                                 'set rnd() to always use the same seed
                Randomize(0)                            'initialize rndseed(0) = 0 => always same random sequence
                'set initial Lx & Ly starting points to zero
                For N = 1 To 16
                    Lx(N) = 0 : Ly(N) = 0
                Next
                For N1 = 64 To PageW - 30 - 30 Step 4
                    ' Clear the drawn flags so every cell gets one segment in this column.
                    RndPaint(1) = False
                    RndPaint(2) = False
                    RndPaint(3) = False
                    RndPaint(4) = False
                    RndPaint(5) = False
                    RndPaint(6) = False
                    RndPaint(7) = False
                    RndPaint(8) = False
                    RndPaint(9) = False
                    RndPaint(10) = False
                    RndPaint(11) = False
                    RndPaint(12) = False
                    RndPaint(13) = False
                    RndPaint(14) = False
                    RndPaint(15) = False
                    RndPaint(16) = False
                    count = 0
                    ' Each 4 px column draws one segment for every charged cell. With RandomPaint
                    ' off the order is 1 to ChgCells.
                    Do While count < ChgCells 'only plot the cells that have been charged
                        NewCell = False
                        Do While Not NewCell
                            If RandomPaint.Checked Then
                                ' This gives 0 to ChgCells. 0 and cells already drawn in this
                                ' column are rejected below and picked again, so every cell is
                                ' drawn exactly once per column and no cell always lies on top
                                ' where lines overlap.
                                N = Int(Rnd() * ChgCells + 0.5)   'This is the random function
                            Else
                                N = count + 1
                            End If

                            If N > 0 And RndPaint(N) = False Then
                                NewCell = True
                                RndPaint(N) = True
                                count = count + 1
                            End If
                        Loop
                        If AverageIR.Checked Then 'we have data in cells 0 throught 10 display this info
                            B_Track = b(N, TrackPos)
                            T_Track = b(N, TrackPos + CellRange)
                            ' Lx/Ly hold each cell's values from the previous column. A value that
                            ' crossed a border since then is pinned to that border, so the line
                            ' runs to the edge instead of vanishing. A value that stays outside is
                            ' left as is and fails the range test before drawing.
                            If B_Track < BottomValue And Lx(N) > BottomValue Then B_Track = BottomValue
                            If B_Track > TopValue And Lx(N) < TopValue Then B_Track = TopValue
                            If B_Track > BottomValue And Lx(N) < BottomValue Then B_Track = BottomValue
                            If B_Track < TopValue And Lx(N) > TopValue Then B_Track = TopValue
                            If T_Track < BottomValue And Ly(N) > BottomValue Then T_Track = BottomValue
                            If T_Track > TopValue And Ly(N) < TopValue Then T_Track = TopValue
                            If T_Track > BottomValue And Ly(N) < BottomValue Then T_Track = BottomValue
                            If T_Track < TopValue And Ly(N) > TopValue Then T_Track = TopValue
                            Lx(N) = B_Track
                            Ly(N) = T_Track
                            DP1 = Int((TopValue - B_Track) * PixScale)
                            DP2 = Int((TopValue - T_Track) * PixScale)
                            If B_Track >= BottomValue And B_Track <= TopValue And T_Track >= BottomValue And T_Track <= TopValue Then g.DrawLine(CellPen(CellCntr + N), N1 - 4, DP1 + T_Margin + 17, N1, DP2 + T_Margin + 17)
                        Else                    'we have live data in cells 0 through 10 that are wired to the battery
                            B_Track = CellIR(N, TrackPos)
                            T_Track = CellIR(N, TrackPos + CellRange)
                            ' Same border pinning as the averaged branch, here on the live CellIR
                            ' values.
                            If B_Track < BottomValue And Lx(N) > BottomValue Then B_Track = BottomValue
                            If B_Track > TopValue And Lx(N) < TopValue Then B_Track = TopValue
                            If B_Track > BottomValue And Lx(N) < BottomValue Then B_Track = BottomValue
                            If B_Track < TopValue And Lx(N) > TopValue Then B_Track = TopValue
                            If T_Track < BottomValue And Ly(N) > BottomValue Then T_Track = BottomValue
                            If T_Track > TopValue And Ly(N) < TopValue Then T_Track = TopValue
                            If T_Track > BottomValue And Ly(N) < BottomValue Then T_Track = BottomValue
                            If T_Track < TopValue And Ly(N) > TopValue Then T_Track = TopValue
                            Lx(N) = B_Track
                            Ly(N) = T_Track
                            DP1 = Int((TopValue - B_Track) * PixScale)
                            DP2 = Int((TopValue - T_Track) * PixScale)
                            If B_Track >= BottomValue And B_Track <= TopValue And T_Track >= BottomValue And T_Track <= TopValue Then g.DrawLine(CellPen(CellCntr + N), N1 - 4, DP1 + T_Margin + 17, N1, DP2 + T_Margin + 17)
                        End If
                    Loop
                    TrackPos = TrackPos + CellRange
                Next
            End If
            ' This advances by this experiment's cell count so the next experiment's legend
            ' colours follow on.
            CellCntr = CellCntr + ChgCells
        Next
        Call DrawStats(g, True, PageH, PageW, OnScreen)           'always draw the lable when there is a chance for a change
        GridPen.Dispose() : AxisPen.Dispose()
        g.Dispose()
        Busy = False

    End Sub

    ''' <summary>
    ''' This uses the same layout as the IR graph, with a fixed 0 to 110% scale and one fuel line
    ''' per experiment, coloured by its row in Info.
    ''' </summary>
    Public Sub ShowFuelGraph(ByVal OnScreen As Boolean, ByVal PageH As Integer, ByVal PageW As Integer, ByRef DrawBuffer As Bitmap)

        'pages size H and W are the goal sizes and often different
        Busy = True
        'than the current screen size. This allows for print preview
        'and printing of a modified screen size.

        'DrawBuffer is the bitmap graphic storage area used to avoid flickering 
        'when updating the screen.  Draw everything everytime to an offscreen Buffer 
        'and when completed copy the whole buffer to the screen. Also this buffer is
        'used for printing and print previewing to avoid being screen resolution limited.
        DrawBuffer = New Bitmap(PageW, PageH)
        Dim g As Graphics = Graphics.FromImage(DrawBuffer)   'initial Graphic to set background
        Dim RndPaint(2) As Boolean
        Dim NewCell As Boolean
        Dim count As Int16
        Dim T_Track, B_Track As Single   'used for color coding the waveform
        Dim X_Old, Y_Old As Single     'Holds the old "New" line. So there are no gaps
        Dim N As Int16
        Dim N1 As Int16
        Dim SList As Int16
        Dim YPad, TopValue, BottomValue As Single
        Dim TrackPos, TrackStep As Single
        Dim PixScale As Single
        Dim DP1, DP2 As Integer
        Dim LblTime As Single

        g.FillRectangle(ColorBrush(BackColorDialog.Color), 0, 0, PageW, PageH)

        Dim GridPen As New Pen(GridColorDialog.Color, 1)
        Dim AxisPen As New Pen(GridColorDialog.Color, 2)
        MainForm.GraphBindingSource.Filter = "SlaveNum = 0"
        g.DrawString("PACK FUEL LEVEL", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 63, 6)
        ' This is a fixed scale of 0 to 110 plus a 5% pad on each side: YPad = 5.5, Top = 115.5,
        ' Bottom = -5.5, giving 22 gaps of 5.5.
        YPad = (110 + MaxYOffset - (0 + MinYOffset)) / 20   '5% of the full scale
        TopValue = 110 + MaxYOffset + YPad  'full scale value
        BottomValue = 0 + MinYOffset - YPad    'set the bottom value 5% below zero
        MinYFull = 0
        MaxYFull = 100

        Dim TempMarkValue As Single = TopValue
        Dim MarkY As Single = 50
        T_MouseY = 57
        L_MouseX = 60
        R_MouseX = PageW - 30 - 30
        B_MouseY = 57 + (PageH - 60 - B_Margin - T_Margin)  '60 for top and 70 for bottom
        T_Value = TopValue
        B_Value = BottomValue

        Call GetInfo(0)
        'leftside of axis MinXOffset > add to left > move left
        L_Time = 0 + MinXOffset  'initial start time for graph
        'T_Time is always the current time it represents total 
        'time if not yet fully charged and tottal working time
        T_Time = (MainForm.GraphBindingSource.Count) * DataInterval
        R_Time = T_Time + MaxXOffset

        'now to the actual drawing of the graph - first the lines
        For N = 4 To 26
            GridPen = New Pen(ShadeLine(N * 3, GridColorDialog.Color), 1)
            AxisPen = New Pen(ShadeLine(N * 3, GridColorDialog.Color), 2)

            If N / 5 = Int(N / 5) Then   'label every fifth line
                g.DrawString(Format(TempMarkValue, "0") & "%", graph_font, ColorBrush(TextColorDialog.Color), 15, MarkY)
                g.DrawLine(AxisPen, 60, MarkY + 7, PageW - 30 - 30, MarkY + 7)
            Else
                g.DrawLine(GridPen, 60, MarkY + 7, PageW - 30 - 30, MarkY + 7)
            End If
            TempMarkValue = TempMarkValue - YPad
            MarkY = MarkY + (PageH - 60 - B_Margin - T_Margin) / 22  'this is the spacing numbers from the top of form

        Next
        Dim XLbl As Single
        'label the time at the bottom of the form
        If UseFuel = False Then
            g.DrawString("Fuel can only be shown when a fuel table is defined in the preset.", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 180, (PageH - T_Margin - B_Margin) / 2 - 20)
        ElseIf MainForm.GraphBindingSource.Count = 0 Then
            g.DrawString("No Data", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, PageH - 16 - B_Margin)
            If MainForm.DisableGraphing.Checked = True Then g.DrawString("Graphing is disabled in View / Preferences", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 120, PageH - 170 - B_Margin)
        ElseIf T_Time < 300 Then        'display seconds
            g.DrawString("Seconds", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, PageH - 16 - B_Margin)
            XLbl = 60          'label pos on screen
            LblTime = L_Time
            For N = 1 To 10
                g.DrawLine(AxisPen, XLbl, PageH - 45 - B_Margin, XLbl, PageH - 39 - B_Margin)
                If LblTime < 9.5 Then
                    g.DrawString(Format(LblTime, "0"), graph_font, ColorBrush(TextColorDialog.Color), XLbl - 3, PageH - 35 - B_Margin)
                ElseIf LblTime < 99.5 Then
                    g.DrawString(Format(LblTime, "0"), graph_font, ColorBrush(TextColorDialog.Color), XLbl - 6, PageH - 35 - B_Margin)
                ElseIf True Then
                    g.DrawString(Format(LblTime, "0"), graph_font, ColorBrush(TextColorDialog.Color), XLbl - 9, PageH - 35 - B_Margin)
                End If
                XLbl = XLbl + (PageW - 60 - 30 - 30) / 9 'this is the spacing numbers for time of belowform
                LblTime = LblTime + (R_Time - L_Time) / 9
            Next
        ElseIf T_Time < 3600 Then   'display Minutes
            g.DrawString("Minutes", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, PageH - 16 - B_Margin)
            XLbl = 60          'label pos on screen
            LblTime = L_Time
            For N = 1 To 10
                g.DrawLine(AxisPen, XLbl, PageH - 45 - B_Margin, XLbl, PageH - 39 - B_Margin)
                If LblTime < 600 Then
                    g.DrawString(Format(LblTime / 60, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), XLbl - 7, PageH - 35 - B_Margin)
                ElseIf True Then
                    g.DrawString(Format(LblTime / 60, "0"), graph_font, ColorBrush(TextColorDialog.Color), XLbl - 6, PageH - 35 - B_Margin)
                End If
                XLbl = XLbl + (PageW - 60 - 30 - 30) / 9 'this is the spacing numbers for time of belowform
                LblTime = LblTime + (R_Time - L_Time) / 9
            Next
        ElseIf T_Time >= 3600 Then   'display Hours
            g.DrawString("Hours", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, PageH - 16 - B_Margin)
            XLbl = 60          'label pos on screen
            LblTime = L_Time
            For N = 1 To 10
                g.DrawLine(AxisPen, XLbl, PageH - 45 - B_Margin, XLbl, PageH - 39 - B_Margin)
                If LblTime < 36000 Then
                    g.DrawString(Format(LblTime / 3600, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), XLbl - 7, PageH - 35 - B_Margin)
                ElseIf True Then
                    g.DrawString(Format(LblTime / 3600, "0"), graph_font, ColorBrush(TextColorDialog.Color), XLbl - 6, PageH - 35 - B_Margin)
                End If
                XLbl = XLbl + (PageW - 60 - 30 - 30) / 9 'this is the spacing numbers for time of belowform
                LblTime = LblTime + (R_Time - L_Time) / 9
            Next
        End If
        For SList = 0 To MainForm.DataSetChg.Info.Rows.Count - 1
            Call GetInfo(SList)
            MainForm.GraphBindingSource.Filter = "SlaveNum = " & Format(SlaveNum, "0")
            ' The first experiment's label at y = 28 lines up with the legend rows of the IR
            ' graph; later rows step 20 px down.
            If SList = 0 Then
                g.DrawString("Fuel Level", graph_font, CellBrush(1), 80, 28)
            Else
                'set color of name
                g.DrawString("Fuel Level Exp " & Format(SlaveNum, "0"), graph_font, CellBrush(SList + 1), 80, SList * 20 - 12 + T_Margin)
            End If
            If MainForm.GraphBindingSource.Count > 0 Then
                TrackPos = 0 'position in the data for the current pixel
                ' Same stretching as the IR graph: 1000 Fuel slots spread over PageW - 120 pixels
                ' in 4 px columns, so TrackPos + TrackStep reaches about 1000 at the right edge.
                TrackStep = 1000 / (PageW - 60 - 30 - 30) * 4 '4 is the new ratio between Xfull & Rtime
                If BottomValue <> TopValue Then 'fix "overflow error" e.g. zooming by dividing by zero in pixels
                    PixScale = (PageH - 60 - B_Margin - T_Margin) / (TopValue - BottomValue)  'Line scaling pixels per percent
                Else
                    PixScale = 0                       'trap and fix divide by zero error in graphs
                End If
                ' These are reset per experiment so the last value of the previous experiment does
                ' not pin the first segment of this one.
                X_Old = 0 : Y_Old = 0

                ' Same fixed seed as the IR graph, so repeated redraws of the fuel plot give the
                ' same order.
                Rnd(-1)                                 'set rnd() to always use the same seed
                Randomize(0)                            'initialize rndseed(0) = 0 => always same random sequence

                For N1 = 64 To PageW - 30 - 30 Step 4
                    RndPaint(1) = False
                    RndPaint(2) = False
                    count = 0
                    Do While count < 2 'only plot the cells that have been charged
                        NewCell = False
                        Do While Not NewCell
                            If RandomPaint.Checked Then
                                N = Int(Rnd() * 2 + 0.5)   'This is the random function
                            Else
                                N = count + 1
                            End If

                            If N > 0 And RndPaint(N) = False Then
                                NewCell = True
                                RndPaint(N) = True
                                count = count + 1
                            End If
                        Loop
                        If N = 1 Then
                            B_Track = Fuel(TrackPos)
                            T_Track = Fuel(TrackPos + TrackStep)
                            'check to make sure value of B falls within borders
                            If B_Track < BottomValue And X_Old > BottomValue Then B_Track = BottomValue
                            If B_Track > TopValue And X_Old < TopValue Then B_Track = TopValue
                            If B_Track > BottomValue And X_Old < BottomValue Then B_Track = BottomValue
                            If B_Track < TopValue And X_Old > TopValue Then B_Track = TopValue
                            'check to make sure value of T_Track falls within borders
                            If T_Track < BottomValue And Y_Old > BottomValue Then T_Track = BottomValue
                            If T_Track > TopValue And Y_Old < TopValue Then T_Track = TopValue
                            If T_Track > BottomValue And Y_Old < BottomValue Then T_Track = BottomValue
                            If T_Track < TopValue And Y_Old > TopValue Then T_Track = TopValue
                            X_Old = B_Track : Y_Old = T_Track
                            DP1 = Int((TopValue - B_Track) * PixScale)
                            DP2 = Int((TopValue - T_Track) * PixScale)
                            ' Values of 0 or below are never drawn, so the padded band under 0%
                            ' stays empty.
                            If B_Track > 0 And T_Track > 0 And B_Track >= BottomValue And B_Track <= TopValue And T_Track >= BottomValue And T_Track <= TopValue Then
                                g.DrawLine(CellPen(SList + 1), N1 - 4, DP1 + T_Margin + 17, N1, DP2 + T_Margin + 17)
                            End If
                        End If
                    Loop
                    TrackPos = TrackPos + TrackStep
                Next
            End If
        Next SList
        Call DrawStats(g, False, PageH, PageW, OnScreen)
        g.Dispose()
        Busy = False

    End Sub


    ''' <summary>
    ''' This writes the session block in the bottom margin at PageH - 200 to PageH - 140, below the
    ''' time labels. The file name and notes appear only when not drawing for the screen. Charger
    ''' and firmware sit at fixed x positions that don't scale with PageW.
    ''' </summary>
    Private Sub DrawStats(ByRef g As Graphics, ByVal ShowCells As Boolean, ByVal PageH As Integer, ByVal PageW As Integer, ByVal OnScreen As Boolean)
        Dim Info As String = ""
        If Not OnScreen Then g.DrawString("File Name:   " & ShortFileNamewEXT(MainForm.DFile), graph_font, ColorBrush(TextColorDialog.Color), 58, PageH - 200)
        g.DrawString("Preset Name:   " & PresetLCD, graph_font, ColorBrush(TextColorDialog.Color), 48, PageH - 180)
        If MainForm.GraphBindingSource.Count > 0 Then
            If OptimizeFastCharge Then
                Info = ""
            Else
                Info = ""
            End If
        Else
            Info = ""
        End If
        g.DrawString("Time Started:   " & StartTime & "  " & StartDate & "               " & Info, graph_font, ColorBrush(TextColorDialog.Color), 50, PageH - 160)
        g.DrawString(Charger, graph_font, ColorBrush(TextColorDialog.Color), 585, PageH - 180)
        g.DrawString("Firmware:   V" & Format(Version, "0.00"), graph_font, ColorBrush(TextColorDialog.Color), 569, PageH - 160)
        'Show Comments
        If Not OnScreen Then g.DrawString("Notes:" & Notes.Text, graph_font, ColorBrush(TextColorDialog.Color), 58, PageH - 140)
    End Sub
End Class
