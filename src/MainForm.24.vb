' Manages the recorded data set behind the graph window: it turns a channel selector's text into a
' channel number, recomputes the axis ranges that GraphsWin draws with, and closes or saves the
' recording. GetAllMinMax either rescans every row from sentinel values or widens the ranges
' already held in GraphsWin with only the newest row, then pads very narrow ranges. Closing goes
' from FileClose_Click to CheckCloseData, which may call SaveFile, which loops on the save dialog
' and calls SaveData. SaveData writes the data set to the intermediate file UnCompressedGraph
' first, then copies or compresses it to DFile. The shared fields DFile, DownloadedIDNum and
' RecordingCNT carry the current file and recording state between these steps.
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.IO


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Public Const MaxSupplyAmps As Single = 60
    ''' <summary>
    ''' Channel currently shown; SlaveTextToNum returns it while auto-scroll is waiting and passes
    ''' it to NextSlave when it advances.
    ''' </summary>
    Public SlaveShowNum As Short
    ''' <summary>
    ''' CheckCloseData offers to save only while this is 0, and every path that clears the data set
    ''' sets it back to 0.
    ''' </summary>
    Public Shared DownloadedIDNum As Int64
    Public Shared RecordingCNT As Short
    ''' <summary>
    ''' Path of the current graph file. When it is empty, FileSave_Click refuses to save, and its
    ''' last three characters choose between plain XML and compressed output.
    ''' </summary>
    Public Shared DFile As String
    ''' <summary>
    ''' Set True by SaveFile for as long as its dialog loop runs, and False once the loop ends.
    ''' </summary>
    Dim SavingFile As Boolean
    ''' <summary>
    ''' Counts auto-scroll calls to SlaveTextToNum so the shown channel changes only every few
    ''' calls.
    ''' </summary>
    Dim ScrollSlaveDelay As Short

    ''' <summary>
    ''' Maps selector text to an expansion channel from 1 to 15. Any text that no Case matches
    ''' returns 0, and "Auto Scroll All" returns either the current channel or the next one.
    ''' </summary>
    Public Function SlaveTextToNum(ByVal Str As String) As Short
        SlaveTextToNum = 0
        Select Case Str
            Case "Expansion Ch. 1"
                SlaveTextToNum = 1
            Case "Expansion Ch. 2"
                SlaveTextToNum = 2
            Case "Expansion Ch. 3"
                SlaveTextToNum = 3
            Case "Expansion Ch. 4"
                SlaveTextToNum = 4
            Case "Expansion Ch. 5"
                SlaveTextToNum = 5
            Case "Expansion Ch. 6"
                SlaveTextToNum = 6
            Case "Expansion Ch. 7"
                SlaveTextToNum = 7
            Case "Expansion Ch. 8"
                SlaveTextToNum = 8
            Case "Expansion Ch. 9"
                SlaveTextToNum = 9
            Case "Expansion Ch. 10"
                SlaveTextToNum = 10
            Case "Expansion Ch. 11"
                SlaveTextToNum = 11
            Case "Expansion Ch. 12"
                SlaveTextToNum = 12
            Case "Expansion Ch. 13"
                SlaveTextToNum = 13
            Case "Expansion Ch. 14"
                SlaveTextToNum = 14
            Case "Expansion Ch. 15"
                SlaveTextToNum = 15
            Case "Auto Scroll All"
                ' From a fresh start the counter reads 0 through 5 on the first six calls, which
                ' return SlaveShowNum. The seventh call sees 6, advances through NextSlave and
                ' resets the counter, and the increment below leaves it at 1. After that, every
                ' sixth call advances.
                If ScrollSlaveDelay > 5 Then
                    ScrollSlaveDelay = 0
                    SlaveTextToNum = NextSlave(SlaveShowNum, False)
                Else
                    SlaveTextToNum = SlaveShowNum
                End If
                ' Runs on both branches, including straight after the reset, so the counter never
                ' stays at 0 between calls.
                ScrollSlaveDelay += 1
        End Select
    End Function

    ''' <summary>
    ''' With AllRows True, every row is rescanned from sentinel starting values, so ranges can
    ''' shrink as well as grow. With False, only the last row is folded into the ranges already in
    ''' GraphsWin, so they can only widen, which suits rows appended one at a time. With False and
    ''' an empty table, the stored ranges are written back unchanged, although the padding at the
    ''' end still applies.
    ''' </summary>
    Private Sub GetAllMinMax(ByVal AllRows As Boolean)
        Dim Data As DataSetChg.DataRow
        Dim AllMinCellVolts As Single
        Dim AllMaxCellVolts As Single
        Dim AllMinPackVolts As Single
        Dim AllMaxPackVolts As Single
        Dim AllMinSupplyVolts As Single
        Dim AllMaxSupplyVolts As Single
        Dim AllMinSupplyAmps As Single
        Dim AllMaxSupplyAmps As Single
        Dim AllMinAmps As Single
        Dim AllMaxAmps As Single
        Dim AllMinCycle As Integer
        Dim AllMaxCycle As Integer
        Dim AllMaxFallBackVolts As Single
        Dim AllMaxIR As Single
        Dim AllMaxAmpHours As Single
        Dim MidV As Single
        Dim RangeV As Single

        ' Starting from the ranges already stored lets incremental mode extend them rather than
        ' replace them.
        AllMinCellVolts = GraphsWin.MinCellVolts
        AllMinPackVolts = GraphsWin.MinPackVolts
        AllMinSupplyVolts = GraphsWin.MinSupplyVolts
        AllMinSupplyAmps = GraphsWin.MinSupplyAmps
        AllMinAmps = GraphsWin.MinAmps

        AllMaxCellVolts = GraphsWin.MaxCellVolts
        AllMaxPackVolts = GraphsWin.MaxPackVolts
        AllMaxSupplyVolts = GraphsWin.MaxSupplyVolts
        AllMaxSupplyAmps = GraphsWin.MaxSupplyAmps
        AllMaxFallBackVolts = GraphsWin.MaxFallBackVolts
        AllMaxAmps = GraphsWin.MaxAmps
        AllMaxIR = GraphsWin.MaxIR
        AllMaxAmpHours = GraphsWin.MaxAmpHours

        AllMinCycle = CInt(GraphsWin.MinCycle)
        AllMaxCycle = CInt(GraphsWin.MaxCycle)
        ' Sentinels that any real reading beats. A minimum still equal to 1000 after the scan
        ' means no value was found, and the padding checks below test for exactly that.
        If AllRows = True Then
            AllMinCellVolts = 1000
            AllMinPackVolts = 1000
            AllMinSupplyVolts = 1000
            AllMinSupplyAmps = 1000
            AllMinAmps = 1000
            AllMaxCellVolts = -1000
            AllMaxPackVolts = -1000
            AllMaxSupplyVolts = -1000
            AllMaxSupplyAmps = -1000
            AllMaxFallBackVolts = -1000
            AllMaxAmps = -1000
            AllMaxIR = -1000
            AllMaxAmpHours = -1000

            ' Cycle uses wider sentinels of its own, and nothing below checks whether they were
            ' replaced.
            AllMinCycle = 10000
            AllMaxCycle = -10000
        End If

        If AllRows = True Then
            For Each Data In DataSetChg.Data

                ' A cell reading of exactly 0 is left out of both the minimum and the maximum, so
                ' it cannot drag the cell-voltage floor down to 0. IR feeds only a maximum, so
                ' zeros there need no such filter.
                If Data.MaxCellVolts <> 0 Then
                    If Data.MaxCellVolts < AllMinCellVolts Then AllMinCellVolts = Data.MaxCellVolts
                    If Data.MaxCellVolts > AllMaxCellVolts Then AllMaxCellVolts = Data.MaxCellVolts
                End If
                If Data.Cell1Volts <> 0 Then
                    If Data.Cell1Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell1Volts
                    If Data.Cell1Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell1Volts
                End If

                If Data.Cell1IR > AllMaxIR Then AllMaxIR = Data.Cell1IR

                If Data.Cell2Volts <> 0 Then
                    If Data.Cell2Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell2Volts
                    If Data.Cell2Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell2Volts
                End If


                If Data.Cell2IR > AllMaxIR Then AllMaxIR = Data.Cell2IR

                If Data.Cell3Volts <> 0 Then
                    If Data.Cell3Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell3Volts
                    If Data.Cell3Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell3Volts
                End If


                If Data.Cell3IR > AllMaxIR Then AllMaxIR = Data.Cell3IR

                If Data.Cell4Volts <> 0 Then
                    If Data.Cell4Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell4Volts
                    If Data.Cell4Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell4Volts
                End If

                If Data.Cell4IR > AllMaxIR Then AllMaxIR = Data.Cell4IR

                If Data.Cell5Volts <> 0 Then
                    If Data.Cell5Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell5Volts
                    If Data.Cell5Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell5Volts
                End If

                If Data.Cell5IR > AllMaxIR Then AllMaxIR = Data.Cell5IR

                If Data.Cell6Volts <> 0 Then
                    If Data.Cell6Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell6Volts
                    If Data.Cell6Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell6Volts
                End If

                If Data.Cell6IR > AllMaxIR Then AllMaxIR = Data.Cell6IR

                If Data.Cell7Volts <> 0 Then
                    If Data.Cell7Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell7Volts
                    If Data.Cell7Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell7Volts
                End If

                If Data.Cell7IR > AllMaxIR Then AllMaxIR = Data.Cell7IR

                If Data.Cell8Volts <> 0 Then
                    If Data.Cell8Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell8Volts
                    If Data.Cell8Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell8Volts
                End If

                If Data.Cell8IR > AllMaxIR Then AllMaxIR = Data.Cell8IR

                If Data.Cell9Volts <> 0 Then
                    If Data.Cell9Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell9Volts
                    If Data.Cell9Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell9Volts
                End If

                If Data.Cell9IR > AllMaxIR Then AllMaxIR = Data.Cell9IR

                If Data.Cell10Volts <> 0 Then
                    If Data.Cell10Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell10Volts
                    If Data.Cell10Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell10Volts
                End If

                If Data.Cell10IR > AllMaxIR Then AllMaxIR = Data.Cell10IR

                If Data.Cell11Volts <> 0 Then
                    If Data.Cell11Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell11Volts
                    If Data.Cell11Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell11Volts
                End If

                If Data.Cell11IR > AllMaxIR Then AllMaxIR = Data.Cell11IR

                If Data.Cell12Volts <> 0 Then
                    If Data.Cell12Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell12Volts
                    If Data.Cell12Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell12Volts
                End If

                If Data.Cell12IR > AllMaxIR Then AllMaxIR = Data.Cell12IR

                If Data.Cell13Volts <> 0 Then
                    If Data.Cell13Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell13Volts
                    If Data.Cell13Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell13Volts
                End If

                If Data.Cell13IR > AllMaxIR Then AllMaxIR = Data.Cell13IR

                If Data.Cell14Volts <> 0 Then
                    If Data.Cell14Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell14Volts
                    If Data.Cell14Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell14Volts
                End If

                If Data.Cell14IR > AllMaxIR Then AllMaxIR = Data.Cell14IR

                If Data.Cell15Volts <> 0 Then
                    If Data.Cell15Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell15Volts
                    If Data.Cell15Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell15Volts
                End If

                If Data.Cell15IR > AllMaxIR Then AllMaxIR = Data.Cell15IR

                If Data.Cell16Volts <> 0 Then
                    If Data.Cell16Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell16Volts
                    If Data.Cell16Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell16Volts
                End If

                If Data.Cell16IR > AllMaxIR Then AllMaxIR = Data.Cell16IR

                ' Pack voltage is not filtered for zero, so a 0 pack reading does lower the pack
                ' minimum.
                If Data.PackVolts < AllMinPackVolts Then AllMinPackVolts = Data.PackVolts
                If Data.PackVolts > AllMaxPackVolts Then AllMaxPackVolts = Data.PackVolts


                ' SupplyVolts and LSupplyVolts share one supply-voltage range, so the range covers
                ' both readings.
                If Data.SupplyVolts > AllMaxSupplyVolts Then AllMaxSupplyVolts = Data.SupplyVolts
                If Data.SupplyVolts < AllMinSupplyVolts Then AllMinSupplyVolts = Data.SupplyVolts
                If Data.LSupplyVolts > AllMaxSupplyVolts Then AllMaxSupplyVolts = Data.LSupplyVolts
                If Data.LSupplyVolts < AllMinSupplyVolts Then AllMinSupplyVolts = Data.LSupplyVolts

                If Data.SupplyAmps < AllMinSupplyAmps Then AllMinSupplyAmps = Data.SupplyAmps
                If Data.SupplyAmps > AllMaxSupplyAmps Then AllMaxSupplyAmps = Data.SupplyAmps

                ' Fall-back voltage tracks only a maximum, and AhrIN and AhrOUT share one amp-hour
                ' maximum, so the scale fits whichever is larger.
                If Data.FallBackVolts > AllMaxFallBackVolts Then AllMaxFallBackVolts = Data.FallBackVolts
                If Data.AvgAmps < AllMinAmps Then AllMinAmps = Data.AvgAmps
                If Data.AvgAmps > AllMaxAmps Then AllMaxAmps = Data.AvgAmps
                If Data.AhrIN > AllMaxAmpHours Then AllMaxAmpHours = Data.AhrIN
                If Data.AhrOUT > AllMaxAmpHours Then AllMaxAmpHours = Data.AhrOUT

                ' Cycle is not filtered for zero, so a row with cycle 0 pulls the minimum to 0.
                If Data.Cycle < AllMinCycle Then AllMinCycle = Data.Cycle
                If Data.Cycle > AllMaxCycle Then AllMaxCycle = Data.Cycle
            Next
        ElseIf DataSetChg.Data.Rows.Count > 0 Then
            ' The newest row is at index Count - 1. The Count > 0 test above keeps an empty table
            ' from reaching this index.
            Data = DirectCast(DataSetChg.Data.Rows(DataSetChg.Data.Rows.Count - 1), DataSetChg.DataRow)

            ' Applies the same per-field rules as the full scan, but to this single row only.
            If Data.MaxCellVolts <> 0 Then
                If Data.MaxCellVolts < AllMinCellVolts Then AllMinCellVolts = Data.MaxCellVolts
                If Data.MaxCellVolts > AllMaxCellVolts Then AllMaxCellVolts = Data.MaxCellVolts
            End If
            If Data.Cell1Volts <> 0 Then
                If Data.Cell1Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell1Volts
                If Data.Cell1Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell1Volts
            End If

            If Data.Cell1IR > AllMaxIR Then AllMaxIR = Data.Cell1IR

            If Data.Cell2Volts <> 0 Then
                If Data.Cell2Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell2Volts
                If Data.Cell2Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell2Volts
            End If
            If Data.Cell2IR > AllMaxIR Then AllMaxIR = Data.Cell2IR

            If Data.Cell3Volts <> 0 Then
                If Data.Cell3Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell3Volts
                If Data.Cell3Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell3Volts
            End If
            If Data.Cell3IR > AllMaxIR Then AllMaxIR = Data.Cell3IR

            If Data.Cell4Volts <> 0 Then
                If Data.Cell4Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell4Volts
                If Data.Cell4Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell4Volts
            End If
            If Data.Cell4IR > AllMaxIR Then AllMaxIR = Data.Cell4IR

            If Data.Cell5Volts <> 0 Then
                If Data.Cell5Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell5Volts
                If Data.Cell5Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell5Volts
            End If
            If Data.Cell5IR > AllMaxIR Then AllMaxIR = Data.Cell5IR

            If Data.Cell6Volts <> 0 Then
                If Data.Cell6Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell6Volts
                If Data.Cell6Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell6Volts
            End If
            If Data.Cell6IR > AllMaxIR Then AllMaxIR = Data.Cell6IR

            If Data.Cell7Volts <> 0 Then
                If Data.Cell7Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell7Volts
                If Data.Cell7Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell7Volts
            End If
            If Data.Cell7IR > AllMaxIR Then AllMaxIR = Data.Cell7IR

            If Data.Cell8Volts <> 0 Then
                If Data.Cell8Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell8Volts
                If Data.Cell8Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell8Volts
            End If
            If Data.Cell8IR > AllMaxIR Then AllMaxIR = Data.Cell8IR

            If Data.Cell9Volts <> 0 Then
                If Data.Cell9Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell9Volts
                If Data.Cell9Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell9Volts
            End If
            If Data.Cell9IR > AllMaxIR Then AllMaxIR = Data.Cell9IR

            If Data.Cell10Volts <> 0 Then
                If Data.Cell10Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell10Volts
                If Data.Cell10Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell10Volts
            End If
            If Data.Cell10IR > AllMaxIR Then AllMaxIR = Data.Cell10IR

            If Data.Cell11Volts <> 0 Then
                If Data.Cell11Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell11Volts
                If Data.Cell11Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell11Volts
            End If
            If Data.Cell11IR > AllMaxIR Then AllMaxIR = Data.Cell11IR

            If Data.Cell12Volts <> 0 Then
                If Data.Cell12Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell12Volts
                If Data.Cell12Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell12Volts
            End If
            If Data.Cell12IR > AllMaxIR Then AllMaxIR = Data.Cell12IR

            If Data.Cell13Volts <> 0 Then
                If Data.Cell13Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell13Volts
                If Data.Cell13Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell13Volts
            End If
            If Data.Cell13IR > AllMaxIR Then AllMaxIR = Data.Cell13IR

            If Data.Cell14Volts <> 0 Then
                If Data.Cell14Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell14Volts
                If Data.Cell14Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell14Volts
            End If
            If Data.Cell14IR > AllMaxIR Then AllMaxIR = Data.Cell14IR

            If Data.Cell15Volts <> 0 Then
                If Data.Cell15Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell15Volts
                If Data.Cell15Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell15Volts
            End If
            If Data.Cell15IR > AllMaxIR Then AllMaxIR = Data.Cell15IR

            If Data.Cell16Volts <> 0 Then
                If Data.Cell16Volts < AllMinCellVolts Then AllMinCellVolts = Data.Cell16Volts
                If Data.Cell16Volts > AllMaxCellVolts Then AllMaxCellVolts = Data.Cell16Volts
            End If
            If Data.Cell16IR > AllMaxIR Then AllMaxIR = Data.Cell16IR


            If Data.PackVolts < AllMinPackVolts Then AllMinPackVolts = Data.PackVolts
            If Data.PackVolts > AllMaxPackVolts Then AllMaxPackVolts = Data.PackVolts

            If Data.SupplyVolts > AllMaxSupplyVolts Then AllMaxSupplyVolts = Data.SupplyVolts
            If Data.SupplyVolts < AllMinSupplyVolts Then AllMinSupplyVolts = Data.SupplyVolts
            If Data.LSupplyVolts > AllMaxSupplyVolts Then AllMaxSupplyVolts = Data.LSupplyVolts
            If Data.LSupplyVolts < AllMinSupplyVolts Then AllMinSupplyVolts = Data.LSupplyVolts

            If Data.SupplyAmps < AllMinSupplyAmps Then AllMinSupplyAmps = Data.SupplyAmps
            If Data.SupplyAmps > AllMaxSupplyAmps Then AllMaxSupplyAmps = Data.SupplyAmps

            If Data.FallBackVolts > AllMaxFallBackVolts Then AllMaxFallBackVolts = Data.FallBackVolts
            If Data.AvgAmps < AllMinAmps Then AllMinAmps = Data.AvgAmps
            If Data.AvgAmps > AllMaxAmps Then AllMaxAmps = Data.AvgAmps
            If Data.AhrIN > AllMaxAmpHours Then AllMaxAmpHours = Data.AhrIN
            If Data.AhrOUT > AllMaxAmpHours Then AllMaxAmpHours = Data.AhrOUT

            ' Max and min are tested in the opposite order from the loop. This makes no
            ' difference, because each test stands alone.
            If Data.Cycle > AllMaxCycle Then AllMaxCycle = Data.Cycle
            If Data.Cycle < AllMinCycle Then AllMinCycle = Data.Cycle
        End If

        ' Every range is written back, even when it still holds its sentinel value.
        GraphsWin.MinCellVolts = AllMinCellVolts
        GraphsWin.MinPackVolts = AllMinPackVolts
        GraphsWin.MinSupplyVolts = AllMinSupplyVolts
        GraphsWin.MinSupplyAmps = AllMinSupplyAmps
        GraphsWin.MinAmps = AllMinAmps

        GraphsWin.MaxCellVolts = AllMaxCellVolts
        GraphsWin.MaxPackVolts = AllMaxPackVolts
        GraphsWin.MaxSupplyVolts = AllMaxSupplyVolts
        GraphsWin.MaxSupplyAmps = AllMaxSupplyAmps
        GraphsWin.MaxFallBackVolts = AllMaxFallBackVolts
        GraphsWin.MaxAmps = AllMaxAmps
        GraphsWin.MaxIR = AllMaxIR
        GraphsWin.MaxAmpHours = AllMaxAmpHours

        GraphsWin.MinCycle = AllMinCycle
        GraphsWin.MaxCycle = AllMaxCycle

        ' When any cell voltage was found and the span is under 0.1, the range is widened to 0.1
        ' around its midpoint. For example, min 3.70 and max 3.72 give midpoint 3.71 and span
        ' 0.02, so the range becomes 3.66 to 3.76.
        If GraphsWin.MinCellVolts <> 1000 Then
            MidV = (GraphsWin.MinCellVolts + GraphsWin.MaxCellVolts) / 2
            RangeV = GraphsWin.MaxCellVolts - GraphsWin.MinCellVolts
            If RangeV < 0.1 Then
                GraphsWin.MinCellVolts = MidV - 0.05
                GraphsWin.MaxCellVolts = MidV + 0.05
            End If
        End If

        ' Same 0.1 minimum span for pack voltage, skipped while the minimum is still the 1000
        ' sentinel.
        If GraphsWin.MinPackVolts <> 1000 Then
            MidV = (GraphsWin.MinPackVolts + GraphsWin.MaxPackVolts) / 2
            RangeV = GraphsWin.MaxPackVolts - GraphsWin.MinPackVolts
            If RangeV < 0.1 Then
                GraphsWin.MinPackVolts = MidV - 0.05
                GraphsWin.MaxPackVolts = MidV + 0.05
            End If
        End If

        ' Same 0.1 minimum span for supply voltage, covering both supply readings.
        If GraphsWin.MinSupplyVolts <> 1000 Then
            MidV = (GraphsWin.MinSupplyVolts + GraphsWin.MaxSupplyVolts) / 2
            RangeV = GraphsWin.MaxSupplyVolts - GraphsWin.MinSupplyVolts
            If RangeV < 0.1 Then
                GraphsWin.MinSupplyVolts = MidV - 0.05
                GraphsWin.MaxSupplyVolts = MidV + 0.05
            End If
        End If

        ' Same 0.1 minimum span for supply current.
        If GraphsWin.MinSupplyAmps <> 1000 Then
            MidV = (GraphsWin.MinSupplyAmps + GraphsWin.MaxSupplyAmps) / 2
            RangeV = GraphsWin.MaxSupplyAmps - GraphsWin.MinSupplyAmps
            If RangeV < 0.1 Then
                GraphsWin.MinSupplyAmps = MidV - 0.05
                GraphsWin.MaxSupplyAmps = MidV + 0.05
            End If
        End If

        ' Same 0.1 minimum span for average current.
        If GraphsWin.MinAmps <> 1000 Then
            MidV = (GraphsWin.MinAmps + GraphsWin.MaxAmps) / 2
            RangeV = GraphsWin.MaxAmps - GraphsWin.MinAmps
            If RangeV < 0.1 Then
                GraphsWin.MinAmps = MidV - 0.05
                GraphsWin.MaxAmps = MidV + 0.05
            End If
        End If


        ' Raises a tiny maximum IR to a floor of 0.001. The -1000 test leaves a range that found
        ' no data at its sentinel.
        If GraphsWin.MaxIR < 0.001 And GraphsWin.MaxIR <> -1000 Then GraphsWin.MaxIR = 0.001

        ' This floor has no sentinel test, so a fall-back maximum still at -1000 also becomes
        ' 0.001.
        If GraphsWin.MaxFallBackVolts < 0.001 Then GraphsWin.MaxFallBackVolts = 0.001

        ' Amp-hours get a floor of 0.005, with the same sentinel exception as IR.
        If GraphsWin.MaxAmpHours < 0.005 And GraphsWin.MaxAmpHours <> -1000 Then GraphsWin.MaxAmpHours = 0.005

    End Sub

    ''' <summary>
    ''' Refuses to close while NoDataCNT is below NoDataMAX and Mode(0) is 6, 7, 8, 9 or 11.
    ''' Otherwise it runs the save-or-discard prompt and resets the graph zoom.
    ''' </summary>
    Private Sub FileClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileClose.Click

        If NoDataCNT < NoDataMAX And (Mode(0) = 6 Or Mode(0) = 7 Or Mode(0) = 8 Or Mode(0) = 9 Or Mode(0) = 11) = True Then
            MsgBox("Can not close while the " & Title & " is logging data to the PC.", MsgBoxStyle.Information, Title)
        ElseIf True = True Then
            CheckCloseData()

            ' Runs whatever CheckCloseData returned, so the zoom resets even when the user cancels
            ' the prompt.
            GraphsWin.ZoomMax()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the user picks Cancel, which tells callers to stop. It prompts only
    ''' when there are unsaved changes and DownloadedIDNum is 0; in every other case it clears the
    ''' data without asking.
    ''' </summary>
    Public Function CheckCloseData() As Boolean
        Dim a As Microsoft.VisualBasic.MsgBoxResult
        CheckCloseData = False

        If DataSetChg.HasChanges = True And DownloadedIDNum = 0 Then
            a = MsgBox("Do you want to save " & ShortFileNamewoEXT(DFile) & "?", MsgBoxStyle.YesNoCancel, Title)
            Select Case a
                Case MsgBoxResult.No
                    RecordingCNT = 0
                    DownloadedIDNum = 0

                    DataSetChg.Clear()

                    ' Calling AcceptChanges after Clear makes HasChanges False, so the emptied set
                    ' does not trigger another save prompt.
                    DataSetChg.AcceptChanges()
                    If GraphsWin.Visible = True Then GraphsWin.ShowGraphs()
                Case MsgBoxResult.Yes
                    ' Data is cleared only if the save succeeded. If the user backs out of the
                    ' save dialog, the data stays and the function returns False.
                    If SaveFile() = True Then
                        RecordingCNT = 0
                        DownloadedIDNum = 0

                        DataSetChg.Clear()

                        DataSetChg.AcceptChanges()
                        If GraphsWin.Visible = True Then GraphsWin.ShowGraphs()
                    End If
                Case MsgBoxResult.Cancel
                    CheckCloseData = True
            End Select
        Else
            RecordingCNT = 0
            DownloadedIDNum = 0

            DataSetChg.Clear()

            ' Only this no-prompt branch also resets the notes box to NotesTxt and disables it.
            GraphsWin.Notes.Text = GraphsWin.NotesTxt
            GraphsWin.Notes.Enabled = False
            DataSetChg.AcceptChanges()
            If GraphsWin.Visible = True Then GraphsWin.ShowGraphs()
        End If
    End Function

    Private Sub FileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileSave.Click
        ' An empty DFile means there is no file to save over yet, so the user has to pick a path
        ' through Save As.
        If DFile = "" = True Then
            MsgBox("Please use File Save As.", MsgBoxStyle.Information, Title)
        ElseIf True = True Then
            ' This passes True when DFile ends in XML, so the file keeps the format its extension
            ' names.
            SaveData(UCase(Microsoft.VisualBasic.Right(DFile, 3)) = "XML")
        End If
    End Sub

    ''' <summary>
    ''' Ignores SaveFile's result, so a cancelled dialog simply leaves DFile as it was.
    ''' </summary>
    Private Sub FileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileSaveAs.Click
        SaveFile()
    End Sub

    ''' <summary>
    ''' Shows the save dialog repeatedly through the dosaveas label until a save succeeds or the
    ''' user cancels. Returns True only when SaveData reported success, and DFile is rolled back to
    ''' its earlier value whenever a save fails.
    ''' </summary>
    Public Function SaveFile() As Boolean
        Dim D As Microsoft.VisualBasic.MsgBoxResult
        Dim SaveFileDone As Boolean = False
        Dim NoSave As Boolean = False
        Dim NoSaveAgain As Boolean = True
        Dim OldDFile As String
        Dim ShouldDecompress As Boolean = False

        ' Kept so that DFile can be restored when SaveData fails after DFile has already been
        ' pointed at the new name.
        OldDFile = DFile

        SaveDialog.FileName = ShortFileNamewEXT(DFile)
        SaveDialog.InitialDirectory = FileDirectory(DFile)
        SaveDialog.Filter = "Graph (*.CP8)|*.CP8|Uncompressed (*.XML)|*.XML"
        SaveDialog.DefaultExt = "CP8"
        SaveDialog.Title = "Save Graph"
        SavingFile = True
dosaveas:

        NoSave = False
        Dim rssult As DialogResult

        ' If ShowDialog throws, the result counts as Cancel after a message is shown, so the loop
        ' ends instead of reopening the dialog.
        Try
            rssult = SaveDialog.ShowDialog(Me)
        Catch ex As Exception
            rssult = Windows.Forms.DialogResult.Cancel
            MsgBox("Graph NOT saved.", MsgBoxStyle.Information, Title)
        End Try
        ' Reads the last three characters of the chosen name. For "run.xml", Len is 7, so Mid
        ' starts at 5 and yields "xml", and uncompressed XML is chosen.
        If Len(SaveDialog.FileName) > 4 Then
            ShouldDecompress = (UCase(Mid(SaveDialog.FileName, Len(SaveDialog.FileName) - 2, 3)) = "XML")
        End If
        ' Select Case True takes the first Case that holds, so the blank-name test must stay ahead
        ' of the exists test, which must stay ahead of the plain OK case. A cancelled dialog
        ' matches none of them, so NoSave stays False and the loop ends.
        Select Case True

            Case rssult = Windows.Forms.DialogResult.OK And Trim(SaveDialog.FileName) = ""
                NoSave = True
            Case rssult = Windows.Forms.DialogResult.OK And File.Exists(SaveDialog.FileName) = True
                ' On the overwrite prompt, Yes saves, No sets NoSave and reopens the dialog, and
                ' Cancel ends the loop with SaveFileDone still False.
                D = MsgBox("File " & ShortFileNamewEXT(SaveDialog.FileName) & " Exists" & ControlChars.CrLf & ControlChars.CrLf & "Overwrite the file?", MsgBoxStyle.YesNoCancel, Title)
                Select Case True
                    Case D = MsgBoxResult.Yes
                        DFile = SaveDialog.FileName
                        If SaveData(ShouldDecompress) = True Then
                            SaveFileDone = True
                        Else
                            DFile = OldDFile
                            NoSave = True
                        End If
                    Case D = MsgBoxResult.No
                        NoSave = True
                    Case D = MsgBoxResult.Cancel
                End Select
            Case rssult = Windows.Forms.DialogResult.OK
                DFile = SaveDialog.FileName
                If SaveData(ShouldDecompress) = True Then
                    SaveFileDone = True
                Else
                    DFile = OldDFile
                    NoSave = True
                End If
        End Select
        ' Reopens the dialog after a blank name, a declined overwrite or a failed save.
        If NoSave = True Then GoTo dosaveas

        ' The dialog fields are cleared so the next call sets them again from DFile.
        SaveDialog.InitialDirectory = ""
        SaveDialog.FileName = ""
        SavingFile = False
        SaveFile = SaveFileDone
    End Function

    ''' <summary>
    ''' Returns True on success. Inside, SaveData acts as a failure flag (True means something
    ''' failed) until the last lines invert it. The data set is always written to UnCompressedGraph
    ''' first, then copied or compressed to DFile.
    ''' </summary>
    Private Function SaveData(ByVal UnCompressed As Boolean) As Boolean
        Dim ex As Exception
        SaveData = False

        ' Stores the path in the application settings under RegTitle, section "config", key "Data
        ' File2".
        If DFile = "" = False Then SaveSetting(RegTitle, "config", "Data File2", DFile)
        WriteStatus("Saving Data, Please Wait ...")
        PresetStatusSec = 0 ' Update Status Screen
        If DataSetChg.Info.Rows.Count > 0 = True Then
            ' Notes are copied into the first Info row only when that row exists and the text
            ' differs from the NotesTxt placeholder.
            If Trim(GraphsWin.Notes.Text) <> GraphsWin.NotesTxt = True Then DataSetChg.Info(0).Notes = Trim(GraphsWin.Notes.Text)
        End If
        Try
            ' Timer1 is stopped for each write and switched back on in both the success path and
            ' the catch path, so a failing write does not leave it stopped.
            Timer1.Enabled = False 'Stop the timer
            DataSetChg.WriteXmlSchema(LibraryDirectory & "\ChgSchema.xml")
            Timer1.Enabled = True 'Start the timer
        Catch ex
            Timer1.Enabled = True 'Start the timer
        End Try

        Try
            ' Removes the previous intermediate file before writing, and any error from the delete
            ' is ignored.
            File.Delete(UnCompressedGraph)
        Catch ex

        End Try
        Try
            Timer1.Enabled = False 'Stop the timer
            DataSetChg.WriteXml(UnCompressedGraph)
            Timer1.Enabled = True 'Start the timer
        Catch ex
            ' A failed WriteXml sets the failure flag and shows the message, which skips the copy
            ' or compress step below.
            Timer1.Enabled = True 'Start the timer
            SaveData = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title)
        End Try
        If SaveData = False = True Then
            Timer1.Enabled = False 'Stop the timer
            If UnCompressed = True Then
                Try
                    ' Deletes DFile first because File.Copy without its overwrite argument throws
                    ' when the target already exists.
                    File.Delete(DFile)

                    File.Copy(UnCompressedGraph, DFile)
                Catch ex
                    SaveData = True
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Title)
                End Try
            Else
                ' The flag is passed to CompressXML as its third argument and is read again at the
                ' end, so the function's result depends on its value after this call.
                CompressXML(UnCompressedGraph, DFile, SaveData)
            End If
            Timer1.Enabled = True 'Start the timer
        End If
        ' Turns the failure flag into the result. For example, a WriteXml exception leaves it
        ' True, so the function returns False.
        SaveData = Not SaveData
        ' HasChanges is cleared only after a successful save, so CheckCloseData still prompts
        ' for this data when a write fails.
        If SaveData = True Then DataSetChg.AcceptChanges()
    End Function
End Class
