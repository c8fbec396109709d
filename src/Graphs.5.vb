' Draws the cell-voltage-versus-capacity graph into a fresh page-sized bitmap, and supplies
' helpers that read charge-log rows and run information for the rest of the graph code.
' ShowCellVoltsvsAhrGraph filters MainForm.GraphBindingSource, sets shared scale and plot-bound
' fields, draws the grid, legends and each cycle's curves, then calls DrawStats. Each X-axis
' function maps a 0 to 1000 horizontal position onto a row index through L_Time, R_Time and
' T_Time, so all of them read from the same span those fields describe. GetInfo copies one info
' row into shared run fields, and the ClosestCell functions match a value to the nearest cell.
Imports System.Drawing.Imaging
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms

Partial Public Class Graphs

    Inherits System.Windows.Forms.Form




#Region "Cell Volts/Capacity"
    ''' <summary>
    ''' Paints the graph into a new Bitmap that replaces whatever DrawBuffer held. Busy is True for
    ''' the whole run. The per-cycle painting depends on the MinCellVolts, MaxCellVolts, MinCycle,
    ''' MaxCycle and MaxAmpHours fields already holding values for the current data.
    ''' </summary>
    Public Sub ShowCellVoltsvsAhrGraph(ByVal OnScreen As Boolean, ByVal PageH As Integer, ByVal PageW As Integer, ByRef DrawBuffer As Bitmap)
        ' PAINT CELLS  vs Capacity
        Dim Cell As Int16
        Dim FirstPass As Boolean = False
        Dim CycleOn As Boolean = False
        Dim Cycle As Integer
        Dim CellV, PrevCellV, CellSpacing As Single
        Dim A As Integer

        Dim GridPen, CyclePen As Pen
        Dim VSpacing, x, y, yspacing, mspan, Spacing, RowPos, Ahr As Single
        Dim i As Int16
        Dim ii, iii As Integer
        ' Marks which cells have already been drawn in the current column. Indexes 1 to 16 are
        ' used, so ChgCells must not exceed 16.
        Dim CellUsedTable() As Boolean
        Dim CellFound As Boolean
        Dim CellsUsed As Int16

        Busy = True

        ' A new bitmap is made on every call, so the previous image is never drawn over.
        DrawBuffer = New System.Drawing.Bitmap(PageW, PageH)
        Dim DrawOn As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(DrawBuffer)
        Dim EndOfGraph As Boolean
        DrawOn.FillRectangle(ColorBrush(BackColorDialog.Color), 0, 0, PageW, PageH)
        GridPen = New Pen(GridColorDialog.Color, 1)
        CyclePen = New Pen(GridColorDialog.Color, 2)
        ReDim CellUsedTable(16)
        ' Only rows with SlaveNum 0 are kept, and every Count and index below refers to this
        ' filtered view.
        MainForm.GraphBindingSource.Filter = "SlaveNum = 0"

        ' Title
        DrawOn.DrawString("CELL VOLTAGE vs. CAPACITY", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 90, 0)
        ' The scale pads the measured range by one twentieth on each side, so the axis spans 22
        ' steps. For example, Min 3.0 and Max 4.2 give Spacing 0.06, a top of 4.26 and a bottom of
        ' 2.94.
        If MinCellVolts <> 1000.0 Then
            'Cell V Grid, Left side  
            Spacing = (MaxCellVolts - MinCellVolts) / 20
            CellSpacing = MaxCellVolts + Spacing
            VSpacing = MinCellVolts - Spacing
        Else
            ' When MinCellVolts holds 1000.0, all three scale values are zero. Every grid label
            ' then shows the same value, and mspan is set to 0 further down.
            Spacing = 0
            CellSpacing = 0
            VSpacing = 0
        End If

        y = CellSpacing
        RowPos = 50
        ' These shared fields record the plot rectangle and its value and time range, which is
        ' what the rest of the form uses to turn positions into values.
        T_MouseY = 57
        L_MouseX = 60

        R_MouseX = PageW - 30 - 30
        ' The bottom bound follows the same height that the grid rows are spread over, offset by
        ' 57.
        B_MouseY = CInt(57.0 + PageH - 60.0 - B_Margin - T_Margin)

        T_Value = CellSpacing
        B_Value = VSpacing
        L_Time = 0
        R_Time = MaxAmpHours

        ' Draws 23 horizontal rules, from i = 4 to 26, spaced one twenty-second of the plot height
        ' apart and shaded by ShadeLine(i * 3). On rows where i is a multiple of 5 (5, 10, 15, 20,
        ' 25) the rule is thicker and gets a voltage label. With the example scale, the i = 5
        ' label reads 4.26 - 0.06 = 4.20.
        For i = 4 To 26
            ' The pens are recreated for each row, so the previous pair is disposed first.
            GridPen.Dispose()
            CyclePen.Dispose()
            GridPen = New Pen(ShadeLine(i * 3, GridColorDialog.Color), 1)
            CyclePen = New Pen(ShadeLine(i * 3, GridColorDialog.Color), 2)
            If i / 5 = Int(i / 5) Then
                DrawOn.DrawString(ScaleVolts(y, CellSpacing), graph_font, ColorBrush(TextColorDialog.Color), 5, RowPos)
                DrawOn.DrawLine(CyclePen, 60, RowPos + 7, PageW - 30 - 30.0F, RowPos + 7)
            Else
                DrawOn.DrawLine(GridPen, 60, RowPos + 7, PageW - 30 - 30.0F, RowPos + 7)

            End If
            y -= Spacing
            RowPos += (PageH - 60 - B_Margin - T_Margin) / 22
        Next i

        EndOfGraph = True
        ' EndOfGraph is True, so each comparison in this chain just tests its condition. No rows
        ' gives "No Data". More than 1 Ah gives an Ah legend. Anything else falls to the last
        ' branch, which gives a mAh legend.
        If EndOfGraph = (MainForm.GraphBindingSource.Count = 0) Then
            DrawOn.DrawString("No Data", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 33, PageH - 16 - B_Margin)
            If MainForm.DisableGraphing.Checked Then
                DrawOn.DrawString("Graphing is disabled in View / Preferences", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 120, PageH - 170 - B_Margin)
            End If
        ElseIf EndOfGraph = (MaxAmpHours > 1) Then
            'Legend
            DrawOn.DrawString("Amp Hours", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 40, PageH - 16 - B_Margin)
            ' Ten tick marks run from x = 60 to PageW - 60, one ninth of the width apart, and
            ' their labels rise from 0 to MaxAmpHours in ninths. For example, MaxAmpHours 4.5
            ' gives labels 0.0, 0.5 and so on up to 4.5.
            x = 60
            Ahr = 0
            For i = 1 To 10
                DrawOn.DrawLine(CyclePen, x, PageH - 45 - B_Margin, x, PageH - 39 - B_Margin)
                Select Case True
                    ' Labels below 100 get one decimal, and larger ones are shown whole with a
                    ' slightly different x offset.
                    Case Ahr < 100
                        DrawOn.DrawString(Format(Ahr, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), x - 7, PageH - 35 - B_Margin)
                    Case True
                        DrawOn.DrawString(Format(Ahr, "0"), graph_font, ColorBrush(TextColorDialog.Color), x - 6, PageH - 35 - B_Margin)
                End Select
                x += (PageW - (60 * 1) - 30.0F - 30.0F) / 9
                Ahr += MaxAmpHours / 9
            Next i
        ElseIf EndOfGraph Then
            'Legend
            DrawOn.DrawString("Milliamp Hours", graph_font, ColorBrush(TextColorDialog.Color), PageW / 2 - 50, PageH - 16 - B_Margin)
            ' At 1 Ah or less the same ten ticks are labelled in thousandths. For example,
            ' MaxAmpHours 0.9 gives 0, 100 and so on up to 900, and only values under 10 get a
            ' decimal.
            x = 60
            Ahr = 0
            For i = 1 To 10
                DrawOn.DrawLine(CyclePen, x, PageH - 45 - B_Margin, x, PageH - 39 - B_Margin)
                Select Case True
                    Case Ahr * 1000 < 10
                        DrawOn.DrawString(Format(Ahr * 1000, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), x - 7, PageH - 35 - B_Margin)
                    Case True
                        DrawOn.DrawString(Format(Ahr * 1000, "0"), graph_font, ColorBrush(TextColorDialog.Color), x - 6, PageH - 35 - B_Margin)
                End Select
                x += (PageW - (60 * 1) - 30.0F - 30.0F) / 9
                Ahr += MaxAmpHours / 9
            Next i
        End If

        Select Case True

            ' Without per-cell data a single averaged trace is drawn, so only one legend entry
            ' appears. Otherwise there is one entry per cell, 45 pixels apart starting at x = 80,
            ' each in that cell's brush.
            Case Not UseNodes

                Cell = 1
                DrawOn.DrawString("Cell Average", graph_font, CellBrush(Cell), (50 + ((Cell - 1) * 45)) + 30, 28)
            Case True

                For Cell = 1 To ChgCells
                    DrawOn.DrawString("Cell " & Format(Cell, "0"), graph_font, CellBrush(Cell), (50 + ((Cell - 1) * 45)) + 30, 28)
                Next
        End Select

        ' Curves are painted only when both cycle bounds have moved off their sentinel values.
        ' Inside that test, a reversed range or a span wider than 500 cycles draws nothing.
        If MinCycle <> 10000.0 And MaxCycle <> -10000.0 Then

            Select Case True

                Case MinCycle > MaxCycle

                Case MaxCycle - MinCycle > 500

                Case True

                    Select Case True

                        ' The "Showing Cycle" caption appears only when more than one cycle is in
                        ' range.
                        Case MinCycle = MaxCycle

                        Case True

                            DrawOn.DrawString("Showing Cycle " & Format(MinCycle, "0") & " thru " & Format(MaxCycle, "0"), graph_font,
                            ColorBrush(TextColorDialog.Color), PageW / 2 - 70, 16)
                    End Select

                    ' Each cycle gets two passes. The first starts at its first row with Mode 6
                    ' and calls the helpers with True. The second starts at its first row with
                    ' Mode 8 and calls them with False. A pass is skipped when no such row exists.
                    For Cycle = CInt(MinCycle) To CInt(MaxCycle)

                        ' GET CASE BEGIN POINT
                        CycleOn = False
                        FirstPass = False
                        ' Leaves A at the index of the matching row when one is found. A is then
                        ' passed to the voltage helpers and advanced once per column.
                        For A = 0 To MainForm.GraphBindingSource.Count - 1
                            If MainForm.GraphBindingSource(A).row.Cycle = Cycle Then
                                If MainForm.GraphBindingSource(A).row.Mode = 6 Then
                                    CycleOn = True
                                    Exit For
                                End If
                            End If
                        Next A

                        ' CASE PAINT

                        If CycleOn Then

                            x = 0
                            ' x advances by this much per 4-pixel column, so it sweeps 0 to 1000
                            ' across the plot width. For example, PageW 860 gives a width of 800
                            ' and a step of 5.
                            yspacing = 1000 / (PageW - 60 - 30.0F - 30.0F) * 4
                            If VSpacing <> CellSpacing Then
                                ' Gives pixels per volt. A 440-pixel height over a 1.32 V span
                                ' gives about 333 px/V. Equal bounds would divide by zero, so
                                ' mspan is 0 instead.
                                mspan = (PageH - 60 - B_Margin - T_Margin) / (CellSpacing - VSpacing)
                            Else
                                mspan = 0
                            End If

                            ' A negative Rnd followed by Randomize with the same seed restarts the
                            ' same sequence, so a random paint order comes out identical on every
                            ' redraw.
                            Rnd(-1)
                            Randomize(0)
                            ' One segment is drawn per 4-pixel column, from the previous x to x +
                            ' yspacing, starting at pixel 64.
                            For i = 64 To PageW - 30 - 30.0F Step 4

                                ' CELL OR LINE V
                                If UseNodes Then

                                    ' The used flags are cleared for each column so that every
                                    ' cell is drawn once per column.
                                    CellUsedTable(1) = False
                                    CellUsedTable(2) = False
                                    CellUsedTable(3) = False
                                    CellUsedTable(4) = False
                                    CellUsedTable(5) = False
                                    CellUsedTable(6) = False
                                    CellUsedTable(7) = False
                                    CellUsedTable(8) = False
                                    CellUsedTable(9) = False
                                    CellUsedTable(10) = False
                                    CellUsedTable(11) = False
                                    CellUsedTable(12) = False
                                    CellUsedTable(13) = False
                                    CellUsedTable(14) = False
                                    CellUsedTable(15) = False
                                    CellUsedTable(16) = False
                                    CellsUsed = 0
                                    Do While CellsUsed < ChgCells
                                        CellFound = False
                                        Do While Not CellFound
                                            If RandomPaint.Checked Then
                                                ' Rnd lies in [0, 1), so the result ranges from 0 to
                                                ' ChgCells. A 0 or a cell already drawn is rejected
                                                ' and drawn again. Without random paint, cells are
                                                ' taken in order 1, 2, 3 and so on. The order only
                                                ' affects which overlapping line ends up on top.
                                                Cell = CShort(Int((Rnd() * ChgCells) + 0.5))
                                            Else
                                                Cell = CellsUsed + 1
                                            End If
                                            If Cell > 0 And Not CellUsedTable(Cell) Then
                                                CellFound = True
                                                CellUsedTable(Cell) = True
                                                CellsUsed = CellsUsed + 1
                                            End If
                                        Loop

                                        PrevCellV = CellvsAhrVolts(Cell, x, A, FirstPass, Cycle, True)
                                        CellV = CellvsAhrVolts(Cell, x + yspacing, A, FirstPass, Cycle, True)
                                        ' FirstPass is reset to False before each pass, so this
                                        ' exit fires only if the helper calls change it. It leaves
                                        ' the column loop, not just the cell loop, which ends the
                                        ' pass for this cycle.
                                        If FirstPass Then Exit For
                                        ' Turns a voltage into a y pixel measured down from the
                                        ' top bound. With the numbers above, 4.0 V gives 17 +
                                        ' (4.26 - 4.0) * 333, which is about 103.
                                        ii = Int(17 + (CellSpacing - PrevCellV) * mspan)
                                        iii = Int(17 + (CellSpacing - CellV) * mspan)
                                        ' A segment is drawn only when both ends lie inside the
                                        ' axis range, so values outside it leave gaps rather than
                                        ' being clipped to the edge.
                                        If PrevCellV >= VSpacing And PrevCellV <= CellSpacing And _
                                        CellV >= VSpacing And CellV <= CellSpacing Then DrawOn.DrawLine(CellPen(Cell), i - 4, ii + T_Margin, i, iii + T_Margin)


                                    Loop

                                Else

                                    ' This is the same per-column segment as the per-cell branch,
                                    ' but uses MaxCellvsAhrV and the first cell's pen.
                                    PrevCellV = MaxCellvsAhrV(x, A, FirstPass, Cycle, True)
                                    CellV = MaxCellvsAhrV(x + yspacing, A, FirstPass, Cycle, True)
                                    If FirstPass Then Exit For
                                    ii = Int(17 + (CellSpacing - PrevCellV) * mspan)
                                    iii = Int(17 + (CellSpacing - CellV) * mspan)
                                    If PrevCellV >= VSpacing And PrevCellV <= CellSpacing And _
                                                    CellV >= VSpacing And CellV <= CellSpacing Then DrawOn.DrawLine(CellPen(1), i - 4, ii + T_Margin, i, iii + T_Margin)


                                End If

                                ' The row index and the x position advance together, one step per
                                ' column.
                                A += 1
                                x += yspacing

                            Next i
                        End If

                        ' GET CASE ENDING POINT
                        CycleOn = False
                        FirstPass = False
                        ' The second pass repeats the first, anchored at the cycle's first Mode 8
                        ' row.
                        For A = 0 To MainForm.GraphBindingSource.Count - 1
                            If MainForm.GraphBindingSource(A).row.Cycle = Cycle Then
                                If MainForm.GraphBindingSource(A).row.Mode = 8 Then
                                    CycleOn = True
                                    Exit For
                                End If
                            End If
                        Next A

                        ' CASE PAINT


                        If CycleOn Then
                            x = 0
                            yspacing = 1000 / (PageW - 60 - 30.0F - 30.0F) * 4
                            If VSpacing <> CellSpacing Then
                                mspan = (PageH - 60 - B_Margin - T_Margin) / (CellSpacing - VSpacing)
                            Else
                                mspan = 0
                            End If

                            Rnd(-1)
                            Randomize(0)
                            For i = 64 To PageW - 30 - 30.0F Step 4

                                ' CELL OR LINE V
                                If UseNodes Then
                                    CellUsedTable(1) = False
                                    CellUsedTable(2) = False
                                    CellUsedTable(3) = False
                                    CellUsedTable(4) = False
                                    CellUsedTable(5) = False
                                    CellUsedTable(6) = False
                                    CellUsedTable(7) = False
                                    CellUsedTable(8) = False
                                    CellUsedTable(9) = False
                                    CellUsedTable(10) = False
                                    CellUsedTable(11) = False
                                    CellUsedTable(12) = False
                                    CellUsedTable(13) = False
                                    CellUsedTable(14) = False
                                    CellUsedTable(15) = False
                                    CellUsedTable(16) = False
                                    CellsUsed = 0
                                    Do While CellsUsed < ChgCells
                                        CellFound = False
                                        Do While Not CellFound
                                            If RandomPaint.Checked Then
                                                Cell = CShort(Int((Rnd() * ChgCells) + 0.5))
                                            Else
                                                Cell = CellsUsed + 1
                                            End If
                                            If Cell > 0 And Not CellUsedTable(Cell) Then
                                                CellFound = True
                                                CellUsedTable(Cell) = True
                                                CellsUsed = CellsUsed + 1
                                            End If
                                        Loop

                                        ' Unlike the first pass, the helpers are called with False
                                        ' here.
                                        PrevCellV = CellvsAhrVolts(Cell, x, A, FirstPass, Cycle, False)
                                        CellV = CellvsAhrVolts(Cell, x + yspacing, A, FirstPass, Cycle, False)
                                        If FirstPass Then Exit For
                                        ii = Int(17 + (CellSpacing - PrevCellV) * mspan)
                                        iii = Int(17 + (CellSpacing - CellV) * mspan)
                                        If PrevCellV >= VSpacing And PrevCellV <= CellSpacing And _
                                        CellV >= VSpacing And CellV <= CellSpacing Then DrawOn.DrawLine(CellPen(Cell), i - 4, ii + T_Margin, i, iii + T_Margin)


                                    Loop

                                Else

                                    PrevCellV = MaxCellvsAhrV(x, A, FirstPass, Cycle, False)
                                    CellV = MaxCellvsAhrV(x + yspacing, A, FirstPass, Cycle, False)
                                    If FirstPass Then Exit For
                                    ii = Int(17 + (CellSpacing - PrevCellV) * mspan)
                                    iii = Int(17 + (CellSpacing - CellV) * mspan)
                                    If PrevCellV >= VSpacing And PrevCellV <= CellSpacing And _
                                                        CellV >= VSpacing And CellV <= CellSpacing Then DrawOn.DrawLine(CellPen(1), i - 4, ii + T_Margin, i, iii + T_Margin)

                                End If

                                A += 1
                                x += yspacing

                            Next i
                        End If


                    Next Cycle


            End Select

        End If

        ' DrawStats draws onto the same surface before the graphics object is released. The pens
        ' and DrawOn are disposed here, but DrawBuffer stays with the caller.
        DrawStats(DrawOn, True, PageH, PageW, OnScreen)
        GridPen.Dispose()
        CyclePen.Dispose()
        DrawOn.Dispose()

        Busy = False

    End Sub
#End Region


#Region "Get Information from InfoGrid"

    ''' <summary>
    ''' Every shared run field is reset before reading. If GetInfoRow returns Nothing, the fields
    ''' keep these defaults rather than values from an earlier run.
    ''' </summary>
    Private Sub GetInfo(ByVal RowNum As Short)

        Dim InfoRow As DataSetChg.InfoRow

        ' get the row from the table
        InfoRow = GetInfoRow(RowNum)

        Chem8 = 0
        ChgCells = 0
        PowerWiresConnected = False
        OptimizeFastCharge = False
        UseNodes = False
        UseFuel = False
        StartTime = ""
        StartDate = ""
        PresetLCD = ""
        Version = 0.0
        Charger = ""
        PSLimit = 0.0
        SlaveNum = 0
        DataInterval = 0

        If InfoRow IsNot Nothing Then

            Chem8 = InfoRow.Chemistry
            SlaveNum = InfoRow.SlaveNum
            ChgCells = InfoRow.Cells
            PowerWiresConnected = InfoRow.BananasConnected
            OptimizeFastCharge = InfoRow.OptimizedFastCharge
            UseNodes = InfoRow.UseNodes
            UseFuel = InfoRow.UseFuel

            ' TimeOfDay.ToString gives "hh:mm:ss" followed by any fractional seconds. Keeping the
            ' first 8 characters drops the fraction, so "14:05:09.5000000" becomes "14:05:09".
            StartTime = Mid(InfoRow.StartDateTime.TimeOfDay.ToString, 1, 8)
            StartDate = InfoRow.StartDateTime.ToShortDateString
            PresetLCD = InfoRow.PresetLCD
            Version = InfoRow.Firmware
            Charger = InfoRow.Charger
            PSLimit = InfoRow.PSLimit
            DataInterval = InfoRow.DataInterval

        End If


    End Sub

    ''' <summary>
    ''' Text longer than 15 characters loses its last 12 characters. For example, a 22-character
    ''' string returns its first 10. Shorter text is returned unchanged.
    ''' </summary>
    Public Function RemoveMidnight(ByVal Txt As String) As String

        RemoveMidnight = ""
        If Len(Txt) > 15 Then ' if DateTime Picker control left "12:00:00 Am" on the date , remove it from our start date
            RemoveMidnight = Mid(Txt, 1, Len(Txt) - 12)
        Else
            RemoveMidnight = Txt
        End If

    End Function


#End Region


#Region "X AXIS"

    ''' <summary>
    ''' Maps a horizontal position X from 0 to 1000 onto the rows between L_Time and R_Time, as
    ''' fractions of T_Time. For example, 500 rows with L_Time 0 and R_Time equal to half of T_Time
    ''' give rows 0 to 250, and X = 400 gives row 100. The index is clamped to the last row and to
    ''' 0, and at least one row is expected.
    ''' </summary>
    Public Function Amps(ByVal X As Int32) As Single

        Dim LeftX, RightX As Integer
        Dim DRow As DataSetChg.DataRow
        Dim RowCount As Integer = MainForm.GraphBindingSource.Count

        ' This writes 1 back into the shared T_Time field to avoid dividing by zero, and the
        ' change affects every later call.
        If T_Time = 0 Then T_Time = 1

        LeftX = CInt(RowCount * L_Time / T_Time)
        RightX = CInt(RowCount * R_Time / T_Time)

        X = CInt(LeftX + X * (RightX - LeftX) / 1000)
        If X > RowCount - 1 Then X = RowCount - 1
        If X < 0 Then X = 0

        DRow = MainForm.GraphBindingSource.Item(X).row

        Amps = DRow.AvgAmps


    End Function

    ''' <summary>
    ''' Uses the same row mapping as Amps and returns the row's FallBackVolts.
    ''' </summary>
    Public Function FallBackVolts(ByVal X As Int32) As Single

        Dim LeftX, RightX As Integer
        Dim DRow As DataSetChg.DataRow
        Dim RowCount As Integer = MainForm.GraphBindingSource.Count

        If T_Time = 0 Then T_Time = 1

        LeftX = CInt(RowCount * L_Time / T_Time)
        RightX = CInt(RowCount * R_Time / T_Time)

        X = CInt(LeftX + X * (RightX - LeftX) / 1000)
        If X > RowCount - 1 Then X = RowCount - 1
        If X < 0 Then X = 0

        DRow = MainForm.GraphBindingSource.Item(X).row

        FallBackVolts = DRow.FallBackVolts


    End Function

    ''' <summary>
    ''' Uses the same row mapping as Amps and returns the row's AvgPackVolts.
    ''' </summary>
    Public Function PackVolts(ByVal X As Int32) As Single

        Dim LeftX, RightX As Integer
        Dim DRow As DataSetChg.DataRow
        Dim RowCount As Integer = MainForm.GraphBindingSource.Count

        If T_Time = 0 Then T_Time = 1

        LeftX = CInt(RowCount * L_Time / T_Time)
        RightX = CInt(RowCount * R_Time / T_Time)

        X = CInt(LeftX + X * (RightX - LeftX) / 1000)
        If X > RowCount - 1 Then X = RowCount - 1
        If X < 0 Then X = 0

        DRow = MainForm.GraphBindingSource.Item(X).row

        PackVolts = DRow.AvgPackVolts

    End Function

    ''' <summary>
    ''' Uses the same row mapping as Amps and returns the row's SupplyVolts.
    ''' </summary>
    Public Function SupplyVolts(ByVal X As Int32) As Single

        Dim LeftX, RightX As Integer
        Dim DRow As DataSetChg.DataRow
        Dim RowCount As Integer = MainForm.GraphBindingSource.Count

        If T_Time = 0 Then T_Time = 1

        LeftX = CInt(RowCount * L_Time / T_Time)
        RightX = CInt(RowCount * R_Time / T_Time)

        X = CInt(LeftX + X * (RightX - LeftX) / 1000)
        If X > RowCount - 1 Then X = RowCount - 1
        If X < 0 Then X = 0

        DRow = MainForm.GraphBindingSource.Item(X).row

        SupplyVolts = DRow.SupplyVolts

    End Function
    ''' <summary>
    ''' Uses the same row mapping as Amps and returns the row's LSupplyVolts.
    ''' </summary>
    Public Function LSupplyVolts(ByVal X As Int32) As Single

        Dim LeftX, RightX As Integer
        Dim DRow As DataSetChg.DataRow
        Dim RowCount As Integer = MainForm.GraphBindingSource.Count

        If T_Time = 0 Then T_Time = 1

        LeftX = CInt(RowCount * L_Time / T_Time)
        RightX = CInt(RowCount * R_Time / T_Time)

        X = CInt(LeftX + X * (RightX - LeftX) / 1000)
        If X > RowCount - 1 Then X = RowCount - 1
        If X < 0 Then X = 0

        DRow = MainForm.GraphBindingSource.Item(X).row

        LSupplyVolts = DRow.LSupplyVolts

    End Function
    ''' <summary>
    ''' Uses the same row mapping as Amps and returns the row's SupplyAmps.
    ''' </summary>
    Public Function SupplyAmps(ByVal X As Int32) As Single

        Dim LeftX, RightX As Integer
        Dim DRow As DataSetChg.DataRow
        Dim RowCount As Integer = MainForm.GraphBindingSource.Count

        If T_Time = 0 Then T_Time = 1

        LeftX = CInt(RowCount * L_Time / T_Time)
        RightX = CInt(RowCount * R_Time / T_Time)

        X = CInt(LeftX + X * (RightX - LeftX) / 1000)
        If X > RowCount - 1 Then X = RowCount - 1
        If X < 0 Then X = 0

        DRow = MainForm.GraphBindingSource.Item(X).row

        SupplyAmps = DRow.SupplyAmps

    End Function

    ''' <summary>
    ''' Uses the same row mapping as Amps and returns the row's MaxCellVolts.
    ''' </summary>
    Public Function MaxCellV(ByVal X As Int32) As Single

        Dim LeftX, RightX As Integer
        Dim DRow As DataSetChg.DataRow
        Dim RowCount As Integer = MainForm.GraphBindingSource.Count

        If T_Time = 0 Then T_Time = 1

        LeftX = CInt(RowCount * L_Time / T_Time)
        RightX = CInt(RowCount * R_Time / T_Time)

        X = CInt(LeftX + X * (RightX - LeftX) / 1000)
        If X > RowCount - 1 Then X = RowCount - 1
        If X < 0 Then X = 0

        DRow = MainForm.GraphBindingSource.Item(X).row

        MaxCellV = DRow.MaxCellVolts


    End Function

    ''' <summary>
    ''' Uses the same row mapping as Amps and returns the row's Fuel1 column.
    ''' </summary>
    Public Function Fuel(ByVal X As Int32) As Single

        Dim LeftX, RightX As Integer
        Dim DRow As DataSetChg.DataRow
        Dim RowCount As Integer = MainForm.GraphBindingSource.Count

        If T_Time = 0 Then T_Time = 1

        LeftX = CInt(RowCount * L_Time / T_Time)
        RightX = CInt(RowCount * R_Time / T_Time)

        X = CInt(LeftX + X * (RightX - LeftX) / 1000)
        If X > RowCount - 1 Then X = RowCount - 1
        If X < 0 Then X = 0

        DRow = MainForm.GraphBindingSource.Item(X).row

        Fuel = DRow.Fuel1

    End Function

    ''' <summary>
    ''' Uses the same row mapping as Amps and returns the row's AhrIN.
    ''' </summary>
    Public Function AhIN(ByVal X As Int32) As Single

        Dim LeftX, RightX As Integer
        Dim DRow As DataSetChg.DataRow
        Dim RowCount As Integer = MainForm.GraphBindingSource.Count

        If T_Time = 0 Then T_Time = 1

        LeftX = CInt(RowCount * L_Time / T_Time)
        RightX = CInt(RowCount * R_Time / T_Time)

        X = CInt(LeftX + X * (RightX - LeftX) / 1000)
        If X > RowCount - 1 Then X = RowCount - 1
        If X < 0 Then X = 0

        DRow = MainForm.GraphBindingSource.Item(X).row

        AhIN = DRow.AhrIN

    End Function

    ''' <summary>
    ''' Uses the same row mapping as Amps and returns the row's AhrOUT.
    ''' </summary>
    Public Function AhOUT(ByVal X As Int32) As Single

        Dim LeftX, RightX As Integer
        Dim DRow As DataSetChg.DataRow
        Dim RowCount As Integer = MainForm.GraphBindingSource.Count

        If T_Time = 0 Then T_Time = 1

        LeftX = CInt(RowCount * L_Time / T_Time)
        RightX = CInt(RowCount * R_Time / T_Time)

        X = CInt(LeftX + X * (RightX - LeftX) / 1000)
        If X > RowCount - 1 Then X = RowCount - 1
        If X < 0 Then X = 0

        DRow = MainForm.GraphBindingSource.Item(X).row

        AhOUT = DRow.AhrOUT

    End Function

