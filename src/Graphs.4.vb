Option Explicit On

Imports System.Convert
Imports System.Math
Imports Microsoft.VisualBasic.FileIO
Imports System.IO.Ports
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Deployment
Imports System.Deployment.Application

Partial Public Class Graphs
    Inherits System.Windows.Forms.Form


    '*******************************************************************************************
    'Format resistance values ******************************************************************
    '*******************************************************************************************

    Public Function WrtOhms(ByVal O As Single) As String
        Dim Result As String = ""

        ' The first true case wins, so the tests must stay in descending order. Zero gives an
        ' empty string, and negative values fall to the two-decimal form. Example: 12.345 gives
        ' 12.3mΩ.
        Select Case True
            Case O = 0
                Result = ""
            Case O >= 100
                Result = Format(O, "000mΩ")
            Case O >= 10
                Result = Format(O, "00.0mΩ")
            Case Else
                Result = Format(O, "0.00mΩ")
        End Select

        Return Result
    End Function

    '*******************************************************************************************
    'Format current values *********************************************************************
    '*******************************************************************************************

    Public Function ScaleAmps(ByVal A As Single, ByVal DiffA As Single) As String
        Dim Result As String = ""

        Select Case True
            ' A MinAmps of 1000 marks that no current parameters are available. It is tested
            ' first, so it blanks the result whatever A is.
            Case MinAmps = 1000
                Result = ""                                             'no current parameters available
            ' Amps are shown when either the span or the value exceeds 1. The number of decimals
            ' follows the span, not the value. Example: A 2.5 with DiffA 15 gives 2.50A, passed
            ' through PAD with 6.
            Case Abs(DiffA) > 1 Or Abs(A) > 1
                Select Case True
                    Case DiffA >= 100
                        Result = PAD(Format(A, "0.0A"), 6)
                    Case DiffA >= 10
                        Result = PAD(Format(A, "0.00A"), 6)
                    Case Else
                        Result = Format(A, "0.000A")
                End Select
            Case Else
                ' Example: A 0.25 with DiffA 0.5 gives 250mA.
                A = A * 1000                                            'show in milliamps
                Select Case True
                    Case Abs(DiffA) >= 0.1
                        Result = PAD(Format(A, "0mA"), 5)
                    Case Abs(DiffA) >= 0.01
                        Result = PAD(Format(A, "0.0mA"), 6)
                    Case Else
                        Result = Format(A, "0.00mA")
                End Select
        End Select

        Return Result
    End Function

    '*******************************************************************************************
    'Format charge values **********************************************************************
    '*******************************************************************************************

    Public Function ScaleAhr(ByVal A As Single, ByVal DiffA As Single) As String
        Dim Result As String = ""

        Select Case True
            Case MinAmps = 1000
                Result = ""                                             'no current parameters available
            ' Unlike ScaleAmps, only the span picks the unit here. For example, 3.2Ahr with a span
            ' of 0.5 shows as 3200mAh.
            Case Abs(DiffA) > 1
                Select Case True
                    Case DiffA >= 100
                        Result = PAD(Format(A, "0.0Ahr"), 6)
                    Case DiffA >= 10
                        Result = PAD(Format(A, "0.00Ahr"), 6)
                    Case Else
                        Result = Format(A, "0.000Ahr")
                End Select
            Case Else
                A = A * 1000                                            'show in milliamp hours
                Select Case True
                    Case DiffA >= 0.1
                        Result = PAD(Format(A, "0mAh"), 5)
                    Case DiffA >= 0.01
                        Result = PAD(Format(A, "0.0mAh"), 6)
                    Case Else
                        Result = Format(A, "0.00mAh")
                End Select
        End Select

        Return Result
    End Function

    '*******************************************************************************************
    'Draw Cell pack volts graph ****************************************************************
    '*******************************************************************************************

    Public Overloads Sub ShowCellVoltsGraph(ByVal OnScreen As Boolean, ByVal PageH As Int32, ByVal PageW As Int32, ByRef DrawBuffer As Bitmap)
        Dim g As Graphics                                               'used to access graphics methods
        Dim Pframe As Short
        Dim Inc As Short
        Dim TimeInc As Single
        Dim Xpos, Ypos As Single
        Dim Xstart, XInc, ValuePerPixel As Single
        Dim VoltsBottom, VoltsTop, VoltsInc As Single
        Dim Array_X, Array_Y As Integer
        Dim NodeCellPrint() As Boolean                                  'to keep from printing extra node cells by boolean
        Dim NodePrinted, Pnode As Short

        Dim XFrames(), YFrames() As Single
        Dim SVolts1, SVolts2 As Single


        Dim CapStart As Short
        Dim Offset As Short
        Dim ExpNum As Short
        Dim IC As Short

        'Control Graph Interaction With user at Main screen
        Busy = True

        ' DrawBuffer gets a new bitmap for the caller on every call. PageW and PageH must be above
        ' 0 for the Bitmap constructor.
        DrawBuffer = New Bitmap(PageW, PageH)
        g = Graphics.FromImage(DrawBuffer)
        g.FillRectangle(ColorBrush(BackColorDialog.Color), 0, 0, PageW, PageH)   'BrushFromSettings(3)
        Dim LargeBlackPen As New Pen(GridColorDialog.Color, 1)
        Dim LargeBlackPen1 As New Pen(GridColorDialog.Color, 2)

        Dim holdsngl As Single

        ' These frames and NodeCellPrint use slots 1 to 16, one per cell, and slot 0 is unused.
        ' ChgCells must not exceed 16 in the per-cell branch.
        ReDim XFrames(16)
        ReDim YFrames(16)

        '*************************BEGIN PAINTING HERE *****************************
        'get data for graph settings from Graphic programs database for graphing only database
        ReDim NodeCellPrint(16)                                         'erase array record of node cells printed.

        GetInfo(0)                                                      'get recorded values
        MainForm.GraphBindingSource.Filter = "SlaveNum = 0"

        g.DrawString("CELL VOLTAGE", graph_font, ColorBrush(TextColorDialog.Color), CSng((PageW / 2) - 56), 6)  'print graph title

        'Draw Graph on screen always ***Set Graph amplitudes***
        If MinCellVolts <> 1000 Then
            ' Top and bottom each get one extra increment, so the range is 22 increments. That
            ' matches the 22 grid spacings below, and every grid line falls on a multiple of
            ' VoltsInc. Example: 4.2V max and 3.0V min with no offsets give VoltsInc 0.06,
            ' VoltsTop 4.26 and VoltsBottom 2.94.
            VoltsInc = (MaxCellVolts + MaxYOffset - (MinCellVolts + MinYOffset)) / 20                    'each ascii invert this amount
            VoltsTop = MaxCellVolts + MaxYOffset + VoltsInc                                              'round top of gridlines to next 500mA
            VoltsBottom = MinCellVolts + MinYOffset - VoltsInc                                           'round bottom gridline also add inc to bottom so graph has 2 blank rows
            MinYFull = MinCellVolts                                                                      'set minimum value to graph
            MaxYFull = MaxCellVolts
        Else
            'case where graph came from in loaded data sets but parameters are not available for MinCellVolts
            VoltsInc = 0                                                                                'no grid voltages
            VoltsTop = 0
            VoltsBottom = 0
            MinYFull = 0
            MaxYFull = 0
        End If

        'setup the horizontal lines of the graph voltage screen
        holdsngl = VoltsTop
        Ypos = 50.0!
        T_MouseY = 57
        L_MouseX = 60

        ' R_MouseX is the right end of the grid lines and the position of the last time tick.
        R_MouseX = PageW - 30 - 30                                                                  'Get black boxes locations
        ' The plot height is PageH - 300, which is 60 plus both margins. Example: PageH 600 puts
        ' B_MouseY at 357, 300 pixels below T_MouseY.
        B_MouseY = 57 + (PageH - 60 - B_Margin - T_Margin)

        T_Value = VoltsTop
        B_Value = VoltsBottom
        L_Time = 0 + MinXOffset
        ' T_Time is in seconds and comes from the row count of module 0 only. Every module is
        ' drawn against this axis, and the unit below is chosen from T_Time, not from the zoomed
        ' range. Example: 120 rows at a DataInterval of 5 give 600, so the axis shows minutes.
        T_Time = (MainForm.GraphBindingSource.Count * DataInterval)
        R_Time = T_Time + MaxXOffset
        MinXFull = 0                      'set minimum value to graph
        MaxXFull = T_Time                 'Set full time variable for Timer_Tick

        ' This draws 23 lines, spaced a 22nd of the plot height apart. The first is at Ypos + 7 =
        ' 57, the same as T_MouseY, and the last is at B_MouseY. Lines at multiples of 5 get the
        ' thicker pen and a label showing VoltsTop minus 1, 6, 11, 16 or 21 increments. The time
        ' ticks below reuse LargeBlackPen1 as the Pframe 26 pass leaves it.
        For Pframe = 4 To 26
            LargeBlackPen.Dispose()
            LargeBlackPen1.Dispose()
            LargeBlackPen = New Pen(ShadeLine(Pframe * 3, GridColorDialog.Color), 1)     'make light cyan line
            LargeBlackPen1 = New Pen(ShadeLine(Pframe * 3, GridColorDialog.Color), 2)    'make light cyan line
            If (Pframe / 5 = Int((Pframe / 5))) Then
                g.DrawString(ScaleVolts(holdsngl, VoltsTop), graph_font, ColorBrush(TextColorDialog.Color), 5, Ypos)
                g.DrawLine(LargeBlackPen1, 60, Ypos + 7, PageW - 30 - 30, Ypos + 7)          'draw grid line
            Else
                g.DrawLine(LargeBlackPen, 60, Ypos + 7, PageW - 30 - 30, Ypos + 7)
            End If
            holdsngl = holdsngl - VoltsInc
            Ypos = Ypos + ((PageH - 60 - B_Margin - T_Margin) / 22.0!)
        Next

        ' This checks module 0 only, because the filter is still SlaveNum = 0.
        If MainForm.GraphBindingSource.Count = 0 Then
            g.DrawString("No Data", graph_font, ColorBrush(TextColorDialog.Color), CSng((PageW / 2) - 33), PageH - 16 - B_Margin)
            If MainForm.DisableGraphing.Checked Then g.DrawString("Graphing is disabled in View / Preferences", graph_font, ColorBrush(TextColorDialog.Color),
                          CSng((PageW / 2) - 120), PageH - 170 - B_Margin)
        ElseIf T_Time < 5 * 60 Then
            ' Graph paints in seconds ***************************************************************************
            g.DrawString("Seconds", graph_font, ColorBrush(TextColorDialog.Color), CSng((PageW / 2) - 33), PageH - 16 - B_Margin)
            Xpos = 60
            TimeInc = L_Time
            For Inc = 1 To 10
                g.DrawLine(LargeBlackPen1, Xpos, PageH - 45 - B_Margin, Xpos, PageH - 39 - B_Margin)    'draw grid line
                ' The label moves further left as it gains digits, which keeps it roughly centred
                ' on the tick.
                Select Case TimeInc
                    Case Is < 9.5
                        g.DrawString(Format(TimeInc, "0"), graph_font, ColorBrush(TextColorDialog.Color), Xpos - 3, PageH - 35 - B_Margin)
                    Case Is < 99.5
                        g.DrawString(Format(TimeInc, "0"), graph_font, ColorBrush(TextColorDialog.Color), Xpos - 6, PageH - 35 - B_Margin)
                    Case Else
                        g.DrawString(Format(TimeInc, "0"), graph_font, ColorBrush(TextColorDialog.Color), Xpos - 9, PageH - 35 - B_Margin)
                End Select
                ' Ten ticks with nine gaps run from x 60 to PageW - 60, and the labels step evenly
                ' from L_Time to R_Time. Example: R_Time 270 with no offsets gives labels 0, 30
                ' and so on up to 270.
                Xpos = Xpos + ((PageW - 60 - 30 - 30) / 9.0!)
                TimeInc = (TimeInc + ((R_Time - L_Time) / 9.0!))
            Next
        ElseIf T_Time < 60 * 60 Then
            ' Graph paints in Minutes ***************************************************************************
            g.DrawString("Minutes", graph_font, ColorBrush(TextColorDialog.Color), CSng((PageW / 2) - 33), PageH - 16 - B_Margin)
            Xpos = 60
            TimeInc = L_Time
            For Inc = 1 To 10
                g.DrawLine(LargeBlackPen1, Xpos, PageH - 45 - B_Margin, Xpos, PageH - 39 - B_Margin)    'draw grid line
                Select Case TimeInc
                    ' Below 10 minutes the label keeps one decimal, so 450 seconds shows as 7.5.
                    Case Is < 10 * 60
                        g.DrawString(Format(TimeInc / 60, "0.0"), graph_font, ColorBrush(TextColorDialog.Color), Xpos - 7, PageH - 35 - B_Margin)
                    Case Else
                        g.DrawString(Format(TimeInc / 60, "0"), graph_font, ColorBrush(TextColorDialog.Color), Xpos - 6, PageH - 35 - B_Margin)
                End Select
                Xpos = Xpos + ((PageW - 60 - 30 - 30) / 9.0!)
                TimeInc = (TimeInc + ((R_Time - L_Time) / 9.0!))
            Next
        Else
            ' Graph paints in Hours *****************************************************************************
            g.DrawString("Hours", graph_font, ColorBrush(TextColorDialog.Color), CSng((PageW / 2) - 33), PageH - 16 - B_Margin)
            Xpos = 60
            TimeInc = L_Time
            For Inc = 1 To 10
                g.DrawLine(LargeBlackPen1, Xpos, PageH - 45 - B_Margin, Xpos, PageH - 39 - B_Margin)         'draw grid line
                Select Case TimeInc
                    ' Below 10 hours the label keeps one decimal, so 5400 seconds shows as 1.5.
                    Case Is < 60 * 60 * 10
                        g.DrawString(Format(TimeInc / (60 * 60), "0.0"), graph_font, ColorBrush(TextColorDialog.Color), Xpos - 7, PageH - 35 - B_Margin)
                    Case Else
                        g.DrawString(Format(TimeInc / (60 * 60), "0"), graph_font, ColorBrush(TextColorDialog.Color), Xpos - 6, PageH - 35 - B_Margin)
                End Select
                Xpos = Xpos + ((PageW - 60 - 30 - 30) / 9.0!)
                TimeInc = TimeInc + ((R_Time - L_Time) / 9.0!)
            Next
        End If

        CapStart = 0
        ' The loop makes one pass per Info row and uses the row index as SlaveNum. The binding
        ' source filter is left on the last module when the method returns.
        For ExpNum = 0 To MainForm.DataSetChg.Info.Rows.Count - 1

            GetInfo(ExpNum)                                                 'get recorded values
            MainForm.GraphBindingSource.Filter = "SlaveNum = " & Format(ExpNum, "0")
            IC = 1

            If ExpNum > 0 Then
                ' Legend rows are 20 pixels apart per module. Module 0 sits at y 28 and has no Exp
                ' label.
                g.DrawString("Exp " & Format(ExpNum, "0"), graph_font, CellBrush(CapStart + IC), CInt(50 + ((IC - 1) * 45)) + 30, CInt(ExpNum * 20) - 12 + T_Margin)
            End If

            'Setup cell area spacing
            If UseNodes = True Then
                For IC = 1 To ChgCells
                    g.DrawString("Cell " & Format(IC, "0"), graph_font, CellBrush(CapStart + IC), CInt(100 + ((IC - 1) * 45)) + 30, CInt(ExpNum * 20) - 12 + T_Margin)
                Next
            Else
                IC = 1
                g.DrawString("Cell Average", graph_font, CellBrush(CapStart + IC), CInt(100 + ((IC - 1) * 45)) + 30, CInt(ExpNum * 20) - 12 + T_Margin)
            End If

            If MainForm.GraphBindingSource.Count > 0 Then

                Xstart = 0      'initialize position of start of screen arrays in data set
                ' XInc is the number of samples per 4-pixel step, so the plot spans about 1000
                ' samples whatever the row count. Example: PageW 1120 leaves 1000 pixels, which
                ' gives XInc 4, and 250 steps advance Xstart to 1000.
                XInc = 1000.0! / (PageW - 60 - 30 - 30) * 4
                ' This guards the division when there are no voltage parameters, since top and
                ' bottom are then both 0.
                If VoltsTop <> VoltsBottom Then
                    ValuePerPixel = (PageH - 60 - B_Margin - T_Margin) / (VoltsTop - VoltsBottom)                   'Convert Node value to screen value
                Else
                    ValuePerPixel = 0
                End If

                ' Rnd(-1) followed by Randomize with a fixed seed restarts the same sequence. With
                ' RandomPaint on, every redraw and every module therefore gets the same cell
                ' order.
                Rnd(-1)                            'produce fixed sequence of random variables for color selections
                Randomize(0)                       'initialize lot

                ' The frames are cleared per module so a module's traces do not carry the previous
                ' module's last values.
                For Offset = 1 To 16
                    XFrames(Offset) = VoltsBottom      'initialize arrays graphing time and value for each cell
                    YFrames(Offset) = VoltsBottom      'initialize arrays graphing time and value for each cell
                Next
                For Pframe = 64 To (PageW - 30 - 30) Step 4            'sample every X Pixel and draw graph
                    If UseNodes = True Then                             'option exists in graphing settings

                        NodeCellPrint(1) = False
                        NodeCellPrint(2) = False
                        NodeCellPrint(3) = False
                        NodeCellPrint(4) = False
                        NodeCellPrint(5) = False
                        NodeCellPrint(6) = False
                        NodeCellPrint(7) = False
                        NodeCellPrint(8) = False
                        NodeCellPrint(9) = False
                        NodeCellPrint(10) = False
                        NodeCellPrint(11) = False
                        NodeCellPrint(12) = False
                        NodeCellPrint(13) = False
                        NodeCellPrint(14) = False
                        NodeCellPrint(15) = False
                        NodeCellPrint(16) = False

                        NodePrinted = 0
                        Do While NodePrinted < ChgCells

                            Dim CellDone As Boolean

                            CellDone = False
                            Do While CellDone = False
                                If RandomPaint.Checked Then
                                    ' This gives 0 to ChgCells. A 0, or a cell already drawn in
                                    ' this step, is rejected and picked again. Every cell is drawn
                                    ' once per step in a shuffled order, which changes which
                                    ' colour ends up on top where traces overlap.
                                    Pnode = Int((Rnd() * ChgCells) + 0.5)            'Call random display of cell voltages by node
                                Else
                                    Pnode = NodePrinted + 1
                                End If

                                ' And does not short-circuit, so NodeCellPrint(0) is still read
                                ' when Pnode is 0; index 0 exists for this.
                                If Pnode > 0 And NodeCellPrint(Pnode) = False Then              'If cell in node range and has not been printed
                                    CellDone = True
                                    NodeCellPrint(Pnode) = True                                 'Set this cell will be printed
                                    NodePrinted = NodePrinted + 1                               'falls out of loop when the number of Cells printed in this series
                                End If                                                          '= the users requested number of Cells to plot

                            Loop

                            SVolts1 = CellVolts(Pnode, CInt(Xstart))                       'starting Cellvoltage for this node
                            SVolts2 = CellVolts(Pnode, CInt(Xstart + XInc))                'ending Cellvoltage for this node

                            ' Each test compares against the value kept from the previous step for
                            ' this cell. A trace that crosses an edge is pinned to that edge for
                            ' one segment, so it is drawn up to the border. A value that is
                            ' outside at both ends is left alone, and the range test below skips
                            ' that segment.
                            If (SVolts1 < VoltsBottom And YFrames(Pnode) > VoltsBottom) Then SVolts1 = VoltsBottom   'set retrace limits for out of range
                            If (SVolts1 > VoltsTop And YFrames(Pnode) < VoltsTop) Then SVolts1 = VoltsTop           'graph values
                            If (SVolts1 > VoltsBottom And YFrames(Pnode) < VoltsBottom) Then SVolts1 = VoltsBottom   'set retrace limits for out of range
                            If (SVolts1 < VoltsTop And YFrames(Pnode) > VoltsTop) Then SVolts1 = VoltsTop           'graph values
                            If (SVolts2 < VoltsBottom And XFrames(Pnode) > VoltsBottom) Then SVolts2 = VoltsBottom   'set retrace limits for out of range
                            If (SVolts2 > VoltsTop And XFrames(Pnode) < VoltsTop) Then SVolts2 = VoltsTop           'graph values
                            If (SVolts2 > VoltsBottom And XFrames(Pnode) < VoltsBottom) Then SVolts2 = VoltsBottom   'set retrace limits for out of range
                            If (SVolts2 < VoltsTop And XFrames(Pnode) > VoltsTop) Then SVolts2 = VoltsTop           'graph values

                            YFrames(Pnode) = SVolts1
                            XFrames(Pnode) = SVolts2

                            ' Adding 17 and T_Margin maps VoltsTop to y 57, the top grid line, and
                            ' VoltsBottom to 57 plus the plot height, the bottom line. With a plot
                            ' height of 300 and a 1.32V range, 3.6V lands at 57 + 0.66 × 227.3,
                            ' about 207.
                            Array_Y = ((Int(17 + ((VoltsTop - SVolts1) * ValuePerPixel))))
                            Array_X = ((Int(17 + ((VoltsTop - SVolts2) * ValuePerPixel))))

                            If (SVolts1 >= VoltsBottom And SVolts1 <= VoltsTop) And _
                               (SVolts2 >= VoltsBottom And SVolts2 <= VoltsTop) Then

                                g.DrawLine(CellPen(CapStart + Pnode), Pframe - 4, Array_Y + T_Margin, Pframe, Array_X + T_Margin)

                            End If

                        Loop

                    Else

                        SVolts1 = MaxCellV(CInt(Xstart))                       'starting Cellvoltage for this node
                        SVolts2 = MaxCellV(CInt(Xstart + XInc))                'ending Cellvoltage for this node

                        If (SVolts1 <= VoltsBottom And YFrames(1) > VoltsBottom) Then SVolts1 = VoltsBottom   'set retrace limits for out of range
                        If (SVolts1 >= VoltsTop And YFrames(1) < VoltsTop) Then SVolts1 = VoltsTop           'graph values
                        If (SVolts1 > VoltsBottom And YFrames(1) < VoltsBottom) Then SVolts1 = VoltsBottom   'set retrace limits for out of range
                        If (SVolts1 < VoltsTop And YFrames(1) > VoltsTop) Then SVolts1 = VoltsTop           'graph values
                        If (SVolts2 <= VoltsBottom And XFrames(1) > VoltsBottom) Then SVolts2 = VoltsBottom   'set retrace limits for out of range
                        If (SVolts2 >= VoltsTop And XFrames(1) < VoltsTop) Then SVolts2 = VoltsTop           'graph values
                        If (SVolts2 > VoltsBottom And XFrames(1) < VoltsBottom) Then SVolts2 = VoltsBottom   'set retrace limits for out of range
                        If (SVolts2 < VoltsTop And XFrames(1) > VoltsTop) Then SVolts2 = VoltsTop           'graph values

                        YFrames(1) = SVolts1
                        XFrames(1) = SVolts2

                        Array_Y = CInt((Int(17 + ((VoltsTop - SVolts1) * ValuePerPixel))))
                        Array_X = CInt((Int(17 + ((VoltsTop - SVolts2) * ValuePerPixel))))

                        If (SVolts1 >= VoltsBottom And SVolts1 <= VoltsTop) And _
                           (SVolts2 >= VoltsBottom And SVolts2 <= VoltsTop) Then

                            g.DrawLine(CellPen(CapStart + 1), Pframe - 4, Array_Y + T_Margin, Pframe, Array_X + T_Margin)

                        End If

                    End If
                    ' Xstart counts samples, not seconds.
                    Xstart = Xstart + XInc                                                                     'increment data start time by 1 second
                Next Pframe                                                                                 'sequence the pixels of the graph

            End If     'If MainForm.GraphBindingSource.Count > 0 Then

            ' Each module's colours start after the previous module's cells. Example: ChgCells 4
            ' gives module 0 colours 1 to 4 and module 1 colours 5 to 8.
            CapStart = CapStart + ChgCells                              'increment start of Slave onto graph

        Next  'ExpNum

        DrawStats(g, True, PageH, PageW, OnScreen) 'draw stats for saving into database
        LargeBlackPen.Dispose()
        LargeBlackPen1.Dispose()
        g.Dispose()

        ' Busy is cleared only here, after a complete draw.
        Busy = False                                                                                                                        'set semaphore for retry limit

    End Sub
End Class
