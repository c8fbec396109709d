Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Private variables

#Region "Global Variables"
    'Public variables
    ''' <summary>
    ''' Any loader or saver that meets an unknown value writes its message here. Each write
    ''' overwrites the last, and no code in this class resets it.
    ''' </summary>
    Private PresetErrorText As String                       'Contains preset error string for user feedback

    'Other
    Const Frequency0Str As String = "125 Khz"
    Const Frequency1Str As String = "62.5 Khz"
    Const Frequency2Str As String = "31.25 Khz"
    Const BalanceMode0Str As String = "No Balancing"
    Const BalanceMode1Str As String = "Proportional"
    Const BalanceMode2Str As String = "Digital ON/OFF"
    Const Cycles5Str As String = "10 (Cycle Life Test)"
    Const Cycles6Str As String = "20 (Cycle Life Test)"
    Const Cycles7Str As String = "Infinite"
    ''' <summary>
    ''' Three-character labels for LoadCyclesText2, in raw code order 0 to 7.
    ''' </summary>
    Const Cycles0Str2 As String = "0Cy"
    Const Cycles1Str2 As String = "1Cy"
    Const Cycles2Str2 As String = "2Cy"
    Const Cycles3Str2 As String = "3Cy"
    Const Cycles4Str2 As String = "5Cy"
    Const Cycles5Str2 As String = "10y"
    Const Cycles6Str2 As String = "20y"
    Const Cycles7Str2 As String = "Inf"
    Const MaxAutoChgRate0Str As String = "No Auto Charge"

#End Region

#Region "Dimensions and Properties - Shared"
    'Current preset values

    'PresetData contains preset data in memory

#End Region

    Public Sub SaveAutoChgRate(ByVal PNum As Short, ByVal Str As String, ByVal None As Boolean)
        'Change Auto Charge Rate value within binary data
        Dim Bin(16) As Boolean
        Dim Bit As Short, Mask As Short, Row As Short
        Dim X As Integer

        Select Case True
            ' None is tested first, so it forces 0 whatever Str holds.
            Case None
                X = 0
            Case Str = "0.0C"
                X = 0
            Case True
                ' Dividing by 1 yields a Double, which rounds to the nearest Integer on
                ' assignment, halves to even.
                X = RVal(Trim(Str)) / 1
        End Select

        'Get binary equivalent
        Bin = Inttobin(X)

        'Fill data with values + include bits selected by mask
        Row = 0 + PStart(PNum)
        Mask = 0
        ' Only the low four bits of X land in columns 12 to 15, so a value of 16 or more keeps
        ' just its low four bits.
        For Bit = 12 To 15
            PresetData(Row, Bit) = Bin(Mask)
            Mask += 1
        Next
    End Sub

    ''' <summary>
    ''' Builds one list: whole C rates from 1.0C up to the preset's max auto rate, then currents
    ''' from 10mA up to the preset's max amps. SaveChargeAmps tells the entries apart by their C and
    ''' mA markers, so the format strings here must keep them.
    ''' </summary>
    Public Function LoadChargeAmpsRange(ByVal PNum As Short) As String()
        'Returns array of charge amps indexed from 0->n
        Dim AutoChgMax As Single, CurrentMax As Single, FirstIndex As Short, Index As Short
        Dim Str(0) As String
        Dim Amps As Single = 1

        'Get current max for preset
        AutoChgMax = LoadMaxAutoChgRateVal(PNum)

        'Auto charge load for specific cells
        FirstIndex = 0
        ' Amps starts at 1, so 0.0C is never listed. A max auto rate of 0 adds no C entries, and
        ' the 0.0001 margin keeps the entry equal to the max.
        For Index = 1 To 16
            If Amps >= (-0.0001) And Amps <= (AutoChgMax + 0.0001) Then
                ReDim Preserve Str(FirstIndex)
                Str(FirstIndex) = Format(Amps, "0.0C")
                FirstIndex += 1
            End If
            Amps += 1
        Next

        'Get max amps for preset
        Amps = 0
        CurrentMax = LoadMaxAmpsVal(PNum)
        ' Raising the max to 1 keeps the current list from stopping below 1.00A.
        If CurrentMax < 1 Then CurrentMax = 1

        'Regular charge load
        For Index = 1 To 2048
            ' The lower bound sits just under 0.01 so the 10mA step survives rounding in the
            ' summed Single. The 0 and 5mA steps fail the test, so this list starts at 10mA.
            If Amps >= 0.009899999776482583 And Amps <= (CurrentMax + 0.0001) Then
                ReDim Preserve Str(FirstIndex)
                ' The bound is 0.99999 rather than 1, so a sum a hair under 1.0 still switches to
                ' A text and 50mA steps.
                If Amps >= (0.99999) Then
                    Str(FirstIndex) = Format(Amps, "0.00A")
                Else
                    Str(FirstIndex) = Format(Amps * 1000.0F, "0mA")
                End If
                FirstIndex += 1
            End If

            'Increment by 5mA below 1A - by 50mA after
            If Amps >= (0.99999) Then
                Amps += 0.05!
            Else
                Amps += 0.005!
            End If
        Next
        Return Str
    End Function

    Public Function LoadChargeAmpsText() As String
        'Returns mA or C when auto charge rate is on
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim Amps As Single
        Row = 16 + PStart(PresetSelected)
        LoadChargeAmpsText = ""

        'If autochg then load the auto chg rate
        If LoadAutoChgRateVal(PresetSelected) <> 0 Then
            LoadChargeAmpsText = LoadAutoChgRateText()
            Exit Function
        End If

        'Load charge amps from this preset
        Mask = 0
        Amps = 0
        For Bit = 4 To 14
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test Then
                Amps = Amps + 2 ^ Mask
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        'Need to check to see if we can convert amps to AutoChargeRate
        Test = True
        ' Raw codes below 200 are 5mA steps shown in mA, so 50 shows as 250mA. Codes 200 and up
        ' are 1.00A plus 50mA per step above 200, so 230 shows as 2.50A. The save routines use the
        ' same split.
        Select Case True
            Case Amps < 200
                'X * .005A
                Amps = ((Amps - 0.0F) * 0.005F)
                LoadChargeAmpsText = Format(Amps * 1000.0F, "0mA")

            Case True
                'X * 50mA
                Amps = (1.0F + ((Amps - 200.0F) * 0.05F))
                LoadChargeAmpsText = Format(Amps, "0.00A")
        End Select
    End Function

    ''' <summary>
    ''' Returns milliamps: raw 50 gives 250 and raw 230 gives 2500. SaveChargeAmpsVal takes amps, so
    ''' divide by 1000 before saving a value read here.
    ''' </summary>
    Public Function LoadChargeAmpsVal(ByVal PNum As Short) As Single
        'Returns Amps as single value
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim Amps As Single
        Row = 16 + PStart(PNum)

        'Load charge amps from this preset
        Mask = 0
        Amps = 0
        For Bit = 4 To 14
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test Then
                Amps = Amps + 2 ^ Mask
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        'Need to check to see if we can convert amps to mA
        Test = True
        Select Case True
            Case Amps < 200
                'X * .005A in mA
                Amps = ((Amps - 0.0F) * 0.005F) * 1000.0F

            Case True
                'X * 50mA in mA
                Amps = 1000.0F + ((Amps - 200.0F) * 0.05F) * 1000.0F
        End Select
        Return Amps
    End Function

    ''' <summary>
    ''' Amps is in amps. Up to 1.0A the code is Amps / 0.005, so 0.25 gives 50 and exactly 1.0 gives
    ''' 200, the same code the upper branch would give. Above 1.0A the code is 200 + (Amps - 1) /
    ''' 0.05, so 2.5 gives 230.
    ''' </summary>
    Public Sub SaveChargeAmpsVal(ByVal PNum As Short, ByVal Amps As Single)
        'Changes charge amps to different value during runtime
        Dim Bin(16) As Boolean
        Dim Bit As Short, Mask As Short, Row As Short
        Dim X As Integer

        'Select amps value
        If (Amps <= 1.0!) Then
            'Value of 200 = 1000mA
            X = (Amps / 0.005!)
        Else
            'Value of 1.0A = 200
            X = 200 + ((Amps - 1.0!) / 0.05!)
        End If

        'Get binary equivalent
        Bin = Inttobin(X)

        'Fill data with values + include bits selected by mask
        Row = 16 + PStart(PNum)
        Mask = 0
        ' Eleven columns hold codes 0 to 2047. Only Bin(0) to Bin(10) are written, so any higher
        ' bits of X are dropped.
        For Bit = 4 To 14
            PresetData(Row, Bit) = Bin(Mask)
            Mask += 1
        Next
    End Sub

    Public Sub SaveChargeAmps(ByVal Str As String)
        'Changes charge amps to different value
        Dim Bin(16) As Boolean
        Dim Bit As Short, Mask As Short, Row As Short
        Dim X As Integer

        'Select amps value
        Select Case True
            ' Order matters. Any text containing C, in either case, is taken as a C rate before
            ' the mA and A tests. X stays 0 on this path, so the amps bits below are cleared. The
            ' mA and A paths clear the auto rate instead, so at most one of the two is nonzero.
            Case InStr(Str, "C", CompareMethod.Text) > 0
                'Save charge amps based on charge rate
                SaveAutoChgRate(PresetSelected, Str, False)

            Case InStr(Str, "mA", CompareMethod.Text) > 0
                'Amps less than 1000.0mA
                X = ((RVal(Trim(Str))) / 1000.0!) / 0.005!
                SaveAutoChgRate(PresetSelected, "", True)

            Case True
                'Amps greater than 1000.0mA
                X = 200 + ((RVal(Trim(Str)) - 1.0!) / 0.05!)
                SaveAutoChgRate(PresetSelected, "", True)
        End Select

        'Get binary equivalent
        Bin = Inttobin(X)

        'Fill data with values + include bits selected by mask
        Row = 16 + PStart(PresetSelected)
        Mask = 0
        For Bit = 4 To 14
            PresetData(Row, Bit) = Bin(Mask)
            Mask += 1
        Next
    End Sub

    ''' <summary>
    ''' List position equals the stored two-bit code. SaveFrequency matches these exact strings, so
    ''' a picked item saves back to the same code.
    ''' </summary>
    Public Function LoadFrequencyRange() As String()
        'Returns array of strings of frequencies
        Dim Str(2) As String

        'Load frequencies
        Str(0) = Frequency0Str
        Str(1) = Frequency1Str
        Str(2) = Frequency2Str

        Return Str
    End Function

    ''' <summary>
    ''' Two bits allow code 3, which has no entry in LoadFrequencyRange.
    ''' </summary>
    Public Function LoadFrequencyVal(ByVal PNum As Short) As Integer
        'Gets the frequency index value 0->2
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Integer

        'Set current position cursor on screen for selected preset
        Row = 41 + PStart(PNum)

        'Load frequency
        Mask = 0
        X = 0
        For Bit = 14 To 15
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        Return X '0->2 indexed
    End Function

    Public Function LoadFrequencyText() As String
        'Returns detailed frequency for selected preset as a string
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Single

        'Set current position cursor on screen for selected preset
        Row = 41 + PStart(PresetSelected)
        LoadFrequencyText = ""

        'Load frequency
        Mask = 0
        X = 0
        For Bit = 14 To 15
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        Select Case True
            Case X = 0
                LoadFrequencyText = Frequency0Str
            Case X = 1
                LoadFrequencyText = Frequency1Str
            Case X = 2
                LoadFrequencyText = Frequency2Str
            Case True
                LoadFrequencyText = "Unknown"
                PresetErrorText = "Unknown Frequency"
        End Select
    End Function

    Public Sub SaveFrequency(ByVal Str As String)
        'Change frequency
        Dim Bin(16) As Boolean
        Dim Bit As Short, Mask As Short, Row As Short
        Dim X As Integer

        Select Case True
            Case Str = Frequency0Str
                X = 0
            Case Str = Frequency1Str
                X = 1
            Case Str = Frequency2Str
                X = 2
            ' An unrecognised string stores code 0 and sets PresetErrorText.
            Case True
                X = 0
                PresetErrorText = "Unknown Frequency"
        End Select

        'Get binary equivalent
        Bin = Inttobin(X)

        'Fill data with values + include bits selected by mask
        Row = 41 + PStart(PresetSelected)
        Mask = 0
        ' Row 41 also holds the balance mode in columns 10 to 13; only columns 14 and 15 are
        ' written here.
        For Bit = 14 To 15
            PresetData(Row, Bit) = Bin(Mask)
            Mask += 1
        Next
    End Sub

    Public Function LoadInc5mARange() As String()
        'Returns array of strings of 5mA adds
        Dim Str(1) As String

        'Load 5mA
        Str(0) = "No"
        Str(1) = "Yes"

        Return Str
    End Function

    Public Function LoadInc5mAVal(ByVal PNum As Short) As Integer
        'Returns 5mA format
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Integer

        'Set current position cursor on screen for selected preset
        Row = 47 + PStart(PNum)

        'Load 5mA
        Mask = 0
        X = 0
        For Bit = 14 To 14
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        Return X
    End Function

    Public Function LoadInc5mAText() As String
        'Returns 5mA as string "Yes/No"
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Single

        'Set current position cursor on screen for selected preset
        Row = 47 + PStart(PresetSelected)
        LoadInc5mAText = ""

        'Load 5mA
        Mask = 0
        X = 0
        For Bit = 14 To 14
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        Select Case True
            Case X = 0
                LoadInc5mAText = "No"
            Case X = 1
                LoadInc5mAText = "Yes"
            Case True
                LoadInc5mAText = "Unknown"
                PresetErrorText = "Unknown Increment 5mA"
        End Select
    End Function

    Public Sub SaveInc5mA(ByVal Str As String)
        'Changes 5mA to different value
        Dim Bin(16) As Boolean
        Dim Bit As Short, Mask As Short, Row As Short
        Dim X As Integer

        'Select 5mA value
        Select Case True
            Case Str = "No"
                X = 0
            Case Str = "Yes"
                X = 1
            Case True
                X = 0
                PresetErrorText = "Unknown Increment 5mA"
        End Select

        'Get binary equivalent
        Bin = Inttobin(X)

        'Fill data with values + include bits selected by mask
        Row = 47 + PStart(PresetSelected)
        Mask = 0
        ' Row 47 also holds the hide-empty flag in column 15; only column 14 is written here.
        For Bit = 14 To 14
            PresetData(Row, Bit) = Bin(Mask)
            Mask += 1
        Next
    End Sub

    Public Function LoadAdd8mVRange() As String()
        'Returns array of strings of auto adds
        Dim Str(1) As String

        'Load add 8mV
        Str(0) = "No"
        Str(1) = "Yes"

        Return Str
    End Function

    Public Function LoadAdd8mVVal(ByVal PNum As Short) As Integer
        'Returns add 8mV format
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Integer

        'Set current position cursor on screen for selected preset
        Row = 23 + PStart(PNum)

        'Load add 8mV
        Mask = 0
        X = 0
        For Bit = 13 To 13
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        Return X
    End Function

    Public Function LoadAdd8mVText() As String
        'Returns add 8mV as string "Yes/No"
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Single

        'Set current position cursor on screen for selected preset
        Row = 23 + PStart(PresetSelected)
        LoadAdd8mVText = ""

        'Load add 8mV
        Mask = 0
        X = 0
        For Bit = 13 To 13
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        Select Case True
            Case X = 0
                LoadAdd8mVText = "No"
            Case X = 1
                LoadAdd8mVText = "Yes"
            Case True
                LoadAdd8mVText = "Unknown"
                PresetErrorText = "Unknown Add 8mV"
        End Select
    End Function

    Public Sub SaveAdd8mV(ByVal Str As String)
        'Changes add 8mV to different value
        Dim Bin(16) As Boolean
        Dim Bit As Short, Mask As Short, Row As Short
        Dim X As Integer

        'Select add 8mV value
        Select Case True
            Case Str = "No"
                X = 0
            Case Str = "Yes"
                X = 1
            Case True
                X = 0
                PresetErrorText = "Unknown Add 8mV"
        End Select

        'Get binary equivalent
        Bin = Inttobin(X)

        'Fill data with values + include bits selected by mask
        Row = 23 + PStart(PresetSelected)
        Mask = 0
        For Bit = 13 To 13
            PresetData(Row, Bit) = Bin(Mask)
            Mask += 1
        Next
    End Sub

    Public Function LoadBalanceModeRange() As String()
        'Returns array of strings of Balance mode
        Dim Str(2) As String

        'Load Balance mode
        Str(0) = BalanceMode0Str
        Str(1) = BalanceMode1Str
        Str(2) = BalanceMode2Str

        Return Str
    End Function

    Public Function LoadBalanceModeText() As String
        'Returns Balance mode as string "No Balance/Proportional/Digital" or Unknown
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Single

        'Set current position cursor on screen for selected preset
        Row = 41 + PStart(PresetSelected)
        LoadBalanceModeText = ""

        'Load Balance mode
        Mask = 0
        X = 0
        For Bit = 10 To 13
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        Select Case True
            Case X = 0
                LoadBalanceModeText = BalanceMode0Str
            Case X = 1
                LoadBalanceModeText = BalanceMode1Str
            Case X = 2
                LoadBalanceModeText = BalanceMode2Str
            Case True
                LoadBalanceModeText = "Unknown"
                PresetErrorText = "Unknown Balance Mode"
        End Select
    End Function

    ''' <summary>
    ''' Four bits allow codes up to 15, though only 0 to 2 have list entries.
    ''' </summary>
    Public Function LoadBalanceModeVal(ByVal PNum As Short) As Integer
        'Returns Balance mode 0->2 index
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Integer

        'Set current position cursor on screen for selected preset
        Row = 41 + PStart(PNum)

        'Load Balance mode
        Mask = 0
        X = 0
        For Bit = 10 To 13
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next
        Return X '0->2
    End Function

    ''' <summary>
    ''' None is tested first and forces No Balancing whatever Str holds.
    ''' </summary>
    Public Sub SaveBalanceMode(ByVal Str As String, ByVal None As Boolean)
        'Changes balance mode to different value
        Dim Bin(16) As Boolean
        Dim Bit As Short, Mask As Short, Row As Short
        Dim X As Integer

        'Select balance mode value
        Select Case True
            Case None
                X = 0
            Case Str = BalanceMode0Str
                X = 0
            Case Str = BalanceMode1Str
                X = 1
            Case Str = BalanceMode2Str
                X = 2
            ' An unrecognised string stores 1, Proportional, where the other savers store 0.
            Case True
                X = 1
                PresetErrorText = "Unknown Balance Mode"
        End Select

        'Get binary equivalent
        Bin = Inttobin(X)

        'Fill data with values + include bits selected by mask
        Row = 41 + PStart(PresetSelected)
        Mask = 0
        ' Columns 14 and 15 of this row hold the frequency and are left untouched.
        For Bit = 10 To 13
            PresetData(Row, Bit) = Bin(Mask)
            Mask += 1
        Next
    End Sub

    Public Function LoadLockPresetRange() As String()
        'Returns array of strings of Lock Preset 
        Dim Str(1) As String

        'Load Lock Preset
        Str(0) = "No"
        Str(1) = "Yes"

        Return Str
    End Function

    Public Function LoadLockPresetText() As String
        'Returns Lock Preset as string "Yes/No" or Unknown
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Single

        'Set current position cursor on screen for selected preset
        Row = 49 + PStart(PresetSelected)
        LoadLockPresetText = ""

        'Load Lock Preset
        Mask = 0
        X = 0
        For Bit = 15 To 15
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        Select Case True
            Case X = 0
                LoadLockPresetText = "No"
            Case X = 1
                LoadLockPresetText = "Yes"
            Case True
                LoadLockPresetText = "Unknown"
                PresetErrorText = "Unknown Lock Preset"
        End Select
    End Function

    Public Function LoadLockPresetVal(ByVal PNum As Short) As Integer
        'Returns Lock Preset 0->1 indexed
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Integer

        'Set current position cursor on screen for selected preset
        Row = 49 + PStart(PNum)

        'Load Lock Preset
        Mask = 0
        X = 0
        For Bit = 15 To 15
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next
        Return X '0->1
    End Function

    Public Sub SaveLockPreset(ByVal Str As String)
        'Changes Lock preset to different value
        Dim Bin(16) As Boolean
        Dim Bit As Short, Mask As Short, Row As Short
        Dim X As Integer

        'Select Lock preset value
        Select Case True
            Case Str = "No"
                X = 0
            Case Str = "Yes"
                X = 1
            Case True
                X = 0
                PresetErrorText = "Unknown Lock Preset"
        End Select

        'Get binary equivalent
        Bin = Inttobin(X)

        'Fill data with values + include bits selected by mask
        Row = 49 + PStart(PresetSelected)
        Mask = 0
        For Bit = 15 To 15
            PresetData(Row, Bit) = Bin(Mask)
            Mask += 1
        Next
    End Sub

    Public Function LoadHideEmptyVal(ByVal PNum As Short) As Integer
        'Returns Hide empty cells
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Integer

        'Set current position cursor on screen for selected preset
        Row = 47 + PStart(PNum)

        'Load hide empty cells
        Mask = 0
        X = 0
        For Bit = 15 To 15
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        Return X
    End Function

    ''' <summary>
    ''' Only bit 0 of X is stored, so an even X clears the flag and an odd X sets it.
    ''' </summary>
    Public Sub SaveHideEmptyVal(ByVal PNum As Short, ByVal X As Integer)
        'Saves hide empty value
        Dim Bin(16) As Boolean

        'Get binary equivalent
        Bin = Inttobin(X)

        'Fill data with values + include bits selected by mask
        Dim Bit As Short, Mask As Short, Row As Short
        Row = 47 + PStart(PNum)
        Mask = 0
        ' Column 14 of this row holds the 5mA increment flag and is left untouched.
        For Bit = 15 To 15
            PresetData(Row, Bit) = Bin(Mask)
            Mask += 1
        Next
    End Sub

    Public Function LoadValidatedRange() As String()
        'Returns array of strings of validated status
        Dim Str(1) As String

        'Load validated status
        Str(0) = "No"
        Str(1) = "Yes"

        Return Str
    End Function

    ''' <summary>
    ''' Returns the raw code 0 to 3. Only 1 means validated, as in LoadValidatedText.
    ''' </summary>
    Public Function LoadValidatedVal(ByVal PNum As Short) As Integer
        'Returns Validation status
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Integer

        'Set current position cursor on screen for selected preset
        Row = 18 + PStart(PNum)

        'Load Validated
        Mask = 0
        X = 0
        For Bit = 14 To 15
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        Return X
    End Function

    ''' <summary>
    ''' Unlike the other Text loaders, this one takes PNum.
    ''' </summary>
    Public Function LoadValidatedText(ByVal PNum As Short) As String
        'Returns validated status
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Single

        'Set current position cursor on screen for selected preset
        Row = 18 + PStart(PNum)
        LoadValidatedText = ""

        'Load Validated
        Mask = 0
        X = 0
        For Bit = 14 To 15
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        'After validated load, we once again assign them to global modes
        Select Case True
            ' Only code 1 reads as Yes; codes 0, 2 and 3 all read No.
            Case X = 0
                LoadValidatedText = "No"
            Case X = 1
                LoadValidatedText = "Yes"
            Case X = 2
                LoadValidatedText = "No"
            Case X = 3
                LoadValidatedText = "No"
            Case True
                LoadValidatedText = "Unknown"
                PresetErrorText = "Unknown Validated"
        End Select
    End Function

    ''' <summary>
    ''' Writes 1 or 0 across both columns, so column 15 is always cleared. A False result also sets
    ''' PresetErrorText.
    ''' </summary>
    Public Sub SaveValidated(ByVal PNum As Short, ByVal Passed As Boolean)
        'Sets validation status
        Dim Bin(16) As Boolean
        Dim Bit As Short, Mask As Short, Row As Short
        Dim X As Integer

        'Select validation value
        Select Case True
            Case Passed
                'Passed validation
                X = 1

            Case True
                X = 0
                PresetErrorText = "Unknown Validated"
        End Select

        'Get binary equivalent
        Bin = Inttobin(X)

        'Fill data with values + include bits selected by mask
        Row = 18 + PStart(PNum)
        Mask = 0
        For Bit = 14 To 15
            PresetData(Row, Bit) = Bin(Mask)
            Mask += 1
        Next
    End Sub

    ''' <summary>
    ''' List position is the raw three-bit code that SaveCycles writes, so position 4 means five
    ''' cycles.
    ''' </summary>
    Public Function LoadCyclesRange() As String()
        'Returns array of strings of cycles
        Dim Str(7) As String

        'Load strings to array
        Str(0) = "None"
        Str(1) = "1"
        Str(2) = "2"
        Str(3) = "3"
        Str(4) = "5"
        Str(5) = Cycles5Str
        Str(6) = Cycles6Str
        Str(7) = Cycles7Str

        Return Str
    End Function

    Public Function LoadCyclesText() As String
        'Returns Cycles as string "0/1/2/5/10/20/Infinite" or Unknown
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Single

        'Set current position cursor on screen for selected preset
        Row = 44 + PStart(PresetSelected)
        LoadCyclesText = ""

        'Load cycles
        Mask = 0
        X = 0
        For Bit = 10 To 12
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        Select Case True
            Case X = 0
                LoadCyclesText = "None"
            Case X = 1
                LoadCyclesText = "1"
            Case X = 2
                LoadCyclesText = "2"
            Case X = 3
                LoadCyclesText = "3"
            Case X = 4
                LoadCyclesText = "5"
            Case X = 5
                LoadCyclesText = Cycles5Str
            Case X = 6
                LoadCyclesText = Cycles6Str
            Case X = 7
                LoadCyclesText = Cycles7Str
            Case True
                LoadCyclesText = "Unkown"
                PresetErrorText = "Unknown Cycles"
        End Select
    End Function

    ''' <summary>
    ''' Returns a cycle count, not the raw code: codes 4, 5 and 6 become 5, 10 and 20, while 0 to 3
    ''' and 7 (Infinite) pass through unchanged. Above 3 the result is not a LoadCyclesRange index.
    ''' </summary>
    Public Function LoadCyclesVal(ByVal PNum As Short) As Integer
        'Returns Cycles 0->7 indexed
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Integer

        'Set current position cursor on screen for selected preset
        Row = 44 + PStart(PNum)

        'Load Cycles
        Mask = 0
        X = 0
        For Bit = 10 To 12
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        'After Cycle load, we set them to the proper index so that value is same throughout the program
        Select Case True
            Case X = 6
                X = 20
            Case X = 5
                X = 10
            Case X = 4
                X = 5
        End Select

        Return X
    End Function

    ''' <summary>
    ''' Uses the same code mapping as LoadCyclesText, but for any PNum and with the three-character
    ''' Cycles*Str2 labels.
    ''' </summary>
    Public Function LoadCyclesText2(ByVal PNum As Short) As String
        'Returns Cycles as string "0/1/2/5/10/20/Infinite" or Unknown
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Single

        'Set current position cursor on screen for selected preset
        Row = 44 + PStart(PNum)
        LoadCyclesText2 = ""

        'Load cycles
        Mask = 0
        X = 0
        For Bit = 10 To 12
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        Select Case True
            Case X = 0
                LoadCyclesText2 = Cycles0Str2
            Case X = 1
                LoadCyclesText2 = Cycles1Str2
            Case X = 2
                LoadCyclesText2 = Cycles2Str2
            Case X = 3
                LoadCyclesText2 = Cycles3Str2
            Case X = 4
                LoadCyclesText2 = Cycles4Str2
            Case X = 5
                LoadCyclesText2 = Cycles5Str2
            Case X = 6
                LoadCyclesText2 = Cycles6Str2
            Case X = 7
                LoadCyclesText2 = Cycles7Str2
            Case True
                LoadCyclesText2 = "Unkn"
                PresetErrorText = "Unknown Cycles"
        End Select
    End Function

    ''' <summary>
    ''' X must be the raw code 0 to 7, not the count from LoadCyclesVal. Only the low three bits are
    ''' kept, so 10 would store code 2 and 20 would store code 4.
    ''' </summary>
    Public Sub SaveCyclesVal(ByVal PNum As Short, ByVal X As Integer)
        'Saves Cycles value
        Dim Bin(16) As Boolean

        'Get binary equivalent
        Bin = Inttobin(X)

        'Fill data with values + include bits selected by mask
        Dim Bit As Short, Mask As Short, Row As Short
        Row = 44 + PStart(PNum)
        Mask = 0
        For Bit = 10 To 12
            PresetData(Row, Bit) = Bin(Mask)
            Mask += 1
        Next
    End Sub

    Public Sub SaveCycles(ByVal Str As String, ByVal None As Boolean)
        'Changes Cycles to different value
        Dim Bin(16) As Boolean
        Dim Bit As Short, Mask As Short, Row As Short
        Dim X As Integer

        'Load Cycles automatically + labels
        Select Case True
            ' None is tested first and forces code 0.
            Case None
                X = 0
            Case Str = "None"
                X = 0
            Case Str = "1"
                X = 1
            Case Str = "2"
                X = 2
            Case Str = "3"
                X = 3
            Case Str = "5"
                X = 4
            Case Str = Cycles5Str
                X = 5
            Case Str = Cycles6Str
                X = 6
            Case Str = Cycles7Str
                X = 7
            Case True
                X = 0
                PresetErrorText = "Unknown Cycles"
        End Select

        'Get binary equivalent
        Bin = Inttobin(X)

        'Fill data with values + include bits selected by mask
        Row = 44 + PStart(PresetSelected)
        Mask = 0
        For Bit = 10 To 12
            PresetData(Row, Bit) = Bin(Mask)
            Mask += 1
        Next
    End Sub

    ''' <summary>
    ''' Position equals the stored C rate: 0 is the no-auto text, followed by 1.0C to 3.0C. The
    ''' field holds up to 15, but the list stops at 3.0C, so a stored rate above 3 has no entry.
    ''' </summary>
    Public Function LoadMaxAutoChgRateRange() As String()
        'Returns array of strings of max auto charge rate also sets max limit
        Dim FirstIndex As Short, Index As Short
        Dim Str(2) As String
        Dim Amps As Single

        'Auto charge load for specific cells
        Amps = 0
        FirstIndex = 0
        For Index = 1 To 16
            If Amps >= (-0.0001) And Amps <= (3.0 + 0.0001) Then
                ReDim Preserve Str(FirstIndex)
                If FirstIndex = 0 Then
                    Str(FirstIndex) = MaxAutoChgRate0Str
                Else
                    Str(FirstIndex) = Format(Amps, "0.0C")
                End If
                FirstIndex += 1
            End If
            Amps += 1
        Next
        Return Str
    End Function

    Public Function LoadMaxAutoChgRateText() As String
        'Returns max auto charging rate as C rate
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Single

        'Set current position cursor on screen for selected preset
        Row = 1 + PStart(PresetSelected)
        LoadMaxAutoChgRateText = ""

        'Load max auto rate
        Mask = 0
        X = 0
        For Bit = 10 To 13
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        'After max auto load, we once again assign them to global modes
        X = (X - 0.0F) * 1.0F
        ' The scaling above is one to one, so raw 2 shows as 2.0C and raw 0 shows the no-auto
        ' text.
        Test = (X = 0)
        If Test Then
            LoadMaxAutoChgRateText = MaxAutoChgRate0Str
        Else
            LoadMaxAutoChgRateText = Format(X, "0.0C")
        End If
    End Function

    ''' <summary>
    ''' Returns the raw code 0 to 15, which is the C rate itself. LoadChargeAmpsRange uses it as the
    ''' top C entry.
    ''' </summary>
    Public Function LoadMaxAutoChgRateVal(ByVal PNum As Short) As Single
        'Returns max auto charging rate as raw number
        Dim Row As Short, Test As Boolean, Bit As Short, Mask As Short
        Dim X As Single

        'Set current position cursor on screen for selected preset
        Row = 1 + PStart(PNum)

        'Load max auto rate
        Mask = 0
        X = 0
        For Bit = 10 To 13
            'Only add if bit has been set
            Test = PresetData(Row, Bit)
            If Test = True Then
                X = X + (2 ^ Mask)
            End If

            'Increment mask by factor of 2
            Mask = Mask + 1
        Next

        'After max auto load, we once again assign them to global modes
        X = (X - 0.0F) * 1.0F
        Return X
    End Function

End Class