#End Region


#Region "Y Axis"

    ''' <summary>
    ''' Returns the cell whose voltage at X is nearest to V, or 0 if even the nearest differs by
    ''' more than R. Ties go to the lower cell because the comparison is strict. For example, V 3.90
    ''' with cells at 3.85 and 3.93 and R 0.05 gives cell 2, a difference of 0.03.
    ''' </summary>
    Public Function ClosestCellVolts(ByVal V As Single, ByVal X As Int32, ByVal R As Single) As Int16
        Dim Cell As Int16
        Dim CellNumber As Int16 = 1
        Dim ClosestCell As Single
        Dim Diff As Single
        ' This starts large so the first cell always replaces it. With ChgCells 0 it stays at
        ' 1000, and the result is 0 unless R is at least 1000.
        ClosestCell = 1000.0

        For Cell = 1 To ChgCells
            Diff = Math.Abs(CellVolts(Cell, X) - V)
            If Diff < ClosestCell Then
                ClosestCell = Diff
                CellNumber = Cell
            End If
        Next Cell
        If ClosestCell > R Then CellNumber = 0

        Return CellNumber
    End Function

    ''' <summary>
    ''' Uses the same nearest-match rule as ClosestCellVolts, applied to CellIR values against I,
    ''' with R as the cutoff.
    ''' </summary>
    Public Function ClosestCellIR(ByVal I As Single, ByVal X As Int32, ByVal R As Single) As Int16
        Dim Cell As Int16
        Dim CellNumber As Int16 = 1
        Dim ClosestCell As Single
        Dim Diff As Single
        ClosestCell = 1000.0

        For Cell = 1 To ChgCells
            Diff = Math.Abs(CellIR(Cell, X) - I)
            If Diff < ClosestCell Then
                ClosestCell = Diff
                CellNumber = Cell
            End If
        Next Cell
        If ClosestCell > R Then CellNumber = 0

        Return CellNumber
    End Function

#End Region


End Class
