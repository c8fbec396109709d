Option Strict Off
Option Explicit On

Partial Public Class DataSetWeb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WebPresets2DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BrandNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBrandName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ManufacturerLinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnManufacturerLink
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DistributorLinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistributorLink
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CostPerCellColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCostPerCell
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WhPerCellColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWhPerCell
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CostPerWhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCostPerWh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ChemistryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemistry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TestedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTestedBy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HasGraphColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHasGraph
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HasPresetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHasPreset
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CustomFuelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomFuel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LCD1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLCD1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LCD2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLCD2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PresetVerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresetVer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ChargerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCharger
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CopyCNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCopyCNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PresetDataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresetData
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RatedCapacityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatedCapacity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RatedDschCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRatedDschC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TempTestedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTempTested
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ChargeCRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChargeCRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ChgMinutesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChgMinutes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DschCRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDschCRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DschAhOUTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDschAhOUT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ChgVoltsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChgVolts
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DschVoltsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDschVolts
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AvgDschVoltsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvgDschVolts
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CycleLife80Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCycleLife80
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CyclesTestedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCyclesTested
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InternalResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInternalRes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DeleteNowColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeleteNow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As WebPresets2Row
            Get
                Return CType(Me.Rows(index),WebPresets2Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebPresets2RowChanging As WebPresets2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebPresets2RowChanged As WebPresets2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebPresets2RowDeleting As WebPresets2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebPresets2RowDeleted As WebPresets2RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddWebPresets2Row(ByVal row As WebPresets2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddWebPresets2Row( _
                    ByVal CRC32 As Long,  _
                    ByVal DateTime As Date,  _
                    ByVal UserName As String,  _
                    ByVal Description As String,  _
                    ByVal BrandName As String,  _
                    ByVal ManufacturerLink As String,  _
                    ByVal DistributorLink As String,  _
                    ByVal CostPerCell As Single,  _
                    ByVal WhPerCell As Single,  _
                    ByVal CostPerWh As Single,  _
                    ByVal Chemistry As String,  _
                    ByVal TestedBy As String,  _
                    ByVal HasGraph As Boolean,  _
                    ByVal HasPreset As Boolean,  _
                    ByVal CustomFuel As Boolean,  _
                    ByVal LCD1 As String,  _
                    ByVal LCD2 As String,  _
                    ByVal PresetVer As Single,  _
                    ByVal Charger As String,  _
                    ByVal CopyCNT As Integer,  _
                    ByVal PresetData() As Byte,  _
                    ByVal RatedCapacity As String,  _
                    ByVal RatedDschC As String,  _
                    ByVal TempTested As String,  _
                    ByVal ChargeCRate As Single,  _
                    ByVal ChgMinutes As String,  _
                    ByVal DschCRate As Single,  _
                    ByVal DschAhOUT As String,  _
                    ByVal ChgVolts As Single,  _
                    ByVal DschVolts As Single,  _
                    ByVal AvgDschVolts As String,  _
                    ByVal CycleLife80 As Integer,  _
                    ByVal CyclesTested As Integer,  _
                    ByVal InternalRes As Single,  _
                    ByVal DeleteNow As Boolean) As WebPresets2Row
            Dim rowWebPresets2Row As WebPresets2Row = CType(Me.NewRow,WebPresets2Row)
            Dim columnValuesArray() As Object = New Object() {CRC32, DateTime, UserName, Description, BrandName, ManufacturerLink, DistributorLink, CostPerCell, WhPerCell, CostPerWh, Chemistry, TestedBy, HasGraph, HasPreset, CustomFuel, LCD1, LCD2, PresetVer, Charger, CopyCNT, PresetData, RatedCapacity, RatedDschC, TempTested, ChargeCRate, ChgMinutes, DschCRate, DschAhOUT, ChgVolts, DschVolts, AvgDschVolts, CycleLife80, CyclesTested, InternalRes, DeleteNow}
            rowWebPresets2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowWebPresets2Row)
            Return rowWebPresets2Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByCRC32(ByVal CRC32 As Long) As WebPresets2Row
            Return CType(Me.Rows.Find(New Object() {CRC32}),WebPresets2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WebPresets2DataTable = CType(MyBase.Clone,WebPresets2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WebPresets2DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCRC32 = MyBase.Columns("CRC32")
            Me.columnDateTime = MyBase.Columns("DateTime")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnBrandName = MyBase.Columns("BrandName")
            Me.columnManufacturerLink = MyBase.Columns("ManufacturerLink")
            Me.columnDistributorLink = MyBase.Columns("DistributorLink")
            Me.columnCostPerCell = MyBase.Columns("CostPerCell")
            Me.columnWhPerCell = MyBase.Columns("WhPerCell")
            Me.columnCostPerWh = MyBase.Columns("CostPerWh")
            Me.columnChemistry = MyBase.Columns("Chemistry")
            Me.columnTestedBy = MyBase.Columns("TestedBy")
            Me.columnHasGraph = MyBase.Columns("HasGraph")
            Me.columnHasPreset = MyBase.Columns("HasPreset")
            Me.columnCustomFuel = MyBase.Columns("CustomFuel")
            Me.columnLCD1 = MyBase.Columns("LCD1")
            Me.columnLCD2 = MyBase.Columns("LCD2")
            Me.columnPresetVer = MyBase.Columns("PresetVer")
            Me.columnCharger = MyBase.Columns("Charger")
            Me.columnCopyCNT = MyBase.Columns("CopyCNT")
            Me.columnPresetData = MyBase.Columns("PresetData")
            Me.columnRatedCapacity = MyBase.Columns("RatedCapacity")
            Me.columnRatedDschC = MyBase.Columns("RatedDschC")
            Me.columnTempTested = MyBase.Columns("TempTested")
            Me.columnChargeCRate = MyBase.Columns("ChargeCRate")
            Me.columnChgMinutes = MyBase.Columns("ChgMinutes")
            Me.columnDschCRate = MyBase.Columns("DschCRate")
            Me.columnDschAhOUT = MyBase.Columns("DschAhOUT")
            Me.columnChgVolts = MyBase.Columns("ChgVolts")
            Me.columnDschVolts = MyBase.Columns("DschVolts")
            Me.columnAvgDschVolts = MyBase.Columns("AvgDschVolts")
            Me.columnCycleLife80 = MyBase.Columns("CycleLife80")
            Me.columnCyclesTested = MyBase.Columns("CyclesTested")
            Me.columnInternalRes = MyBase.Columns("InternalRes")
            Me.columnDeleteNow = MyBase.Columns("DeleteNow")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCRC32 = New Global.System.Data.DataColumn("CRC32", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCRC32)
            Me.columnDateTime = New Global.System.Data.DataColumn("DateTime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateTime)
            Me.columnUserName = New Global.System.Data.DataColumn("UserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnBrandName = New Global.System.Data.DataColumn("BrandName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrandName)
            Me.columnManufacturerLink = New Global.System.Data.DataColumn("ManufacturerLink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnManufacturerLink)
            Me.columnDistributorLink = New Global.System.Data.DataColumn("DistributorLink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistributorLink)
            Me.columnCostPerCell = New Global.System.Data.DataColumn("CostPerCell", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostPerCell)
            Me.columnWhPerCell = New Global.System.Data.DataColumn("WhPerCell", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWhPerCell)
            Me.columnCostPerWh = New Global.System.Data.DataColumn("CostPerWh", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostPerWh)
            Me.columnChemistry = New Global.System.Data.DataColumn("Chemistry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemistry)
            Me.columnTestedBy = New Global.System.Data.DataColumn("TestedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTestedBy)
            Me.columnHasGraph = New Global.System.Data.DataColumn("HasGraph", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHasGraph)
            Me.columnHasPreset = New Global.System.Data.DataColumn("HasPreset", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHasPreset)
            Me.columnCustomFuel = New Global.System.Data.DataColumn("CustomFuel", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomFuel)
            Me.columnLCD1 = New Global.System.Data.DataColumn("LCD1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLCD1)
            Me.columnLCD2 = New Global.System.Data.DataColumn("LCD2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLCD2)
            Me.columnPresetVer = New Global.System.Data.DataColumn("PresetVer", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPresetVer)
            Me.columnCharger = New Global.System.Data.DataColumn("Charger", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCharger)
            Me.columnCopyCNT = New Global.System.Data.DataColumn("CopyCNT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCopyCNT)
            Me.columnPresetData = New Global.System.Data.DataColumn("PresetData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPresetData)
            Me.columnRatedCapacity = New Global.System.Data.DataColumn("RatedCapacity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatedCapacity)
            Me.columnRatedDschC = New Global.System.Data.DataColumn("RatedDschC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRatedDschC)
            Me.columnTempTested = New Global.System.Data.DataColumn("TempTested", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTempTested)
            Me.columnChargeCRate = New Global.System.Data.DataColumn("ChargeCRate", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChargeCRate)
            Me.columnChgMinutes = New Global.System.Data.DataColumn("ChgMinutes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChgMinutes)
            Me.columnDschCRate = New Global.System.Data.DataColumn("DschCRate", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDschCRate)
            Me.columnDschAhOUT = New Global.System.Data.DataColumn("DschAhOUT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDschAhOUT)
            Me.columnChgVolts = New Global.System.Data.DataColumn("ChgVolts", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChgVolts)
            Me.columnDschVolts = New Global.System.Data.DataColumn("DschVolts", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDschVolts)
            Me.columnAvgDschVolts = New Global.System.Data.DataColumn("AvgDschVolts", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgDschVolts)
            Me.columnCycleLife80 = New Global.System.Data.DataColumn("CycleLife80", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCycleLife80)
            Me.columnCyclesTested = New Global.System.Data.DataColumn("CyclesTested", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCyclesTested)
            Me.columnInternalRes = New Global.System.Data.DataColumn("InternalRes", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInternalRes)
            Me.columnDeleteNow = New Global.System.Data.DataColumn("DeleteNow", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeleteNow)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCRC32}, true))
            Me.columnCRC32.AllowDBNull = false
            Me.columnCRC32.Unique = true
            Me.columnCostPerCell.DefaultValue = CType(0,Single)
            Me.columnWhPerCell.DefaultValue = CType(0,Single)
            Me.columnCostPerWh.DefaultValue = CType(0,Single)
            Me.columnHasGraph.Caption = "Graph"
            Me.columnHasGraph.DefaultValue = false
            Me.columnHasPreset.Caption = "Preset"
            Me.columnHasPreset.DefaultValue = false
            Me.columnCustomFuel.Caption = "Fuel"
            Me.columnCustomFuel.DefaultValue = false
            Me.columnPresetVer.DefaultValue = CType(0,Single)
            Me.columnCopyCNT.DefaultValue = CType(0,Integer)
            Me.columnRatedCapacity.Caption = "Cap."
            Me.columnRatedDschC.Caption = "C"
            Me.columnChargeCRate.DefaultValue = CType(0,Single)
            Me.columnDschCRate.DefaultValue = CType(0,Single)
            Me.columnChgVolts.DefaultValue = CType(0,Single)
            Me.columnDschVolts.DefaultValue = CType(0,Single)
            Me.columnCycleLife80.Caption = "Cyc80%"
            Me.columnCycleLife80.DefaultValue = CType(0,Integer)
            Me.columnCyclesTested.DefaultValue = CType(0,Integer)
            Me.columnInternalRes.DefaultValue = CType(0,Single)
            Me.columnDeleteNow.DefaultValue = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewWebPresets2Row() As WebPresets2Row
            Return CType(Me.NewRow,WebPresets2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WebPresets2Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WebPresets2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent WebPresets2RowChanged(Me, New WebPresets2RowChangeEvent(CType(e.Row,WebPresets2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent WebPresets2RowChanging(Me, New WebPresets2RowChangeEvent(CType(e.Row,WebPresets2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WebPresets2RowDeleted(Me, New WebPresets2RowChangeEvent(CType(e.Row,WebPresets2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WebPresets2RowDeleting(Me, New WebPresets2RowChangeEvent(CType(e.Row,WebPresets2Row), e.Action))
        End Sub
        
    End Class
    
End Class
