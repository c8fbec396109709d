' Computes per-cycle charge and discharge statistics and a cycle-life estimate from the DataSetChg
' Data table, storing them in the first Info row; it also handles form buttons for the library
' notice, the log box and the library or factory restore. CalcStatistics makes two passes over the
' data rows. The first pass groups mode-6 and mode-8 rows into an ordered list of cycle numbers
' and picks the cycles that count as first, second and last charge and discharge. The second pass
' gathers sums, counts, peaks and set-current ranges for just those cycles. Results are written
' only when no error was raised; otherwise only the error text goes to CalculatedError. The
' restore buttons refuse to run while a charge appears active and set FactoryRestorePrompt before
' calling the restore routines.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Dim - Data Set "
    ''' <summary>
    ''' Shared flag set True at the start of CalcStatistics and back to False at its end.
    ''' </summary>
    Public Shared WebBusy As Boolean
    ''' <summary>
    ''' Set True just before either restore routine is called, once the user answers Yes; nothing in
    ''' this file clears it.
    ''' </summary>
    Dim FactoryRestorePrompt As Boolean
#End Region

#Region " Real Time Data "
#End Region

#Region " Calculations - Statistics "
    ''' <summary>
    ''' Needs at least 100 Data rows and an existing Info row, and writes every result into Info(0).
    ''' Any failed check sets Error1, which skips all later passes and writes so that only the error
    ''' text is stored.
    ''' </summary>
    Private Sub CalcStatistics()
        Dim ChargeAhrCyc1 As Single
        Dim DischargeAhrCyc1 As Single
        Dim ChargeAhrCyc2 As Single
        Dim DischargeAhrCyc2 As Single
        Dim ChargeAhrCycL As Single
        Dim DischargeAhrCycL As Single
        Dim NumCycles As Short
        ' Parallel arrays indexed by list entry. CycleListChgDAhr counts mode-6 rows and
        ' CycleListDschCnt counts mode-8 rows for the cycle in CycleList at the same index.
        Dim CycleList(0) As Short
        Dim CycleListChgDAhr(0) As Integer
        Dim CycleListDschCnt(0) As Integer
        ' A value of -1 means no cycle was chosen for that role; the second pass compares these
        ' against row.Cycle.
        Dim Cycle1Charging As Short = -1
        Dim Cycle1Disharging As Short = -1
        Dim Cycle2Charging As Short = -1
        Dim Cycle2Disharging As Short = -1
        Dim CycLastCharging As Short = -1
        Dim CycLastDisharging As Short = -1
        ' Track the highest and lowest AhrOUT seen on mode-6 rows after cycle 1, and the cycle
        ' before each one. The minimum starts at 1000 so that the first real reading replaces it.
        Dim CycDischargeMax As Short = -1
        Dim DischargeAhrTotal As Single = 0
        Dim DischargeLess20Pct As Short = -1
        Dim CycDischargeMin As Single = 1000

        'Clear Header for calculated values
        WebBusy = True
        WriteStatus("Calculating Statistics...")
        PresetStatusSec = 0

        '# charging cycle 1 calc
        Dim ChargeSumAmps1 As Single
        Dim ChargeNumAmps1 As Integer
        Dim ChargeSumIR1 As Single
        Dim ChargeNumIR1 As Integer
        Dim ChargeSumVolts1 As Single
        Dim ChargeNumVolts1 As Integer
        '# charging cycle 2 calc
        Dim ChargeSumAmps2 As Single
        Dim ChargeNumAmps2 As Integer
        Dim ChargeSumIR2 As Single
        Dim ChargeNumIR2 As Integer
        Dim ChargeSumVolts2 As Single
        Dim ChargeNumVolts2 As Integer
        '# discharging cycle 1 calc
        Dim DischargeSumAmps1 As Single
        Dim DischargeNumAmps1 As Integer
        Dim DischargeSumVolts1 As Single
        Dim DischargeNumVolts1 As Integer
        '# discharging cycle 2 calc
        Dim DischargeSumAmps2 As Single
        Dim DischargeNumAmps2 As Integer
        Dim DischargeSumVolts2 As Single
        Dim DischargeNumVolts2 As Integer
        '# charging last cycle calc
        Dim ChargeSumAmpsLast As Single
        Dim ChargeNumAmpsLast As Integer
        Dim ChargeSumIRLast As Single
        Dim ChargeNumIRLast As Integer
        Dim ChargeSumVoltsLast As Single
        Dim ChargeNumVoltsLast As Integer
        '# discharging last cycle calc
        Dim DischargeSumAmpsLast As Single
        Dim DischargeNumAmpsLast As Integer
        Dim DischargeSumVoltsLast As Single
        Dim DischargeNumVoltsLast As Integer
        ' With fewer than 100 rows ErrorString stays empty, so the final error write stores an
        ' empty message.
        Dim Error1 As Boolean = (DataSetChg.Data.Rows.Count < 100)
        Dim Error2 As Boolean = False
        Dim ErrorString As String = ""
        ' Info(0) is the only place results go, so a missing Info row is treated as an error as
        ' well.
        If Error1 = False Then Error2 = (DataSetChg.Info.Rows.Count = 0) : If Error2 = True Then Error1 = True : ErrorString = "Info Row Not Found"

        If Error1 = False Then
            ' NumCycles holds the index of the last list entry, so -1 means the list is still
            ' empty.
            CycleList(0) = -1
            NumCycles = -1
            Dim row As DataSetChg.DataRow
            For Each row In DataSetChg.Data
                If row.Mode = 6 Or row.Mode = 8 Then
                    If NumCycles = -1 Then '-1 means first row is a current row
                        NumCycles += 1
                        CycleList(NumCycles) = row.Cycle
                        CycleListChgDAhr(NumCycles) = 0
                        CycleListDschCnt(NumCycles) = 0
                    End If
                    ' A new entry is started each time the cycle number differs from the previous
                    ' qualifying row. For example, cycles 1,1,2,2,3 give the list [1,2,3] with
                    ' NumCycles 2. A cycle number that reappears after another one gets a second
                    ' entry.
                    If CycleList(NumCycles) <> row.Cycle Then
                        NumCycles += 1
                        ' All three arrays grow together so that their indices stay aligned.
                        ReDim Preserve CycleList(NumCycles), CycleListChgDAhr(NumCycles), CycleListDschCnt(NumCycles)
                        CycleList(NumCycles) = row.Cycle
                        CycleListChgDAhr(NumCycles) = 0
                        CycleListDschCnt(NumCycles) = 0
                    End If
                    ' The name suggests Ah, but this is a count of charge rows. The ChgMinCyc2
                    ' time calculation later relies on it being a count.
                    If row.Mode = 6 Then
                        CycleListChgDAhr(NumCycles) += 1
                        ' A charge row of cycle n carries the discharge Ah of cycle n-1, so a row
                        ' with Cycle 5 and AhrOUT 3.9 can set CycDischargeMax to 4. The strict
                        ' comparison keeps the earliest cycle when values tie.
                        If row.AhrOUT > DischargeAhrTotal And row.Cycle > 1 Then DischargeAhrTotal = row.AhrOUT : CycDischargeMax = row.Cycle - 1
                        ' Same idea for the lowest value: DischargeLess20Pct becomes the cycle
                        ' before the charge row with the smallest AhrOUT.
                        If row.AhrOUT < CycDischargeMin And row.Cycle > 1 Then CycDischargeMin = row.AhrOUT : DischargeLess20Pct = row.Cycle - 1
                    End If
                    If row.Mode = 8 Then CycleListDschCnt(NumCycles) += 1
                End If
            Next
            ' No mode-6 or mode-8 row was found anywhere in the table.
            If NumCycles = -1 Then Error1 = True : ErrorString = "No Charges or Discharges Found"
        End If
        If Error1 = False Then
            'a valid charge cycle must be at least 10 minutes long
            Dim ValidError As Boolean = True
            ' ValidError is True, so the first Case whose expression is True runs. The cases pick
            ' roles by how many list entries exist.
            Select Case ValidError
                Case (NumCycles = 0)
                    ' With a single entry, only a first discharge can be chosen, and it must have
                    ' more than 10 discharge rows.
                    If CycleListDschCnt(NumCycles) > 10 Then
                        Cycle1Disharging = CycleList(NumCycles)
                    Else
                        Error1 = True : ErrorString = "No Discharge Found"
                    End If
                ' From here on, entry 0 supplies the first discharge and entry 1 supplies both the
                ' first charge and the second discharge. For example, [1,2,3] with enough rows
                ' gives Cycle1Disharging 1, Cycle1Charging 2, Cycle2Disharging 2 and
                ' Cycle2Charging 3. Only the first charge is required; other roles stay -1 when
                ' too short.
                Case (NumCycles = 1)
                    If CycleListChgDAhr(1) > 10 Then
                        Cycle1Charging = CycleList(1)
                    Else
                        Error1 = True : ErrorString = "No Charge Found #2"
                    End If
                    If CycleListDschCnt(0) > 10 Then Cycle1Disharging = CycleList(0)
                Case (NumCycles = 2)
                    If CycleListChgDAhr(1) > 10 Then Cycle1Charging = CycleList(1) Else Error1 = True : ErrorString = "No Charge Found #3"
                    If CycleListDschCnt(0) > 10 Then Cycle1Disharging = CycleList(0)
                    If CycleListChgDAhr(2) > 10 Then Cycle2Charging = CycleList(2)
                    If CycleListDschCnt(1) > 10 Then Cycle2Disharging = CycleList(1)
                Case (NumCycles = 3)
                    If CycleListChgDAhr(1) > 10 Then Cycle1Charging = CycleList(1) Else Error1 = True : ErrorString = "No Charge Found #4"
                    If CycleListDschCnt(0) > 10 Then Cycle1Disharging = CycleList(0)
                    If CycleListChgDAhr(2) > 10 Then Cycle2Charging = CycleList(2)
                    If CycleListDschCnt(1) > 10 Then Cycle2Disharging = CycleList(1)
                    ' With four entries, the last charge also needs more than 10 discharge rows in
                    ' that same entry.
                    If CycleListChgDAhr(3) > 10 And CycleListDschCnt(3) > 10 Then CycLastCharging = CycleList(3)
                    If CycleListDschCnt(2) > 10 Then CycLastDisharging = CycleList(2)
                Case True
                    If CycleListChgDAhr(1) > 10 Then Cycle1Charging = CycleList(1) Else Error1 = True : ErrorString = "No Charge Found #5"
                    If CycleListDschCnt(0) > 10 Then Cycle1Disharging = CycleList(0)
                    If CycleListChgDAhr(2) > 10 Then Cycle2Charging = CycleList(2)
                    If CycleListDschCnt(1) > 10 Then Cycle2Disharging = CycleList(1)
                    ' With five or more entries, the final entry is the last charge and the entry
                    ' before it is the last discharge.
                    If CycleListChgDAhr(NumCycles) > 10 Then CycLastCharging = CycleList(NumCycles)
                    If NumCycles - 1 > 2 Then If CycleListDschCnt(NumCycles - 1) > 10 Then CycLastDisharging = CycleList(NumCycles - 1)
            End Select
        End If

        ChargeAhrCyc1 = 0
        DischargeAhrCyc1 = 0
        ChargeSumVolts1 = 0
        ChargeNumVolts1 = 0
        ChargeSumAmps1 = 0
        ChargeNumAmps1 = 0
        ' These sentinels let any real SetAmps replace them. If no constant-current row is seen,
        ' the maximum stays -1000 and ManualAmps comes out False.
        Dim MaxChargeSetAmps1 As Single = -1000
        Dim MinChargeSetAmps1 As Single = 1000
        DischargeSumVolts1 = 0
        DischargeNumVolts1 = 0
        DischargeSumAmps1 = 0
        DischargeNumAmps1 = 0
        ChargeSumIR1 = 0
        ChargeNumIR1 = 0
        '-CYC2-
        ChargeAhrCyc2 = 0
        DischargeAhrCyc2 = 0
        ChargeSumVolts2 = 0
        ChargeNumVolts2 = 0
        ChargeSumAmps2 = 0
        ChargeNumAmps2 = 0
        Dim MaxChargeSetAmps2 As Single = -1000
        Dim MinChargeSetAmps2 As Single = 1000
        DischargeSumVolts2 = 0
        DischargeNumVolts2 = 0
        DischargeSumAmps2 = 0
        DischargeNumAmps2 = 0
        ChargeSumIR2 = 0
        ChargeNumIR2 = 0
        '-LAST-
        ChargeAhrCycL = 0
        DischargeAhrCycL = 0
        ChargeSumVoltsLast = 0
        ChargeNumVoltsLast = 0
        ChargeSumAmpsLast = 0
        ChargeNumAmpsLast = 0
        Dim MaxChargeSetAmpsLast As Single = -1000
        Dim MinChargeSetAmpsLast As Single = 1000
        DischargeSumVoltsLast = 0
        DischargeNumVoltsLast = 0
        DischargeSumAmpsLast = 0
        DischargeNumAmpsLast = 0
        ChargeSumIRLast = 0
        ChargeNumIRLast = 0
        Dim row2 As DataSetChg.DataRow
        If Error1 = False Then
            For Each row2 In DataSetChg.Data
                ' A discharge's capacity is read as the peak AhrOUT on mode-6 rows of the
                ' following cycle, which matches how the first pass reads discharge Ah.
                If row2.Cycle = Cycle1Disharging + 1 And row2.Mode = 6 Then If row2.AhrOUT > DischargeAhrCyc1 Then DischargeAhrCyc1 = row2.AhrOUT
                If row2.Cycle = Cycle2Disharging + 1 And row2.Mode = 6 Then If row2.AhrOUT > DischargeAhrCyc2 Then DischargeAhrCyc2 = row2.AhrOUT
                If row2.Cycle = CycLastDisharging + 1 And row2.Mode = 6 Then If row2.AhrOUT > DischargeAhrCycL Then DischargeAhrCycL = row2.AhrOUT
                ' Only the first matching case runs for each row. A cycle number shared by
                ' Cycle1Charging and Cycle2Disharging still feeds both, because one case needs
                ' mode 6 and the other needs mode 8.
                Select Case True
                    Case (row2.Cycle = Cycle1Charging And row2.Mode = 6)
                        If row2.AhrIN > ChargeAhrCyc1 Then ChargeAhrCyc1 = row2.AhrIN
                        ' Volts, amps and the set-current range use only rows where CVStarted is
                        ' False. The AhrIN peak and IR use every row of the cycle.
                        If row2.CVStarted = False Then
                            ChargeSumVolts1 += row2.AvgCellVolts
                            ChargeNumVolts1 += 1
                            ChargeSumAmps1 += row2.AvgAmps
                            ChargeNumAmps1 += 1
                            If row2.SetAmps > MaxChargeSetAmps1 Then MaxChargeSetAmps1 = row2.SetAmps
                            If row2.SetAmps < MinChargeSetAmps1 Then MinChargeSetAmps1 = row2.SetAmps
                        End If
                        ' Zero or negative IR readings are left out, so they neither lower the
                        ' average nor count toward it.
                        If row2.AvgIR > 0 Then ChargeSumIR1 += row2.AvgIR : ChargeNumIR1 += 1
                    Case (row2.Cycle = Cycle1Disharging And row2.Mode = 8)
                        DischargeSumVolts1 += row2.AvgCellVolts
                        DischargeNumVolts1 += 1
                        DischargeSumAmps1 += row2.AvgAmps
                        DischargeNumAmps1 += 1
                        ' This is assigned on every discharge row, not peak-checked. In row order,
                        ' the value follows the last discharge row and can then be raised by the
                        ' next cycle's charge rows above.
                        DischargeAhrCyc1 = row2.AhrOUT
                        ' If no later cycle gave a peak, cycle 0 is marked as the peak once it
                        ' shows discharge Ah.
                        If CycDischargeMax = -1 And row2.AhrOUT > 0 Then CycDischargeMax = 0
                    Case (row2.Cycle = Cycle2Charging And row2.Mode = 6)
                        If row2.AhrIN > ChargeAhrCyc2 Then ChargeAhrCyc2 = row2.AhrIN
                        If row2.CVStarted = False Then
                            ChargeSumVolts2 += row2.AvgCellVolts
                            ChargeNumVolts2 += 1
                            ChargeSumAmps2 += row2.AvgAmps
                            ChargeNumAmps2 += 1
                            If row2.SetAmps > MaxChargeSetAmps2 Then MaxChargeSetAmps2 = row2.SetAmps
                            If row2.SetAmps < MinChargeSetAmps2 Then MinChargeSetAmps2 = row2.SetAmps
                        End If
                        If row2.AvgIR > 0 Then ChargeSumIR2 += row2.AvgIR : ChargeNumIR2 += 1
                    Case (row2.Cycle = Cycle2Disharging And row2.Mode = 8)
                        DischargeSumVolts2 += row2.AvgCellVolts
                        DischargeNumVolts2 += 1
                        DischargeSumAmps2 += row2.AvgAmps
                        DischargeNumAmps2 += 1
                    Case (row2.Cycle = CycLastCharging And row2.Mode = 6)
                        If row2.AhrIN > ChargeAhrCycL Then ChargeAhrCycL = row2.AhrIN
                        If row2.CVStarted = False Then
                            ChargeSumVoltsLast += row2.AvgCellVolts
                            ChargeNumVoltsLast += 1
                            ChargeSumAmpsLast += row2.AvgAmps
                            ChargeNumAmpsLast += 1
                            If row2.SetAmps > MaxChargeSetAmpsLast Then MaxChargeSetAmpsLast = row2.SetAmps
                            If row2.SetAmps < MinChargeSetAmpsLast Then MinChargeSetAmpsLast = row2.SetAmps
                        End If
                        If row2.AvgIR > 0 Then ChargeSumIRLast += row2.AvgIR : ChargeNumIRLast += 1
                    Case (row2.Cycle = CycLastDisharging And row2.Mode = 8)
                        DischargeSumVoltsLast += row2.AvgCellVolts
                        DischargeNumVoltsLast += 1
                        DischargeSumAmpsLast += row2.AvgAmps
                        DischargeNumAmpsLast += 1
                End Select
            Next
        End If
        ' Every Info(0) statistic is written only on this error-free path.
        If Error1 = False Then
            DataSetChg.Info(0).ChargeAhrCyc1 = ChargeAhrCyc1
            DataSetChg.Info(0).DischargeAhrCyc1 = DischargeAhrCyc1
            ' Each average falls back to 0 when its count is zero, which avoids dividing by zero.
            If ChargeNumVolts1 > 0 Then DataSetChg.Info(0).AvgChgVoltsCyc1 = ChargeSumVolts1 / ChargeNumVolts1 Else DataSetChg.Info(0).AvgChgVoltsCyc1 = 0
            If ChargeNumAmps1 > 0 Then DataSetChg.Info(0).AvgChgAmpsCyc1 = ChargeSumAmps1 / ChargeNumAmps1 Else DataSetChg.Info(0).AvgChgAmpsCyc1 = 0
            ' True only when the set current held steady at a positive value. For example, max 2.0
            ' and min 2.0 give True; max 2.0 and min 1.5 give False.
            DataSetChg.Info(0).ManualAmpsCyc1 = (MaxChargeSetAmps1 > 0 And MaxChargeSetAmps1 - MinChargeSetAmps1 < 0.01)
            If DischargeNumAmps1 > 0 Then DataSetChg.Info(0).AvgDschAmpsCyc1 = DischargeSumAmps1 / DischargeNumAmps1 Else DataSetChg.Info(0).AvgDschAmpsCyc1 = 0
            If DischargeNumVolts1 > 0 Then DataSetChg.Info(0).AvgDschVoltsCyc1 = DischargeSumVolts1 / DischargeNumVolts1 Else DataSetChg.Info(0).AvgDschVoltsCyc1 = 0
            If ChargeNumIR1 > 0 Then DataSetChg.Info(0).AvgIRCyc1 = ChargeSumIR1 / ChargeNumIR1 Else DataSetChg.Info(0).AvgIRCyc1 = 0
            ' C rate is average current over Ah; for example, 2 A into a 4 Ah charge gives 0.5. It
            ' is 0 if either value is not positive.
            If DataSetChg.Info(0).AvgChgAmpsCyc1 > 0 And DataSetChg.Info(0).ChargeAhrCyc1 > 0 Then DataSetChg.Info(0).ChgCCyc1 = DataSetChg.Info(0).AvgChgAmpsCyc1 / DataSetChg.Info(0).ChargeAhrCyc1 Else DataSetChg.Info(0).ChgCCyc1 = 0
            ' Discharge amps are taken as an absolute value, so the C rate comes out positive
            ' whatever the sign of the current.
            If Math.Abs(DataSetChg.Info(0).AvgDschAmpsCyc1) > 0 And DataSetChg.Info(0).DischargeAhrCyc1 > 0 Then DataSetChg.Info(0).DschCCyc1 = Math.Abs(DataSetChg.Info(0).AvgDschAmpsCyc1) / DataSetChg.Info(0).DischargeAhrCyc1 Else DataSetChg.Info(0).DschCCyc1 = 0
            DataSetChg.Info(0).ChargeAhrCyc2 = ChargeAhrCyc2
            DataSetChg.Info(0).DischargeAhrCyc2 = DischargeAhrCyc2
            If ChargeNumVolts2 > 0 Then DataSetChg.Info(0).AvgChgVoltsCyc2 = ChargeSumVolts2 / ChargeNumVolts2 Else DataSetChg.Info(0).AvgChgVoltsCyc2 = 0
            If ChargeNumAmps2 > 0 Then DataSetChg.Info(0).AvgChgAmpsCyc2 = ChargeSumAmps2 / ChargeNumAmps2 Else DataSetChg.Info(0).AvgChgAmpsCyc2 = 0
            DataSetChg.Info(0).ManualAmpsCyc2 = (MaxChargeSetAmps2 > 0 And MaxChargeSetAmps2 - MinChargeSetAmps2 < 0.01)
            If DischargeNumAmps2 > 0 Then DataSetChg.Info(0).AvgDschAmpsCyc2 = DischargeSumAmps2 / DischargeNumAmps2 Else DataSetChg.Info(0).AvgDschAmpsCyc2 = 0
            If DischargeNumVolts2 > 0 Then DataSetChg.Info(0).AvgDschVoltsCyc2 = DischargeSumVolts2 / DischargeNumVolts2 Else DataSetChg.Info(0).AvgDschVoltsCyc2 = 0
            If ChargeNumIR2 > 0 Then DataSetChg.Info(0).AvgIRCyc2 = ChargeSumIR2 / ChargeNumIR2 Else DataSetChg.Info(0).AvgIRCyc2 = 0
            If DataSetChg.Info(0).AvgChgAmpsCyc2 > 0 And DataSetChg.Info(0).ChargeAhrCyc2 > 0 Then DataSetChg.Info(0).ChgCCyc2 = DataSetChg.Info(0).AvgChgAmpsCyc2 / DataSetChg.Info(0).ChargeAhrCyc2 Else DataSetChg.Info(0).ChgCCyc2 = 0
            If Math.Abs(DataSetChg.Info(0).AvgDschAmpsCyc2) > 0 And DataSetChg.Info(0).DischargeAhrCyc2 > 0 Then DataSetChg.Info(0).DschCCyc2 = Math.Abs(DataSetChg.Info(0).AvgDschAmpsCyc2) / DataSetChg.Info(0).DischargeAhrCyc2 Else DataSetChg.Info(0).DschCCyc2 = 0
            DataSetChg.Info(0).ChargeAhrCycL = ChargeAhrCycL
            DataSetChg.Info(0).DischargeAhrCycL = DischargeAhrCycL
            If ChargeNumVoltsLast > 0 Then DataSetChg.Info(0).AvgChgVoltsCycL = ChargeSumVoltsLast / ChargeNumVoltsLast Else DataSetChg.Info(0).AvgChgVoltsCycL = 0
            If ChargeNumAmpsLast > 0 Then DataSetChg.Info(0).AvgChgAmpsCycL = ChargeSumAmpsLast / ChargeNumAmpsLast Else DataSetChg.Info(0).AvgChgAmpsCycL = 0
            DataSetChg.Info(0).ManualAmpsCycL = (MaxChargeSetAmpsLast > 0 And MaxChargeSetAmpsLast - MinChargeSetAmpsLast < 0.01)
            If DischargeNumAmpsLast > 0 Then DataSetChg.Info(0).AvgDschAmpsCycL = DischargeSumAmpsLast / DischargeNumAmpsLast Else DataSetChg.Info(0).AvgDschAmpsCycL = 0
            If DischargeNumVoltsLast > 0 Then DataSetChg.Info(0).AvgDschVoltsCycL = DischargeSumVoltsLast / DischargeNumVoltsLast Else DataSetChg.Info(0).AvgDschVoltsCycL = 0
            If ChargeNumIRLast > 0 Then DataSetChg.Info(0).AvgIRCycL = ChargeSumIRLast / ChargeNumIRLast Else DataSetChg.Info(0).AvgIRCycL = 0
            If DataSetChg.Info(0).AvgChgAmpsCycL > 0 And DataSetChg.Info(0).ChargeAhrCycL > 0 Then DataSetChg.Info(0).ChgCCycL = DataSetChg.Info(0).AvgChgAmpsCycL / DataSetChg.Info(0).ChargeAhrCycL Else DataSetChg.Info(0).ChgCCycL = 0
            If Math.Abs(DataSetChg.Info(0).AvgDschAmpsCycL) > 0 And DataSetChg.Info(0).DischargeAhrCycL > 0 Then DataSetChg.Info(0).DschCCycL = Math.Abs(DataSetChg.Info(0).AvgDschAmpsCycL) / DataSetChg.Info(0).DischargeAhrCycL Else DataSetChg.Info(0).DschCCycL = 0
            DataSetChg.Info(0).RowsCalculated = DataSetChg.Data.Rows.Count
            ' CycLast and CycMax are cycle numbers, or -1 when no cycle was found for that role.
            DataSetChg.Info(0).CycLast = CycLastDisharging
            DataSetChg.Info(0).CycMax = CycDischargeMax
            DataSetChg.Info(0).DischargeAhrCycM = DischargeAhrTotal
            'Calculations from DSO Preset
            If DataSetChg.Info(0).ChgVolts = 0 And NoDataCNT < NoDataMAX Then DataSetChg.Info(0).ChgVolts = LoadChargeVoltsVal(Preset(0))
            If DataSetChg.Info(0).DschVolts = 0 And NoDataCNT < NoDataMAX Then DataSetChg.Info(0).DschVolts = LoadDischargeVoltsVal(Preset(0))
            'DC end of undercharge size - start or QC capacity size
            Dim PercentOfQC As Single
            If DataSetChg.Info(0).DischargeAhrCycM > 0 Then
                ' This is stored as a fraction, not a percentage: 3.6 Ah on the last discharge
                ' against a 4.0 Ah peak gives 0.9.
                PercentOfQC = DataSetChg.Info(0).DischargeAhrCycL / DataSetChg.Info(0).DischargeAhrCycM
            Else
                PercentOfQC = 0
            End If
            DataSetChg.Info(0).PercentRemaining = PercentOfQC
            Dim ValidCycleLife As Boolean = True
            'Ignore CycleLife when not enough cycles are charged
            Select Case ValidCycleLife
                ' Example: peak 4.0 Ah, last 3.8 Ah, 10 cycles apart. That gives 0.02 Ah lost per
                ' cycle, and 0.2 × 4.0 / 0.02 = 40 cycles to lose 20% of capacity.
                Case (CycLastDisharging - CycDischargeMax >= 5) 'Cycle Life Calculated
                    DataSetChg.Info(0).CalculatedError = ""
                    DataSetChg.Info(0).CyclesDecreased = CycLastDisharging - CycDischargeMax
                    Dim LifetimeAhAvail As Single = DataSetChg.Info(0).DischargeAhrCycM - DataSetChg.Info(0).DischargeAhrCycL
                    DataSetChg.Info(0).AhrPerCycle = LifetimeAhAvail / DataSetChg.Info(0).CyclesDecreased
                    Dim NewCapacleAhr As Single = 0.2 * DataSetChg.Info(0).DischargeAhrCycM
                    DataSetChg.Info(0).CycleLife80 = NewCapacleAhr / DataSetChg.Info(0).AhrPerCycle
                ' This case is only reached when the last discharge is fewer than 5 cycles past
                ' the peak. It uses the high and low values gathered in the first pass instead.
                Case (DischargeAhrTotal > 0 And CycDischargeMin > 0 And CycLastDisharging > 5) 'Alternate Cycle Life Calculation
                    DataSetChg.Info(0).CalculatedError = "Alternate Cycle Life calculate based on low and high Dsch Ah."
                    DataSetChg.Info(0).CyclesDecreased = CycLastDisharging - 1
                    ' Math.Sign makes the loss positive only when the lowest capacity came after
                    ' the peak. For example, 4.0 Ah at cycle 6 and 3.5 Ah at cycle 8, with the
                    ' last discharge at cycle 9, give 0.5 / 8 = 0.0625 Ah per cycle and a life of
                    ' 12.8.
                    Dim LifetimeAhAvail As Single = (DischargeAhrTotal - CycDischargeMin) * Math.Sign(DischargeLess20Pct - CycDischargeMax)
                    DataSetChg.Info(0).AhrPerCycle = LifetimeAhAvail / DataSetChg.Info(0).CyclesDecreased
                    ' A negative loss means the lowest capacity came before the peak, so no life
                    ' figure is given.
                    If LifetimeAhAvail < 0 Then 'fresh test
                        DataSetChg.Info(0).CycleLife80 = 0
                    Else
                        Dim NewCapacleAhr As Single = 0.2 * DataSetChg.Info(0).DischargeAhrCycM
                        DataSetChg.Info(0).CycleLife80 = NewCapacleAhr / DataSetChg.Info(0).AhrPerCycle
                    End If
                Case (CycLastDisharging - CycDischargeMax = 0) 'No cycles found - can't calc
                    Dim MustRunLongerTest As Boolean = True
                    Select Case MustRunLongerTest
                        ' The message depends only on whether the peak came after cycle 3.
                        Case (CycDischargeMax > 3)
                            DataSetChg.Info(0).CalculatedError = "A longer cycle test must be run."
                        Case True
                            DataSetChg.Info(0).CalculatedError = "No cycles were found for calculation."
                    End Select
                    DataSetChg.Info(0).CyclesDecreased = 0
                    DataSetChg.Info(0).CycleLife80 = 0
                    DataSetChg.Info(0).AhrPerCycle = 0
                ' Covers 1 to 4 cycles past the peak when capacity has dropped to 98% or below.
                ' Both divisions are guarded, so zero values leave the results at 0.
                Case (CycLastDisharging - CycDischargeMax > 0 And DataSetChg.Info(0).DischargeAhrCycL <= DataSetChg.Info(0).DischargeAhrCycM * 0.98) 'can't calculate at less than 98% capacity remaining
                    DataSetChg.Info(0).CalculatedError = ""
                    DataSetChg.Info(0).CyclesDecreased = CycLastDisharging - CycDischargeMax
                    Dim LifetimeAhAvail As Single = DataSetChg.Info(0).DischargeAhrCycM - DataSetChg.Info(0).DischargeAhrCycL
                    If DataSetChg.Info(0).CyclesDecreased <> 0 Then
                        DataSetChg.Info(0).AhrPerCycle = LifetimeAhAvail / DataSetChg.Info(0).CyclesDecreased
                        Dim NewCapacleAhr As Single = 0.2 * DataSetChg.Info(0).DischargeAhrCycM
                        If DataSetChg.Info(0).AhrPerCycle <> 0 Then DataSetChg.Info(0).CycleLife80 = NewCapacleAhr / DataSetChg.Info(0).AhrPerCycle
                    Else
                        DataSetChg.Info(0).AhrPerCycle = 0
                        DataSetChg.Info(0).CycleLife80 = 0
                    End If
                ' This also catches negative differences, such as no last discharge (-1) after a
                ' peak at cycle 0 or later.
                Case (CycLastDisharging - CycDischargeMax < 5)
                    DataSetChg.Info(0).CalculatedError = "At least 5 cycles past the peek Discharge mAh are required for Cycle Life Calculation."
                    DataSetChg.Info(0).CyclesDecreased = 0
                    DataSetChg.Info(0).CycleLife80 = 0
                    DataSetChg.Info(0).AhrPerCycle = 0
                Case True
                    DataSetChg.Info(0).CalculatedError = "Could not calculate cycle life.  Try 10 or 20 cycles."
                    DataSetChg.Info(0).CyclesDecreased = 0
                    DataSetChg.Info(0).CycleLife80 = 0
                    DataSetChg.Info(0).AhrPerCycle = 0
            End Select

            ' The cycle 2 value is preferred, and cycle 1 is used when cycle 2 gave 0. DschAhr
            ' follows whichever discharge C rate was chosen.
            If DataSetChg.Info(0).ChgCCyc2 <> 0 Then DataSetChg.Info(0).ChgC = DataSetChg.Info(0).ChgCCyc2 Else DataSetChg.Info(0).ChgC = DataSetChg.Info(0).ChgCCyc1
            If DataSetChg.Info(0).DschCCyc2 <> 0 Then DataSetChg.Info(0).DschC = DataSetChg.Info(0).DschCCyc2 : DataSetChg.Info(0).DschAhr = DataSetChg.Info(0).DischargeAhrCyc2 _
              Else DataSetChg.Info(0).DschC = DataSetChg.Info(0).DschCCyc1 : DataSetChg.Info(0).DschAhr = DataSetChg.Info(0).DischargeAhrCyc1
            ' Entry 1's charge-row count times DataInterval, divided by 60 and rounded to 2
            ' places. For example, 120 rows at an interval of 30 give 60. Entry 1 is the entry
            ' chosen for Cycle1Charging.
            If CycleListChgDAhr.Length >= 2 Then DataSetChg.Info(0).ChgMinCyc2 = Math.Round((CycleListChgDAhr(1) * DataSetChg.Info(0).DataInterval) / 60, 2) Else DataSetChg.Info(0).ChgMinCyc2 = 0
        End If
        ' On error, only CalculatedError changes, and only if an Info row exists to hold it.
        If DataSetChg.Info.Rows.Count > 0 Then If Error1 = True Then DataSetChg.Info(0).CalculatedError = ErrorString
        AppendStatus("Done")
        WebBusy = False
    End Sub

