Partial Public Class DataSetChg
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Info2DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnStartDateTime As Global.System.Data.DataColumn
        
        Private columnSlaveNum As Global.System.Data.DataColumn
        
        Private columnPresetLCD As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnSinglePack As Global.System.Data.DataColumn
        
        Private columnUseNodes As Global.System.Data.DataColumn
        
        Private columnUseFuel As Global.System.Data.DataColumn
        
        Private columnGenerateFuel As Global.System.Data.DataColumn
        
        Private columnChemistry As Global.System.Data.DataColumn
        
        Private columnChgVolts As Global.System.Data.DataColumn
        
        Private columnDschVolts As Global.System.Data.DataColumn
        
        Private columnDschAhr As Global.System.Data.DataColumn
        
        Private columnChgC As Global.System.Data.DataColumn
        
        Private columnDschC As Global.System.Data.DataColumn
        
        Private columnCells As Global.System.Data.DataColumn
        
        Private columnPSLimit As Global.System.Data.DataColumn
        
        Private columnBananasConnected As Global.System.Data.DataColumn
        
        Private columnOptimizedFastCharge As Global.System.Data.DataColumn
        
        Private columnCRC32 As Global.System.Data.DataColumn
        
        Private columnCharger As Global.System.Data.DataColumn
        
        Private columnFirmware As Global.System.Data.DataColumn
        
        Private columnDataInterval As Global.System.Data.DataColumn
        
        Private columnNamePlateAhr As Global.System.Data.DataColumn
        
        Private columnChargeAhrCyc1 As Global.System.Data.DataColumn
        
        Private columnDischargeAhrCyc1 As Global.System.Data.DataColumn
        
        Private columnAvgChgVoltsCyc1 As Global.System.Data.DataColumn
        
        Private columnAvgChgAmpsCyc1 As Global.System.Data.DataColumn
        
        Private columnManualAmpsCyc1 As Global.System.Data.DataColumn
        
        Private columnAvgDschAmpsCyc1 As Global.System.Data.DataColumn
        
        Private columnAvgDschVoltsCyc1 As Global.System.Data.DataColumn
        
        Private columnAvgIRCyc1 As Global.System.Data.DataColumn
        
        Private columnChgCCyc1 As Global.System.Data.DataColumn
        
        Private columnDschCCyc1 As Global.System.Data.DataColumn
        
        Private columnChargeAhrCyc2 As Global.System.Data.DataColumn
        
        Private columnDischargeAhrCyc2 As Global.System.Data.DataColumn
        
        Private columnAvgChgVoltsCyc2 As Global.System.Data.DataColumn
        
        Private columnAvgChgAmpsCyc2 As Global.System.Data.DataColumn
        
        Private columnManualAmpsCyc2 As Global.System.Data.DataColumn
        
        Private columnAvgDschAmpsCyc2 As Global.System.Data.DataColumn
        
        Private columnAvgDschVoltsCyc2 As Global.System.Data.DataColumn
        
        Private columnAvgIRCyc2 As Global.System.Data.DataColumn
        
        Private columnChgCCyc2 As Global.System.Data.DataColumn
        
        Private columnChgMinCyc2 As Global.System.Data.DataColumn
        
        Private columnDschCCyc2 As Global.System.Data.DataColumn
        
        Private columnChargeAhrCycL As Global.System.Data.DataColumn
        
        Private columnDischargeAhrCycL As Global.System.Data.DataColumn
        
        Private columnAvgChgVoltsCycL As Global.System.Data.DataColumn
        
        Private columnAvgChgAmpsCycL As Global.System.Data.DataColumn
        
        Private columnManualAmpsCycL As Global.System.Data.DataColumn
        
        Private columnAvgDschAmpsCycL As Global.System.Data.DataColumn
        
        Private columnAvgDschVoltsCycL As Global.System.Data.DataColumn
        
        Private columnAvgIRCycL As Global.System.Data.DataColumn
        
        Private columnChgCCycL As Global.System.Data.DataColumn
        
        Private columnDschCCycL As Global.System.Data.DataColumn
        
        Private columnCycLast As Global.System.Data.DataColumn
        
        Private columnDischargeAhrCycM As Global.System.Data.DataColumn
        
        Private columnCycMax As Global.System.Data.DataColumn
        
        Private columnCyclesDecreased As Global.System.Data.DataColumn
        
        Private columnPercentRemaining As Global.System.Data.DataColumn
        
        Private columnAhrPerCycle As Global.System.Data.DataColumn
        
        Private columnCycleLife80 As Global.System.Data.DataColumn
        
        Private columnRowsCalculated As Global.System.Data.DataColumn
        
        Private columnCalculatedError As Global.System.Data.DataColumn
        
        Private columnPersetVer As Global.System.Data.DataColumn
        
        Private columnLCD1 As Global.System.Data.DataColumn
        
        Private columnLCD2 As Global.System.Data.DataColumn
        
        Private columnRatedCapacity As Global.System.Data.DataColumn
        
        Private columnCustomFuel As Global.System.Data.DataColumn
        
        Private columnPresetData As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Info2RowDeleted As Info2RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddInfo2Row(ByVal row As Info2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddInfo2Row( _
                    ByVal StartDateTime As Date,  _
                    ByVal SlaveNum As Short,  _
                    ByVal PresetLCD As String,  _
                    ByVal Notes As String,  _
                    ByVal SinglePack As Boolean,  _
                    ByVal UseNodes As Boolean,  _
                    ByVal UseFuel As Boolean,  _
                    ByVal GenerateFuel As Boolean,  _
                    ByVal Chemistry As Single,  _
                    ByVal ChgVolts As Single,  _
                    ByVal DschVolts As Single,  _
                    ByVal DschAhr As Single,  _
                    ByVal ChgC As Single,  _
                    ByVal DschC As Single,  _
                    ByVal Cells As Short,  _
                    ByVal PSLimit As Single,  _
                    ByVal BananasConnected As Boolean,  _
                    ByVal OptimizedFastCharge As Boolean,  _
                    ByVal CRC32 As Long,  _
                    ByVal Charger As String,  _
                    ByVal Firmware As Single,  _
                    ByVal DataInterval As Short,  _
                    ByVal NamePlateAhr As Single,  _
                    ByVal ChargeAhrCyc1 As Single,  _
                    ByVal DischargeAhrCyc1 As Single,  _
                    ByVal AvgChgVoltsCyc1 As Single,  _
                    ByVal AvgChgAmpsCyc1 As Single,  _
                    ByVal ManualAmpsCyc1 As Boolean,  _
                    ByVal AvgDschAmpsCyc1 As Single,  _
                    ByVal AvgDschVoltsCyc1 As Single,  _
                    ByVal AvgIRCyc1 As Single,  _
                    ByVal ChgCCyc1 As Single,  _
                    ByVal DschCCyc1 As Single,  _
                    ByVal ChargeAhrCyc2 As Single,  _
                    ByVal DischargeAhrCyc2 As Single,  _
                    ByVal AvgChgVoltsCyc2 As Single,  _
                    ByVal AvgChgAmpsCyc2 As Single,  _
                    ByVal ManualAmpsCyc2 As Boolean,  _
                    ByVal AvgDschAmpsCyc2 As Single,  _
                    ByVal AvgDschVoltsCyc2 As Single,  _
                    ByVal AvgIRCyc2 As Single,  _
                    ByVal ChgCCyc2 As Single,  _
                    ByVal ChgMinCyc2 As Single,  _
                    ByVal DschCCyc2 As Single,  _
                    ByVal ChargeAhrCycL As Single,  _
                    ByVal DischargeAhrCycL As Single,  _
                    ByVal AvgChgVoltsCycL As Single,  _
                    ByVal AvgChgAmpsCycL As Single,  _
                    ByVal ManualAmpsCycL As Boolean,  _
                    ByVal AvgDschAmpsCycL As Single,  _
                    ByVal AvgDschVoltsCycL As Single,  _
                    ByVal AvgIRCycL As Single,  _
                    ByVal ChgCCycL As Single,  _
                    ByVal DschCCycL As Single,  _
                    ByVal CycLast As Short,  _
                    ByVal DischargeAhrCycM As Single,  _
                    ByVal CycMax As Short,  _
                    ByVal CyclesDecreased As Short,  _
                    ByVal PercentRemaining As Single,  _
                    ByVal AhrPerCycle As Single,  _
                    ByVal CycleLife80 As Integer,  _
                    ByVal RowsCalculated As Integer,  _
                    ByVal CalculatedError As String,  _
                    ByVal PersetVer As Single,  _
                    ByVal LCD1 As String,  _
                    ByVal LCD2 As String,  _
                    ByVal RatedCapacity As String,  _
                    ByVal CustomFuel As Boolean,  _
                    ByVal PresetData() As Byte) As Info2Row
            Dim rowInfo2Row As Info2Row = CType(Me.NewRow,Info2Row)
            Dim columnValuesArray() As Object = New Object() {StartDateTime, SlaveNum, PresetLCD, Notes, SinglePack, UseNodes, UseFuel, GenerateFuel, Chemistry, ChgVolts, DschVolts, DschAhr, ChgC, DschC, Cells, PSLimit, BananasConnected, OptimizedFastCharge, CRC32, Charger, Firmware, DataInterval, NamePlateAhr, ChargeAhrCyc1, DischargeAhrCyc1, AvgChgVoltsCyc1, AvgChgAmpsCyc1, ManualAmpsCyc1, AvgDschAmpsCyc1, AvgDschVoltsCyc1, AvgIRCyc1, ChgCCyc1, DschCCyc1, ChargeAhrCyc2, DischargeAhrCyc2, AvgChgVoltsCyc2, AvgChgAmpsCyc2, ManualAmpsCyc2, AvgDschAmpsCyc2, AvgDschVoltsCyc2, AvgIRCyc2, ChgCCyc2, ChgMinCyc2, DschCCyc2, ChargeAhrCycL, DischargeAhrCycL, AvgChgVoltsCycL, AvgChgAmpsCycL, ManualAmpsCycL, AvgDschAmpsCycL, AvgDschVoltsCycL, AvgIRCycL, ChgCCycL, DschCCycL, CycLast, DischargeAhrCycM, CycMax, CyclesDecreased, PercentRemaining, AhrPerCycle, CycleLife80, RowsCalculated, CalculatedError, PersetVer, LCD1, LCD2, RatedCapacity, CustomFuel, PresetData}
            rowInfo2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowInfo2Row)
            Return rowInfo2Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Info2DataTable = CType(MyBase.Clone,Info2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Info2DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnStartDateTime = MyBase.Columns("StartDateTime")
            Me.columnSlaveNum = MyBase.Columns("SlaveNum")
            Me.columnPresetLCD = MyBase.Columns("PresetLCD")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnSinglePack = MyBase.Columns("SinglePack")
            Me.columnUseNodes = MyBase.Columns("UseNodes")
            Me.columnUseFuel = MyBase.Columns("UseFuel")
            Me.columnGenerateFuel = MyBase.Columns("GenerateFuel")
            Me.columnChemistry = MyBase.Columns("Chemistry")
            Me.columnChgVolts = MyBase.Columns("ChgVolts")
            Me.columnDschVolts = MyBase.Columns("DschVolts")
            Me.columnDschAhr = MyBase.Columns("DschAhr")
            Me.columnChgC = MyBase.Columns("ChgC")
            Me.columnDschC = MyBase.Columns("DschC")
            Me.columnCells = MyBase.Columns("Cells")
            Me.columnPSLimit = MyBase.Columns("PSLimit")
            Me.columnBananasConnected = MyBase.Columns("BananasConnected")
            Me.columnOptimizedFastCharge = MyBase.Columns("OptimizedFastCharge")
            Me.columnCRC32 = MyBase.Columns("CRC32")
            Me.columnCharger = MyBase.Columns("Charger")
            Me.columnFirmware = MyBase.Columns("Firmware")
            Me.columnDataInterval = MyBase.Columns("DataInterval")
            Me.columnNamePlateAhr = MyBase.Columns("NamePlateAhr")
            Me.columnChargeAhrCyc1 = MyBase.Columns("ChargeAhrCyc1")
            Me.columnDischargeAhrCyc1 = MyBase.Columns("DischargeAhrCyc1")
            Me.columnAvgChgVoltsCyc1 = MyBase.Columns("AvgChgVoltsCyc1")
            Me.columnAvgChgAmpsCyc1 = MyBase.Columns("AvgChgAmpsCyc1")
            Me.columnManualAmpsCyc1 = MyBase.Columns("ManualAmpsCyc1")
            Me.columnAvgDschAmpsCyc1 = MyBase.Columns("AvgDschAmpsCyc1")
            Me.columnAvgDschVoltsCyc1 = MyBase.Columns("AvgDschVoltsCyc1")
            Me.columnAvgIRCyc1 = MyBase.Columns("AvgIRCyc1")
            Me.columnChgCCyc1 = MyBase.Columns("ChgCCyc1")
            Me.columnDschCCyc1 = MyBase.Columns("DschCCyc1")
            Me.columnChargeAhrCyc2 = MyBase.Columns("ChargeAhrCyc2")
            Me.columnDischargeAhrCyc2 = MyBase.Columns("DischargeAhrCyc2")
            Me.columnAvgChgVoltsCyc2 = MyBase.Columns("AvgChgVoltsCyc2")
            Me.columnAvgChgAmpsCyc2 = MyBase.Columns("AvgChgAmpsCyc2")
            Me.columnManualAmpsCyc2 = MyBase.Columns("ManualAmpsCyc2")
            Me.columnAvgDschAmpsCyc2 = MyBase.Columns("AvgDschAmpsCyc2")
            Me.columnAvgDschVoltsCyc2 = MyBase.Columns("AvgDschVoltsCyc2")
            Me.columnAvgIRCyc2 = MyBase.Columns("AvgIRCyc2")
            Me.columnChgCCyc2 = MyBase.Columns("ChgCCyc2")
            Me.columnChgMinCyc2 = MyBase.Columns("ChgMinCyc2")
            Me.columnDschCCyc2 = MyBase.Columns("DschCCyc2")
            Me.columnChargeAhrCycL = MyBase.Columns("ChargeAhrCycL")
            Me.columnDischargeAhrCycL = MyBase.Columns("DischargeAhrCycL")
            Me.columnAvgChgVoltsCycL = MyBase.Columns("AvgChgVoltsCycL")
            Me.columnAvgChgAmpsCycL = MyBase.Columns("AvgChgAmpsCycL")
            Me.columnManualAmpsCycL = MyBase.Columns("ManualAmpsCycL")
            Me.columnAvgDschAmpsCycL = MyBase.Columns("AvgDschAmpsCycL")
            Me.columnAvgDschVoltsCycL = MyBase.Columns("AvgDschVoltsCycL")
            Me.columnAvgIRCycL = MyBase.Columns("AvgIRCycL")
            Me.columnChgCCycL = MyBase.Columns("ChgCCycL")
            Me.columnDschCCycL = MyBase.Columns("DschCCycL")
            Me.columnCycLast = MyBase.Columns("CycLast")
            Me.columnDischargeAhrCycM = MyBase.Columns("DischargeAhrCycM")
            Me.columnCycMax = MyBase.Columns("CycMax")
            Me.columnCyclesDecreased = MyBase.Columns("CyclesDecreased")
            Me.columnPercentRemaining = MyBase.Columns("PercentRemaining")
            Me.columnAhrPerCycle = MyBase.Columns("AhrPerCycle")
            Me.columnCycleLife80 = MyBase.Columns("CycleLife80")
            Me.columnRowsCalculated = MyBase.Columns("RowsCalculated")
            Me.columnCalculatedError = MyBase.Columns("CalculatedError")
            Me.columnPersetVer = MyBase.Columns("PersetVer")
            Me.columnLCD1 = MyBase.Columns("LCD1")
            Me.columnLCD2 = MyBase.Columns("LCD2")
            Me.columnRatedCapacity = MyBase.Columns("RatedCapacity")
            Me.columnCustomFuel = MyBase.Columns("CustomFuel")
            Me.columnPresetData = MyBase.Columns("PresetData")
        End Sub
        
    End Class
    
End Class
