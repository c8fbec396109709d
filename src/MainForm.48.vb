Partial Public Class MainForm
    Inherits Form


    Public Sub CheckSafetyFirst(ByVal EPNum As Short)
        ' check that all the safety screens are at the top of the screen list
        ' the screen numbers on the screen show list are multiplied by 3
        ' and the safety screens are assumed to be 0,1,2,.... Num_of_safety_screens+1
        Dim NonSafetyFound As Boolean = False
        Dim WasSafety As Boolean = False
        For i As Short = 0 To 11
            WasSafety = IsSafetyScreen(LoadScreenVal(EPNum, i) * 3)
            ' A safety screen found after any non-safety screen breaks the rule, so a single
            ' non-safety screen at the end of the list is accepted.
            If NonSafetyFound And WasSafety Then
                ERR2("All safety screens must be at the top of the screen list.", ScreenControl(i))
                Exit Sub    ' only report one error
            End If
            ' The flag is set after the test, so the first non-safety screen is not itself
            ' reported.
            If Not WasSafety Then NonSafetyFound = True
        Next
    End Sub

    ''' <summary>
    ''' Returns Nothing for any number outside 0 to 11.
    ''' </summary>
    Function ScreenControl(ByVal ScreenNum As Short) As Control
        Select Case ScreenNum
            Case 0
                ScreenControl = Screen0HideList
            Case 1
                ScreenControl = Screen1HideList
            Case 2
                ScreenControl = Screen2HideList
            Case 3
                ScreenControl = Screen3HideList
            Case 4
                ScreenControl = Screen4HideList
            Case 5
                ScreenControl = Screen5HideList
            Case 6
                ScreenControl = Screen6HideList
            Case 7
                ScreenControl = Screen7HideList
            Case 8
                ScreenControl = Screen8HideList
            Case 9
                ScreenControl = Screen9HideList
            Case 10
                ScreenControl = Screen10HideList
            Case 11
                ScreenControl = Screen11HideList
        End Select
    End Function


    '                    ******* NOTE *******
    ' the final corrections for OCV bump and damp are done in EPX and BMS50000
    ' if these values are changed in FENVOVO they must also be changed in EPX and BMS50000

    Public Sub CheckFuelErrors(ByVal EPNum As Short)
        If LoadUseFuelVal(EPNum) = 1 Then   'Value of 1 forces fuel based
            If LoadAutoAmpsModeVal(EPNum) <> 0 Then ERR("should be set to Fuel Based", AutoAmpsModeList, AutoAmpsModeLabel)
            ' Unlike the screen check, every failing field here gets its own message; nothing
            ' stops after the first error.
            Dim Val As Single = LoadStartAutoAmpsVal(EPNum)
            If Val = 0 Then ERR("should be geater than zero", StartAutoAmpsList, StartAutoAmpsLabel)
            Dim MaxAmpsVal As Single = LoadMaxAmpsVal(EPNum)
            ' A value equal to the Max Allowed Charge amps passes; only a larger value is flagged.
            If Val > MaxAmpsVal Then ERR("should be less than the Max Allowed Charge amps", StartAutoAmpsList, StartAutoAmpsLabel)
            Val = LoadMaxAutoAmpsVal(EPNum)
            If Val = 0 Then ERR("should be greater than zero", MaxAutoAmpsList, MaxAutoAmpsLabel)
            If Val > MaxAmpsVal Then ERR("should be less than the Max Allowed Charge amps", MaxAutoAmpsList, MaxAutoAmpsLabel)
            Val = LoadChgOffsetVal(EPNum)
            ' CVTimeout5Val is 2 * 60 = 120, the same as the 120mV limit in the message.
            If Val > CVTimeout5Val Then ERR("should be <= 120mV", ChgOffsetList, ChgOffsetLabel)
            If Val < 1 Then ERR("should be >= 1mV", ChgOffsetList, ChgOffsetLabel)
            Dim MaxCellVoltageVal As Single = LoadCellOverVoltageVal(EPNum)
            ' Starting at 0 means every entry, the first included, must be strictly greater than
            ' the one before it.
            Dim LastVal As Single = 0
            ' Reads the 11 table entries at 0, 10, ... 100.
            For Cell As Short = 0 To 100 Step 10
                Val = LoadFuelTableVal(EPNum, Cell)
                If Val = 0 Then
                    ERR2("One of the Fuel Table voltages is zero", FuelTable0List)
                    ' Setting Cell to 100 makes Next step it to 110, so the loop ends and only the
                    ' first table error is shown.
                    Cell = 100
                ElseIf Val <= LastVal Then
                    ERR2("The Fuel Table voltages are not accending", FuelTable0List)
                    Cell = 100
                ElseIf Val > MaxCellVoltageVal Then
                    ERR2("The Fuel Table voltage is greater than the Cell Overvotage value in the Safety Tab", FuelTable0List)
                    Cell = 100
                End If
                LastVal = Val
            Next
            ' this code is from the EPX BMS50000.asm to keep the bump offset from
            ' getting within 10% of between the full and empty voltages
            Dim vfl As Single = LoadFuelTableVal(EPNum, 100)
            Dim vfh As Single = LoadFuelTableVal(EPNum, 90)
            ' For example, an offset of 50mV gives 0.05 volts.
            Dim bcor As Single = LoadChgOffsetVal(EPNum) / 1000.0F ' mv -> volts
        End If
    End Sub


End Class