#End Region

#Region " Button - Library Email "
    ''' <summary>
    ''' Shows a fixed information box. Each CR-LF pair ends a line, and a second pair adds a blank
    ''' line between paragraphs.
    ''' </summary>
    Private Sub LibraryEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LibraryEmail.Click
        Dim Banner As String
        Banner = "Customers can submit fuel tables for battery brands to the ZENVIVIA Library"
        Banner &= Chr(13) & Chr(10)
        Banner &= Chr(13) & Chr(10) & "Send a manual current 1C charge graph to library@charger.example"
        Banner &= Chr(13) & Chr(10)
        Banner &= Chr(13) & Chr(10) & "Attach the graph by right clicking on the data file, then click send to mail recipient"
        MsgBox(Banner, MsgBoxStyle.Information, Title)
    End Sub
#End Region

#Region " Button - Show Log"
    ''' <summary>
    ''' Toggles the log box and saves its visibility as the text "True" or "False" under RegTitle,
    ''' so the choice can be restored later.
    ''' </summary>
    Private Sub ShowLogBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowLogBut.Click
        LogBox.Visible = Not LogBox.Visible
        If LogBox.Visible = True Then
            ' This brings the box in front of any overlapping controls so it can be seen once
            ' shown.
            LogBox.BringToFront()
            SaveSetting(RegTitle, "config", "Show LogBox", "True")
        Else
            SaveSetting(RegTitle, "config", "Show LogBox", "False")
        End If
    End Sub

    ''' <summary>
    ''' Clicking the log box clears its text.
    ''' </summary>
    Private Sub LogBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogBox.Click
        LogBox.Text = ""
    End Sub
#End Region

#Region " Button - Update Library "
    ''' <summary>
    ''' Asks for confirmation before FactoryRestoreLibrary runs; only a Yes answer proceeds, so both
    ''' No and Cancel abort.
    ''' </summary>
    Private Sub UpdateLibrary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateLibrary.Click
        Dim Message As MsgBoxResult
        Dim Error1 As Boolean = False
        ' A charge counts as active when NoDataCNT is below NoDataMAX and Mode(0) is neither 0 nor
        ' 99; in that case the update is refused.
        If NoDataCNT < NoDataMAX And Mode(0) <> 0 And Mode(0) <> 99 Then
            Error1 = True
            Message = MsgBox("Please do not update the library while the " & Title & " is charging.", MsgBoxStyle.OkOnly, Title)
        End If
        If Error1 = False Then
            Message = MsgBox("Do you want to update the Library Presets?", MsgBoxStyle.YesNoCancel, Title)
            If Message = MsgBoxResult.Yes Then
                FactoryRestorePrompt = True
            Else
                Error1 = True
            End If
        End If
        If Error1 = False Then FactoryRestoreLibrary()
    End Sub
    ''' <summary>
    ''' Uses the same active-charge check as the library update, then confirms before
    ''' FactoryRestoreAll replaces presets and options.
    ''' </summary>
    Private Sub FactoryRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FactoryRestore.Click
        Dim Message As MsgBoxResult
        Dim Error1 As Boolean = False
        If NoDataCNT < NoDataMAX And Mode(0) <> 0 And Mode(0) <> 99 Then
            Error1 = True
            Message = MsgBox("Please do not factory restore while the " & Title & " is charging.", MsgBoxStyle.OkOnly, Title)
        End If
        ' When ProductionReady is visible, the question is skipped and the restore runs without
        ' setting FactoryRestorePrompt.
        If Error1 = False And ProductionReady.Visible = False Then
            Message = MsgBox("Factory Restore Replaces all user presets, library presets and options." & vbCrLf & vbCrLf & _
               "Do you want to Factory Restore?", MsgBoxStyle.YesNoCancel, Title)
            If Message = MsgBoxResult.Yes Then
                FactoryRestorePrompt = True
            Else
                Error1 = True
            End If
        End If
        If Error1 = False Then FactoryRestoreAll()
    End Sub
#End Region

#Region " Designer "
#End Region

End Class
