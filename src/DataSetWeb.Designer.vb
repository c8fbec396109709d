Option Strict Off
Option Explicit On

Partial Public Class DataSetWeb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WebPresetsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As WebPresetsRow
            Get
                Return CType(Me.Rows(index),WebPresetsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebPresetsRowChanging As WebPresetsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebPresetsRowChanged As WebPresetsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebPresetsRowDeleting As WebPresetsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WebPresetsRowDeleted As WebPresetsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddWebPresetsRow(ByVal row As WebPresetsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddWebPresetsRow( _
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
                    ByVal DeleteNow As Boolean) As WebPresetsRow
            Dim rowWebPresetsRow As WebPresetsRow = CType(Me.NewRow,WebPresetsRow)
            Dim columnValuesArray() As Object = New Object() {CRC32, DateTime, UserName, Description, BrandName, ManufacturerLink, DistributorLink, CostPerCell, WhPerCell, CostPerWh, Chemistry, TestedBy, HasGraph, HasPreset, CustomFuel, LCD1, LCD2, PresetVer, Charger, CopyCNT, PresetData, RatedCapacity, RatedDschC, TempTested, ChargeCRate, ChgMinutes, DschCRate, DschAhOUT, ChgVolts, DschVolts, AvgDschVolts, CycleLife80, CyclesTested, InternalRes, DeleteNow}
            rowWebPresetsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowWebPresetsRow)
            Return rowWebPresetsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByCRC32(ByVal CRC32 As Long) As WebPresetsRow
            Return CType(Me.Rows.Find(New Object() {CRC32}),WebPresetsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WebPresetsDataTable = CType(MyBase.Clone,WebPresetsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WebPresetsDataTable()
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
        Public Function NewWebPresetsRow() As WebPresetsRow
            Return CType(Me.NewRow,WebPresetsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WebPresetsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WebPresetsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.WebPresetsRowChangedEvent) Is Nothing) Then
                RaiseEvent WebPresetsRowChanged(Me, New WebPresetsRowChangeEvent(CType(e.Row,WebPresetsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.WebPresetsRowChangingEvent) Is Nothing) Then
                RaiseEvent WebPresetsRowChanging(Me, New WebPresetsRowChangeEvent(CType(e.Row,WebPresetsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.WebPresetsRowDeletedEvent) Is Nothing) Then
                RaiseEvent WebPresetsRowDeleted(Me, New WebPresetsRowChangeEvent(CType(e.Row,WebPresetsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.WebPresetsRowDeletingEvent) Is Nothing) Then
                RaiseEvent WebPresetsRowDeleting(Me, New WebPresetsRowChangeEvent(CType(e.Row,WebPresetsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveWebPresetsRow(ByVal row As WebPresetsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetWeb = New DataSetWeb()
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
            attribute2.FixedValue = "WebPresetsDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class WebPresets2DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnCRC32 As Global.System.Data.DataColumn
        
        Private columnDateTime As Global.System.Data.DataColumn
        
        Private columnUserName As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnBrandName As Global.System.Data.DataColumn
        
        Private columnManufacturerLink As Global.System.Data.DataColumn
        
        Private columnDistributorLink As Global.System.Data.DataColumn
        
        Private columnCostPerCell As Global.System.Data.DataColumn
        
        Private columnWhPerCell As Global.System.Data.DataColumn
        
        Private columnCostPerWh As Global.System.Data.DataColumn
        
        Private columnChemistry As Global.System.Data.DataColumn
        
        Private columnTestedBy As Global.System.Data.DataColumn
        
        Private columnHasGraph As Global.System.Data.DataColumn
        
        Private columnHasPreset As Global.System.Data.DataColumn
        
        Private columnCustomFuel As Global.System.Data.DataColumn
        
        Private columnLCD1 As Global.System.Data.DataColumn
        
        Private columnLCD2 As Global.System.Data.DataColumn
        
        Private columnPresetVer As Global.System.Data.DataColumn
        
        Private columnCharger As Global.System.Data.DataColumn
        
        Private columnCopyCNT As Global.System.Data.DataColumn
        
        Private columnPresetData As Global.System.Data.DataColumn
        
        Private columnRatedCapacity As Global.System.Data.DataColumn
        
        Private columnRatedDschC As Global.System.Data.DataColumn
        
        Private columnTempTested As Global.System.Data.DataColumn
        
        Private columnChargeCRate As Global.System.Data.DataColumn
        
        Private columnChgMinutes As Global.System.Data.DataColumn
        
        Private columnDschCRate As Global.System.Data.DataColumn
        
        Private columnDschAhOUT As Global.System.Data.DataColumn
        
        Private columnChgVolts As Global.System.Data.DataColumn
        
        Private columnDschVolts As Global.System.Data.DataColumn
        
        Private columnAvgDschVolts As Global.System.Data.DataColumn
        
        Private columnCycleLife80 As Global.System.Data.DataColumn
        
        Private columnCyclesTested As Global.System.Data.DataColumn
        
        Private columnInternalRes As Global.System.Data.DataColumn
        
        Private columnDeleteNow As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "WebPresets2"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CRC32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCRC32
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DateTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateTime
            End Get
        End Property
        
    End Class
    
End Class
