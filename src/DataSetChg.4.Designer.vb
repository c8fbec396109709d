Partial Public Class DataSetChg
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Info2DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnStartDateTime = New Global.System.Data.DataColumn("StartDateTime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartDateTime)
            Me.columnSlaveNum = New Global.System.Data.DataColumn("SlaveNum", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSlaveNum)
            Me.columnPresetLCD = New Global.System.Data.DataColumn("PresetLCD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPresetLCD)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnSinglePack = New Global.System.Data.DataColumn("SinglePack", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSinglePack)
            Me.columnUseNodes = New Global.System.Data.DataColumn("UseNodes", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUseNodes)
            Me.columnUseFuel = New Global.System.Data.DataColumn("UseFuel", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUseFuel)
            Me.columnGenerateFuel = New Global.System.Data.DataColumn("GenerateFuel", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGenerateFuel)
            Me.columnChemistry = New Global.System.Data.DataColumn("Chemistry", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemistry)
            Me.columnChgVolts = New Global.System.Data.DataColumn("ChgVolts", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChgVolts)
            Me.columnDschVolts = New Global.System.Data.DataColumn("DschVolts", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDschVolts)
            Me.columnDschAhr = New Global.System.Data.DataColumn("DschAhr", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDschAhr)
            Me.columnChgC = New Global.System.Data.DataColumn("ChgC", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChgC)
            Me.columnDschC = New Global.System.Data.DataColumn("DschC", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDschC)
            Me.columnCells = New Global.System.Data.DataColumn("Cells", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCells)
            Me.columnPSLimit = New Global.System.Data.DataColumn("PSLimit", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPSLimit)
            Me.columnBananasConnected = New Global.System.Data.DataColumn("BananasConnected", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBananasConnected)
            Me.columnOptimizedFastCharge = New Global.System.Data.DataColumn("OptimizedFastCharge", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptimizedFastCharge)
            Me.columnCRC32 = New Global.System.Data.DataColumn("CRC32", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCRC32)
            Me.columnCharger = New Global.System.Data.DataColumn("Charger", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCharger)
            Me.columnFirmware = New Global.System.Data.DataColumn("Firmware", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirmware)
            Me.columnDataInterval = New Global.System.Data.DataColumn("DataInterval", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataInterval)
            Me.columnNamePlateAhr = New Global.System.Data.DataColumn("NamePlateAhr", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNamePlateAhr)
            Me.columnChargeAhrCyc1 = New Global.System.Data.DataColumn("ChargeAhrCyc1", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChargeAhrCyc1)
            Me.columnDischargeAhrCyc1 = New Global.System.Data.DataColumn("DischargeAhrCyc1", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDischargeAhrCyc1)
            Me.columnAvgChgVoltsCyc1 = New Global.System.Data.DataColumn("AvgChgVoltsCyc1", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgChgVoltsCyc1)
            Me.columnAvgChgAmpsCyc1 = New Global.System.Data.DataColumn("AvgChgAmpsCyc1", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgChgAmpsCyc1)
            Me.columnManualAmpsCyc1 = New Global.System.Data.DataColumn("ManualAmpsCyc1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnManualAmpsCyc1)
            Me.columnAvgDschAmpsCyc1 = New Global.System.Data.DataColumn("AvgDschAmpsCyc1", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgDschAmpsCyc1)
            Me.columnAvgDschVoltsCyc1 = New Global.System.Data.DataColumn("AvgDschVoltsCyc1", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgDschVoltsCyc1)
            Me.columnAvgIRCyc1 = New Global.System.Data.DataColumn("AvgIRCyc1", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgIRCyc1)
            Me.columnChgCCyc1 = New Global.System.Data.DataColumn("ChgCCyc1", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChgCCyc1)
            Me.columnDschCCyc1 = New Global.System.Data.DataColumn("DschCCyc1", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDschCCyc1)
            Me.columnChargeAhrCyc2 = New Global.System.Data.DataColumn("ChargeAhrCyc2", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChargeAhrCyc2)
            Me.columnDischargeAhrCyc2 = New Global.System.Data.DataColumn("DischargeAhrCyc2", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDischargeAhrCyc2)
            Me.columnAvgChgVoltsCyc2 = New Global.System.Data.DataColumn("AvgChgVoltsCyc2", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgChgVoltsCyc2)
            Me.columnAvgChgAmpsCyc2 = New Global.System.Data.DataColumn("AvgChgAmpsCyc2", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgChgAmpsCyc2)
            Me.columnManualAmpsCyc2 = New Global.System.Data.DataColumn("ManualAmpsCyc2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnManualAmpsCyc2)
            Me.columnAvgDschAmpsCyc2 = New Global.System.Data.DataColumn("AvgDschAmpsCyc2", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgDschAmpsCyc2)
            Me.columnAvgDschVoltsCyc2 = New Global.System.Data.DataColumn("AvgDschVoltsCyc2", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgDschVoltsCyc2)
            Me.columnAvgIRCyc2 = New Global.System.Data.DataColumn("AvgIRCyc2", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgIRCyc2)
            Me.columnChgCCyc2 = New Global.System.Data.DataColumn("ChgCCyc2", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChgCCyc2)
            Me.columnChgMinCyc2 = New Global.System.Data.DataColumn("ChgMinCyc2", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChgMinCyc2)
            Me.columnDschCCyc2 = New Global.System.Data.DataColumn("DschCCyc2", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDschCCyc2)
            Me.columnChargeAhrCycL = New Global.System.Data.DataColumn("ChargeAhrCycL", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChargeAhrCycL)
            Me.columnDischargeAhrCycL = New Global.System.Data.DataColumn("DischargeAhrCycL", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDischargeAhrCycL)
            Me.columnAvgChgVoltsCycL = New Global.System.Data.DataColumn("AvgChgVoltsCycL", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgChgVoltsCycL)
            Me.columnAvgChgAmpsCycL = New Global.System.Data.DataColumn("AvgChgAmpsCycL", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgChgAmpsCycL)
            Me.columnManualAmpsCycL = New Global.System.Data.DataColumn("ManualAmpsCycL", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnManualAmpsCycL)
            Me.columnAvgDschAmpsCycL = New Global.System.Data.DataColumn("AvgDschAmpsCycL", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgDschAmpsCycL)
            Me.columnAvgDschVoltsCycL = New Global.System.Data.DataColumn("AvgDschVoltsCycL", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgDschVoltsCycL)
            Me.columnAvgIRCycL = New Global.System.Data.DataColumn("AvgIRCycL", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgIRCycL)
            Me.columnChgCCycL = New Global.System.Data.DataColumn("ChgCCycL", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChgCCycL)
            Me.columnDschCCycL = New Global.System.Data.DataColumn("DschCCycL", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDschCCycL)
            Me.columnCycLast = New Global.System.Data.DataColumn("CycLast", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCycLast)
            Me.columnDischargeAhrCycM = New Global.System.Data.DataColumn("DischargeAhrCycM", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDischargeAhrCycM)
            Me.columnCycMax = New Global.System.Data.DataColumn("CycMax", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCycMax)
            Me.columnCyclesDecreased = New Global.System.Data.DataColumn("CyclesDecreased", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCyclesDecreased)
            Me.columnPercentRemaining = New Global.System.Data.DataColumn("PercentRemaining", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPercentRemaining)
            Me.columnAhrPerCycle = New Global.System.Data.DataColumn("AhrPerCycle", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAhrPerCycle)
            Me.columnCycleLife80 = New Global.System.Data.DataColumn("CycleLife80", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCycleLife80)
            Me.columnRowsCalculated = New Global.System.Data.DataColumn("RowsCalculated", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRowsCalculated)
            Me.columnCalculatedError = New Global.System.Data.DataColumn("CalculatedError", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalculatedError)
            Me.columnPersetVer = New Global.System.Data.DataColumn("PersetVer", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPersetVer)
            Me.columnLCD1 = New Global.System.Data.DataColumn("LCD1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLCD1)
            Me.columnLCD2 = New Global.System.Data.DataColumn("LCD2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLCD2)
            Me.columnRatedCapacity = New Global.System.Data.DataColumn("RatedCapacity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatedCapacity)
            Me.columnCustomFuel = New Global.System.Data.DataColumn("CustomFuel", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomFuel)
            Me.columnPresetData = New Global.System.Data.DataColumn("PresetData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPresetData)
            Me.columnStartDateTime.AllowDBNull = false
            Me.columnSlaveNum.AllowDBNull = false
            Me.columnSlaveNum.DefaultValue = CType(0,Short)
            Me.columnPresetLCD.AllowDBNull = false
            Me.columnPresetLCD.DefaultValue = CType("",String)
            Me.columnNotes.AllowDBNull = false
            Me.columnNotes.DefaultValue = CType("",String)
            Me.columnSinglePack.AllowDBNull = false
            Me.columnSinglePack.DefaultValue = CType(false,Boolean)
            Me.columnUseNodes.AllowDBNull = false
            Me.columnUseNodes.DefaultValue = CType(false,Boolean)
            Me.columnUseFuel.AllowDBNull = false
            Me.columnUseFuel.DefaultValue = CType(false,Boolean)
            Me.columnGenerateFuel.AllowDBNull = false
            Me.columnGenerateFuel.DefaultValue = CType(false,Boolean)
            Me.columnChemistry.AllowDBNull = false
            Me.columnChemistry.DefaultValue = CType(0,Single)
            Me.columnChgVolts.AllowDBNull = false
            Me.columnChgVolts.DefaultValue = CType(0,Single)
            Me.columnDschVolts.AllowDBNull = false
            Me.columnDschVolts.DefaultValue = CType(0,Single)
            Me.columnDschAhr.AllowDBNull = false
            Me.columnDschAhr.DefaultValue = CType(0,Single)
            Me.columnChgC.AllowDBNull = false
            Me.columnChgC.DefaultValue = CType(0,Single)
            Me.columnDschC.AllowDBNull = false
            Me.columnDschC.DefaultValue = CType(0,Single)
            Me.columnCells.AllowDBNull = false
            Me.columnCells.DefaultValue = CType(0,Short)
            Me.columnPSLimit.AllowDBNull = false
            Me.columnPSLimit.DefaultValue = CType(0,Single)
            Me.columnBananasConnected.AllowDBNull = false
            Me.columnBananasConnected.DefaultValue = CType(false,Boolean)
            Me.columnOptimizedFastCharge.AllowDBNull = false
            Me.columnOptimizedFastCharge.DefaultValue = CType(false,Boolean)
            Me.columnCRC32.AllowDBNull = false
            Me.columnCRC32.DefaultValue = CType(0,Long)
            Me.columnCharger.AllowDBNull = false
            Me.columnCharger.DefaultValue = CType("",String)
            Me.columnFirmware.AllowDBNull = false
            Me.columnFirmware.DefaultValue = CType(0,Single)
            Me.columnDataInterval.AllowDBNull = false
            Me.columnDataInterval.DefaultValue = CType(10,Short)
            Me.columnNamePlateAhr.AllowDBNull = false
            Me.columnNamePlateAhr.DefaultValue = CType(0,Single)
            Me.columnChargeAhrCyc1.AllowDBNull = false
            Me.columnChargeAhrCyc1.DefaultValue = CType(0,Single)
            Me.columnDischargeAhrCyc1.AllowDBNull = false
            Me.columnDischargeAhrCyc1.DefaultValue = CType(0,Single)
            Me.columnAvgChgVoltsCyc1.AllowDBNull = false
            Me.columnAvgChgVoltsCyc1.DefaultValue = CType(0,Single)
            Me.columnAvgChgAmpsCyc1.AllowDBNull = false
            Me.columnAvgChgAmpsCyc1.DefaultValue = CType(0,Single)
            Me.columnManualAmpsCyc1.AllowDBNull = false
            Me.columnManualAmpsCyc1.DefaultValue = CType(false,Boolean)
            Me.columnAvgDschAmpsCyc1.AllowDBNull = false
            Me.columnAvgDschAmpsCyc1.DefaultValue = CType(0,Single)
            Me.columnAvgDschVoltsCyc1.AllowDBNull = false
            Me.columnAvgDschVoltsCyc1.DefaultValue = CType(0,Single)
            Me.columnAvgIRCyc1.AllowDBNull = false
            Me.columnAvgIRCyc1.DefaultValue = CType(0,Single)
            Me.columnChgCCyc1.AllowDBNull = false
            Me.columnChgCCyc1.DefaultValue = CType(0,Single)
            Me.columnDschCCyc1.AllowDBNull = false
            Me.columnDschCCyc1.DefaultValue = CType(0,Single)
            Me.columnChargeAhrCyc2.AllowDBNull = false
            Me.columnChargeAhrCyc2.DefaultValue = CType(0,Single)
            Me.columnDischargeAhrCyc2.AllowDBNull = false
            Me.columnDischargeAhrCyc2.DefaultValue = CType(0,Single)
            Me.columnAvgChgVoltsCyc2.AllowDBNull = false
            Me.columnAvgChgVoltsCyc2.DefaultValue = CType(0,Single)
            Me.columnAvgChgAmpsCyc2.AllowDBNull = false
            Me.columnAvgChgAmpsCyc2.DefaultValue = CType(0,Single)
            Me.columnManualAmpsCyc2.AllowDBNull = false
            Me.columnManualAmpsCyc2.DefaultValue = CType(false,Boolean)
            Me.columnAvgDschAmpsCyc2.AllowDBNull = false
            Me.columnAvgDschAmpsCyc2.DefaultValue = CType(0,Single)
            Me.columnAvgDschVoltsCyc2.AllowDBNull = false
            Me.columnAvgDschVoltsCyc2.DefaultValue = CType(0,Single)
            Me.columnAvgIRCyc2.AllowDBNull = false
            Me.columnAvgIRCyc2.DefaultValue = CType(0,Single)
            Me.columnChgCCyc2.AllowDBNull = false
            Me.columnChgCCyc2.DefaultValue = CType(0,Single)
            Me.columnChgMinCyc2.AllowDBNull = false
            Me.columnChgMinCyc2.DefaultValue = CType(0,Single)
            Me.columnDschCCyc2.AllowDBNull = false
            Me.columnDschCCyc2.DefaultValue = CType(0,Single)
            Me.columnChargeAhrCycL.AllowDBNull = false
            Me.columnChargeAhrCycL.DefaultValue = CType(0,Single)
            Me.columnDischargeAhrCycL.AllowDBNull = false
            Me.columnDischargeAhrCycL.DefaultValue = CType(0,Single)
            Me.columnAvgChgVoltsCycL.AllowDBNull = false
            Me.columnAvgChgVoltsCycL.DefaultValue = CType(0,Single)
            Me.columnAvgChgAmpsCycL.AllowDBNull = false
            Me.columnAvgChgAmpsCycL.DefaultValue = CType(0,Single)
            Me.columnManualAmpsCycL.AllowDBNull = false
            Me.columnManualAmpsCycL.DefaultValue = CType(false,Boolean)
            Me.columnAvgDschAmpsCycL.AllowDBNull = false
            Me.columnAvgDschAmpsCycL.DefaultValue = CType(0,Single)
            Me.columnAvgDschVoltsCycL.AllowDBNull = false
            Me.columnAvgDschVoltsCycL.DefaultValue = CType(0,Single)
            Me.columnAvgIRCycL.AllowDBNull = false
            Me.columnAvgIRCycL.DefaultValue = CType(0,Single)
            Me.columnChgCCycL.AllowDBNull = false
            Me.columnChgCCycL.DefaultValue = CType(0,Single)
            Me.columnDschCCycL.AllowDBNull = false
            Me.columnDschCCycL.DefaultValue = CType(0,Single)
            Me.columnCycLast.AllowDBNull = false
            Me.columnCycLast.Caption = "Cycles"
            Me.columnCycLast.DefaultValue = CType(0,Short)
            Me.columnDischargeAhrCycM.AllowDBNull = false
            Me.columnDischargeAhrCycM.DefaultValue = CType(0,Single)
            Me.columnCycMax.AllowDBNull = false
            Me.columnCycMax.DefaultValue = CType(0,Short)
            Me.columnCyclesDecreased.AllowDBNull = false
            Me.columnCyclesDecreased.DefaultValue = CType(0,Short)
            Me.columnPercentRemaining.AllowDBNull = false
            Me.columnPercentRemaining.DefaultValue = CType(0,Single)
            Me.columnAhrPerCycle.AllowDBNull = false
            Me.columnAhrPerCycle.DefaultValue = CType(0,Single)
            Me.columnCycleLife80.AllowDBNull = false
            Me.columnCycleLife80.DefaultValue = CType(0,Integer)
            Me.columnRowsCalculated.AllowDBNull = false
            Me.columnRowsCalculated.DefaultValue = CType(0,Integer)
            Me.columnCalculatedError.AllowDBNull = false
            Me.columnCalculatedError.DefaultValue = CType("",String)
            Me.columnPersetVer.AllowDBNull = false
            Me.columnPersetVer.DefaultValue = CType(0,Single)
            Me.columnLCD1.AllowDBNull = false
            Me.columnLCD1.DefaultValue = CType("",String)
            Me.columnLCD2.AllowDBNull = false
            Me.columnLCD2.DefaultValue = CType("",String)
            Me.columnRatedCapacity.AllowDBNull = false
            Me.columnRatedCapacity.DefaultValue = CType("",String)
            Me.columnCustomFuel.AllowDBNull = false
            Me.columnCustomFuel.DefaultValue = CType(false,Boolean)
            Me.columnPresetData.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewInfo2Row() As Info2Row
            Return CType(Me.NewRow,Info2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Info2Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Info2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Info2RowChanged(Me, New Info2RowChangeEvent(CType(e.Row,Info2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Info2RowChanging(Me, New Info2RowChangeEvent(CType(e.Row,Info2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Info2RowDeleted(Me, New Info2RowChangeEvent(CType(e.Row,Info2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Info2RowDeleting(Me, New Info2RowChangeEvent(CType(e.Row,Info2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveInfo2Row(ByVal row As Info2Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetChg = New DataSetChg()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Info2DataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class InfoRow
        Inherits Global.System.Data.DataRow
        
        Private tableInfo As InfoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInfo = CType(Me.Table,InfoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property StartDateTime() As Date
            Get
                Return CType(Me(Me.tableInfo.StartDateTimeColumn),Date)
            End Get
            Set
                Me(Me.tableInfo.StartDateTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SlaveNum() As Short
            Get
                Return CType(Me(Me.tableInfo.SlaveNumColumn),Short)
            End Get
            Set
                Me(Me.tableInfo.SlaveNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PresetLCD() As String
            Get
                Return CType(Me(Me.tableInfo.PresetLCDColumn),String)
            End Get
            Set
                Me(Me.tableInfo.PresetLCDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Notes() As String
            Get
                Return CType(Me(Me.tableInfo.NotesColumn),String)
            End Get
            Set
                Me(Me.tableInfo.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SinglePack() As Boolean
            Get
                Return CType(Me(Me.tableInfo.SinglePackColumn),Boolean)
            End Get
            Set
                Me(Me.tableInfo.SinglePackColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
