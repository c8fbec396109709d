Partial Public Class DataSetChg
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Data2DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnDateTime As Global.System.Data.DataColumn
        
        Private columnSlaveNum As Global.System.Data.DataColumn
        
        Private columnCycle As Global.System.Data.DataColumn
        
        Private columnMode As Global.System.Data.DataColumn
        
        Private columnSupplyVolts As Global.System.Data.DataColumn
        
        Private columnLSupplyVolts As Global.System.Data.DataColumn
        
        Private columnSupplyAmps As Global.System.Data.DataColumn
        
        Private columnPWM As Global.System.Data.DataColumn
        
        Private columnSecTimer As Global.System.Data.DataColumn
        
        Private columnAvgCellVolts As Global.System.Data.DataColumn
        
        Private columnMaxCellVolts As Global.System.Data.DataColumn
        
        Private columnAvgIR As Global.System.Data.DataColumn
        
        Private columnFallBackVolts As Global.System.Data.DataColumn
        
        Private columnCVStarted As Global.System.Data.DataColumn
        
        Private columnSlowAmps As Global.System.Data.DataColumn
        
        Private columnAvgAmps As Global.System.Data.DataColumn
        
        Private columnFastAmps As Global.System.Data.DataColumn
        
        Private columnSetAmps As Global.System.Data.DataColumn
        
        Private columnAhrIN As Global.System.Data.DataColumn
        
        Private columnAhrOUT As Global.System.Data.DataColumn
        
        Private columnPackVolts As Global.System.Data.DataColumn
        
        Private columnAvgPackVolts As Global.System.Data.DataColumn
        
        Private columnFuel1 As Global.System.Data.DataColumn
        
        Private columnSumError As Global.System.Data.DataColumn
        
        Private columnCell1Volts As Global.System.Data.DataColumn
        
        Private columnCell2Volts As Global.System.Data.DataColumn
        
        Private columnCell3Volts As Global.System.Data.DataColumn
        
        Private columnCell4Volts As Global.System.Data.DataColumn
        
        Private columnCell5Volts As Global.System.Data.DataColumn
        
        Private columnCell6Volts As Global.System.Data.DataColumn
        
        Private columnCell7Volts As Global.System.Data.DataColumn
        
        Private columnCell8Volts As Global.System.Data.DataColumn
        
        Private columnCell9Volts As Global.System.Data.DataColumn
        
        Private columnCell10Volts As Global.System.Data.DataColumn
        
        Private columnCell11Volts As Global.System.Data.DataColumn
        
        Private columnCell12Volts As Global.System.Data.DataColumn
        
        Private columnCell13Volts As Global.System.Data.DataColumn
        
        Private columnCell14Volts As Global.System.Data.DataColumn
        
        Private columnCell15Volts As Global.System.Data.DataColumn
        
        Private columnCell16Volts As Global.System.Data.DataColumn
        
        Private columnCell1IR As Global.System.Data.DataColumn
        
        Private columnCell2IR As Global.System.Data.DataColumn
        
        Private columnCell3IR As Global.System.Data.DataColumn
        
        Private columnCell4IR As Global.System.Data.DataColumn
        
        Private columnCell5IR As Global.System.Data.DataColumn
        
        Private columnCell6IR As Global.System.Data.DataColumn
        
        Private columnCell7IR As Global.System.Data.DataColumn
        
        Private columnCell8IR As Global.System.Data.DataColumn
        
        Private columnCell9IR As Global.System.Data.DataColumn
        
        Private columnCell10IR As Global.System.Data.DataColumn
        
        Private columnCell11IR As Global.System.Data.DataColumn
        
        Private columnCell12IR As Global.System.Data.DataColumn
        
        Private columnCell13IR As Global.System.Data.DataColumn
        
        Private columnCell14IR As Global.System.Data.DataColumn
        
        Private columnCell15IR As Global.System.Data.DataColumn
        
        Private columnCell16IR As Global.System.Data.DataColumn
        
        Private columnBP1PWM As Global.System.Data.DataColumn
        
        Private columnBP2PWM As Global.System.Data.DataColumn
        
        Private columnBP3PWM As Global.System.Data.DataColumn
        
        Private columnBP4PWM As Global.System.Data.DataColumn
        
        Private columnBP5PWM As Global.System.Data.DataColumn
        
        Private columnBP6PWM As Global.System.Data.DataColumn
        
        Private columnBP7PWM As Global.System.Data.DataColumn
        
        Private columnBP8PWM As Global.System.Data.DataColumn
        
        Private columnBP9PWM As Global.System.Data.DataColumn
        
        Private columnBP10PWM As Global.System.Data.DataColumn
        
        Private columnBP11PWM As Global.System.Data.DataColumn
        
        Private columnBP12PWM As Global.System.Data.DataColumn
        
        Private columnBP13PWM As Global.System.Data.DataColumn
        
        Private columnBP14PWM As Global.System.Data.DataColumn
        
        Private columnBP15PWM As Global.System.Data.DataColumn
        
        Private columnBP16PWM As Global.System.Data.DataColumn
        
        Private columnDebug1 As Global.System.Data.DataColumn
        
        Private columnDebug2 As Global.System.Data.DataColumn
        
        Private columnDebug3 As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Data2RowChanged As Data2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Data2RowDeleting As Data2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Data2RowDeleted As Data2RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddData2Row(ByVal row As Data2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddData2Row( _
                    ByVal DateTime As Date,  _
                    ByVal SlaveNum As Short,  _
                    ByVal Cycle As Integer,  _
                    ByVal Mode As Short,  _
                    ByVal SupplyVolts As Single,  _
                    ByVal LSupplyVolts As Single,  _
                    ByVal SupplyAmps As Single,  _
                    ByVal PWM As Integer,  _
                    ByVal SecTimer As Integer,  _
                    ByVal AvgCellVolts As Single,  _
                    ByVal MaxCellVolts As Single,  _
                    ByVal AvgIR As Single,  _
                    ByVal FallBackVolts As Single,  _
                    ByVal CVStarted As Boolean,  _
                    ByVal SlowAmps As Single,  _
                    ByVal AvgAmps As Single,  _
                    ByVal FastAmps As Single,  _
                    ByVal SetAmps As Single,  _
                    ByVal AhrIN As Single,  _
                    ByVal AhrOUT As Single,  _
                    ByVal PackVolts As Single,  _
                    ByVal AvgPackVolts As Single,  _
                    ByVal Fuel1 As Single,  _
                    ByVal SumError As Single,  _
                    ByVal Cell1Volts As Single,  _
                    ByVal Cell2Volts As Single,  _
                    ByVal Cell3Volts As Single,  _
                    ByVal Cell4Volts As Single,  _
                    ByVal Cell5Volts As Single,  _
                    ByVal Cell6Volts As Single,  _
                    ByVal Cell7Volts As Single,  _
                    ByVal Cell8Volts As Single,  _
                    ByVal Cell9Volts As Single,  _
                    ByVal Cell10Volts As Single,  _
                    ByVal Cell11Volts As Single,  _
                    ByVal Cell12Volts As Single,  _
                    ByVal Cell13Volts As Single,  _
                    ByVal Cell14Volts As Single,  _
                    ByVal Cell15Volts As Single,  _
                    ByVal Cell16Volts As Single,  _
                    ByVal Cell1IR As Single,  _
                    ByVal Cell2IR As Single,  _
                    ByVal Cell3IR As Single,  _
                    ByVal Cell4IR As Single,  _
                    ByVal Cell5IR As Single,  _
                    ByVal Cell6IR As Single,  _
                    ByVal Cell7IR As Single,  _
                    ByVal Cell8IR As Single,  _
                    ByVal Cell9IR As Single,  _
                    ByVal Cell10IR As Single,  _
                    ByVal Cell11IR As Single,  _
                    ByVal Cell12IR As Single,  _
                    ByVal Cell13IR As Single,  _
                    ByVal Cell14IR As Single,  _
                    ByVal Cell15IR As Single,  _
                    ByVal Cell16IR As Single,  _
                    ByVal BP1PWM As Byte,  _
                    ByVal BP2PWM As Byte,  _
                    ByVal BP3PWM As Byte,  _
                    ByVal BP4PWM As Byte,  _
                    ByVal BP5PWM As Byte,  _
                    ByVal BP6PWM As Byte,  _
                    ByVal BP7PWM As Byte,  _
                    ByVal BP8PWM As Byte,  _
                    ByVal BP9PWM As Byte,  _
                    ByVal BP10PWM As Byte,  _
                    ByVal BP11PWM As Byte,  _
                    ByVal BP12PWM As Byte,  _
                    ByVal BP13PWM As Byte,  _
                    ByVal BP14PWM As Byte,  _
                    ByVal BP15PWM As Byte,  _
                    ByVal BP16PWM As Byte,  _
                    ByVal Debug1 As Integer,  _
                    ByVal Debug2 As Integer,  _
                    ByVal Debug3 As Integer) As Data2Row
            Dim rowData2Row As Data2Row = CType(Me.NewRow,Data2Row)
            Dim columnValuesArray() As Object = New Object() {DateTime, SlaveNum, Cycle, Mode, SupplyVolts, LSupplyVolts, SupplyAmps, PWM, SecTimer, AvgCellVolts, MaxCellVolts, AvgIR, FallBackVolts, CVStarted, SlowAmps, AvgAmps, FastAmps, SetAmps, AhrIN, AhrOUT, PackVolts, AvgPackVolts, Fuel1, SumError, Cell1Volts, Cell2Volts, Cell3Volts, Cell4Volts, Cell5Volts, Cell6Volts, Cell7Volts, Cell8Volts, Cell9Volts, Cell10Volts, Cell11Volts, Cell12Volts, Cell13Volts, Cell14Volts, Cell15Volts, Cell16Volts, Cell1IR, Cell2IR, Cell3IR, Cell4IR, Cell5IR, Cell6IR, Cell7IR, Cell8IR, Cell9IR, Cell10IR, Cell11IR, Cell12IR, Cell13IR, Cell14IR, Cell15IR, Cell16IR, BP1PWM, BP2PWM, BP3PWM, BP4PWM, BP5PWM, BP6PWM, BP7PWM, BP8PWM, BP9PWM, BP10PWM, BP11PWM, BP12PWM, BP13PWM, BP14PWM, BP15PWM, BP16PWM, Debug1, Debug2, Debug3}
            rowData2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowData2Row)
            Return rowData2Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Data2DataTable = CType(MyBase.Clone,Data2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Data2DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnDateTime = MyBase.Columns("DateTime")
            Me.columnSlaveNum = MyBase.Columns("SlaveNum")
            Me.columnCycle = MyBase.Columns("Cycle")
            Me.columnMode = MyBase.Columns("Mode")
            Me.columnSupplyVolts = MyBase.Columns("SupplyVolts")
            Me.columnLSupplyVolts = MyBase.Columns("LSupplyVolts")
            Me.columnSupplyAmps = MyBase.Columns("SupplyAmps")
            Me.columnPWM = MyBase.Columns("PWM")
            Me.columnSecTimer = MyBase.Columns("SecTimer")
            Me.columnAvgCellVolts = MyBase.Columns("AvgCellVolts")
            Me.columnMaxCellVolts = MyBase.Columns("MaxCellVolts")
            Me.columnAvgIR = MyBase.Columns("AvgIR")
            Me.columnFallBackVolts = MyBase.Columns("FallBackVolts")
            Me.columnCVStarted = MyBase.Columns("CVStarted")
            Me.columnSlowAmps = MyBase.Columns("SlowAmps")
            Me.columnAvgAmps = MyBase.Columns("AvgAmps")
            Me.columnFastAmps = MyBase.Columns("FastAmps")
            Me.columnSetAmps = MyBase.Columns("SetAmps")
            Me.columnAhrIN = MyBase.Columns("AhrIN")
            Me.columnAhrOUT = MyBase.Columns("AhrOUT")
            Me.columnPackVolts = MyBase.Columns("PackVolts")
            Me.columnAvgPackVolts = MyBase.Columns("AvgPackVolts")
            Me.columnFuel1 = MyBase.Columns("Fuel1")
            Me.columnSumError = MyBase.Columns("SumError")
            Me.columnCell1Volts = MyBase.Columns("Cell1Volts")
            Me.columnCell2Volts = MyBase.Columns("Cell2Volts")
            Me.columnCell3Volts = MyBase.Columns("Cell3Volts")
            Me.columnCell4Volts = MyBase.Columns("Cell4Volts")
            Me.columnCell5Volts = MyBase.Columns("Cell5Volts")
            Me.columnCell6Volts = MyBase.Columns("Cell6Volts")
            Me.columnCell7Volts = MyBase.Columns("Cell7Volts")
            Me.columnCell8Volts = MyBase.Columns("Cell8Volts")
            Me.columnCell9Volts = MyBase.Columns("Cell9Volts")
            Me.columnCell10Volts = MyBase.Columns("Cell10Volts")
            Me.columnCell11Volts = MyBase.Columns("Cell11Volts")
            Me.columnCell12Volts = MyBase.Columns("Cell12Volts")
            Me.columnCell13Volts = MyBase.Columns("Cell13Volts")
            Me.columnCell14Volts = MyBase.Columns("Cell14Volts")
            Me.columnCell15Volts = MyBase.Columns("Cell15Volts")
            Me.columnCell16Volts = MyBase.Columns("Cell16Volts")
            Me.columnCell1IR = MyBase.Columns("Cell1IR")
            Me.columnCell2IR = MyBase.Columns("Cell2IR")
            Me.columnCell3IR = MyBase.Columns("Cell3IR")
            Me.columnCell4IR = MyBase.Columns("Cell4IR")
            Me.columnCell5IR = MyBase.Columns("Cell5IR")
            Me.columnCell6IR = MyBase.Columns("Cell6IR")
            Me.columnCell7IR = MyBase.Columns("Cell7IR")
            Me.columnCell8IR = MyBase.Columns("Cell8IR")
            Me.columnCell9IR = MyBase.Columns("Cell9IR")
            Me.columnCell10IR = MyBase.Columns("Cell10IR")
            Me.columnCell11IR = MyBase.Columns("Cell11IR")
            Me.columnCell12IR = MyBase.Columns("Cell12IR")
            Me.columnCell13IR = MyBase.Columns("Cell13IR")
            Me.columnCell14IR = MyBase.Columns("Cell14IR")
            Me.columnCell15IR = MyBase.Columns("Cell15IR")
            Me.columnCell16IR = MyBase.Columns("Cell16IR")
            Me.columnBP1PWM = MyBase.Columns("BP1PWM")
            Me.columnBP2PWM = MyBase.Columns("BP2PWM")
            Me.columnBP3PWM = MyBase.Columns("BP3PWM")
            Me.columnBP4PWM = MyBase.Columns("BP4PWM")
            Me.columnBP5PWM = MyBase.Columns("BP5PWM")
            Me.columnBP6PWM = MyBase.Columns("BP6PWM")
            Me.columnBP7PWM = MyBase.Columns("BP7PWM")
            Me.columnBP8PWM = MyBase.Columns("BP8PWM")
            Me.columnBP9PWM = MyBase.Columns("BP9PWM")
            Me.columnBP10PWM = MyBase.Columns("BP10PWM")
            Me.columnBP11PWM = MyBase.Columns("BP11PWM")
            Me.columnBP12PWM = MyBase.Columns("BP12PWM")
            Me.columnBP13PWM = MyBase.Columns("BP13PWM")
            Me.columnBP14PWM = MyBase.Columns("BP14PWM")
            Me.columnBP15PWM = MyBase.Columns("BP15PWM")
            Me.columnBP16PWM = MyBase.Columns("BP16PWM")
            Me.columnDebug1 = MyBase.Columns("Debug1")
            Me.columnDebug2 = MyBase.Columns("Debug2")
            Me.columnDebug3 = MyBase.Columns("Debug3")
        End Sub
        
    End Class
    
End Class
