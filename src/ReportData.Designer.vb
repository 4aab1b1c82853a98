'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("ReportData"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class ReportData
    Inherits Global.System.Data.DataSet
    
    Private tablePropertyMaster As PropertyMasterDataTable
    
    Private tablePropertyFloor As PropertyFloorDataTable
    
    Private tableOldPropertyTax As OldPropertyTaxDataTable
    
    Private tableFloorDetails As FloorDetailsDataTable

    Private relationPropertyMaster_PropertyFloor As Global.System.Data.DataRelation

    Private relationOldPropertyTax_PropertyMaster As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New()
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("PropertyMaster")) Is Nothing) Then
                MyBase.Tables.Add(New PropertyMasterDataTable(ds.Tables("PropertyMaster")))
            End If
            If (Not (ds.Tables("PropertyFloor")) Is Nothing) Then
                MyBase.Tables.Add(New PropertyFloorDataTable(ds.Tables("PropertyFloor")))
            End If
            If (Not (ds.Tables("OldPropertyTax")) Is Nothing) Then
                MyBase.Tables.Add(New OldPropertyTaxDataTable(ds.Tables("OldPropertyTax")))
            End If
            If (Not (ds.Tables("FloorDetails")) Is Nothing) Then
                MyBase.Tables.Add(New FloorDetailsDataTable(ds.Tables("FloorDetails")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PropertyMaster() As PropertyMasterDataTable
        Get
            Return Me.tablePropertyMaster
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PropertyFloor() As PropertyFloorDataTable
        Get
            Return Me.tablePropertyFloor
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OldPropertyTax() As OldPropertyTaxDataTable
        Get
            Return Me.tableOldPropertyTax
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FloorDetails() As FloorDetailsDataTable
        Get
            Return Me.tableFloorDetails
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ReportData = CType(MyBase.Clone,ReportData)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("PropertyMaster")) Is Nothing) Then
                MyBase.Tables.Add(New PropertyMasterDataTable(ds.Tables("PropertyMaster")))
            End If
            If (Not (ds.Tables("PropertyFloor")) Is Nothing) Then
                MyBase.Tables.Add(New PropertyFloorDataTable(ds.Tables("PropertyFloor")))
            End If
            If (Not (ds.Tables("OldPropertyTax")) Is Nothing) Then
                MyBase.Tables.Add(New OldPropertyTaxDataTable(ds.Tables("OldPropertyTax")))
            End If
            If (Not (ds.Tables("FloorDetails")) Is Nothing) Then
                MyBase.Tables.Add(New FloorDetailsDataTable(ds.Tables("FloorDetails")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tablePropertyMaster = CType(MyBase.Tables("PropertyMaster"),PropertyMasterDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePropertyMaster) Is Nothing) Then
                Me.tablePropertyMaster.InitVars
            End If
        End If
        Me.tablePropertyFloor = CType(MyBase.Tables("PropertyFloor"),PropertyFloorDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePropertyFloor) Is Nothing) Then
                Me.tablePropertyFloor.InitVars
            End If
        End If
        Me.tableOldPropertyTax = CType(MyBase.Tables("OldPropertyTax"),OldPropertyTaxDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOldPropertyTax) Is Nothing) Then
                Me.tableOldPropertyTax.InitVars
            End If
        End If
        Me.tableFloorDetails = CType(MyBase.Tables("FloorDetails"),FloorDetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFloorDetails) Is Nothing) Then
                Me.tableFloorDetails.InitVars
            End If
        End If
        Me.relationPropertyMaster_PropertyFloor = Me.Relations("PropertyMaster_PropertyFloor")
        Me.relationOldPropertyTax_PropertyMaster = Me.Relations("OldPropertyTax_PropertyMaster")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "ReportData"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/ReportData.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablePropertyMaster = New PropertyMasterDataTable()
        MyBase.Tables.Add(Me.tablePropertyMaster)
        Me.tablePropertyFloor = New PropertyFloorDataTable()
        MyBase.Tables.Add(Me.tablePropertyFloor)
        Me.tableOldPropertyTax = New OldPropertyTaxDataTable()
        MyBase.Tables.Add(Me.tableOldPropertyTax)
        Me.tableFloorDetails = New FloorDetailsDataTable()
        MyBase.Tables.Add(Me.tableFloorDetails)
        Me.relationPropertyMaster_PropertyFloor = New Global.System.Data.DataRelation("PropertyMaster_PropertyFloor", New Global.System.Data.DataColumn() {Me.tablePropertyMaster.PropertyIDColumn}, New Global.System.Data.DataColumn() {Me.tablePropertyFloor.PropertyIDColumn}, false)
        Me.Relations.Add(Me.relationPropertyMaster_PropertyFloor)
        Me.relationOldPropertyTax_PropertyMaster = New Global.System.Data.DataRelation("OldPropertyTax_PropertyMaster", New Global.System.Data.DataColumn() {Me.tableOldPropertyTax.PropertyIDColumn}, New Global.System.Data.DataColumn() {Me.tablePropertyMaster.PropertyIDColumn}, false)
        Me.Relations.Add(Me.relationOldPropertyTax_PropertyMaster)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializePropertyMaster() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializePropertyFloor() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeOldPropertyTax() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeFloorDetails() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As ReportData = New ReportData()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class PropertyMasterDataTable
        Inherits Global.System.Data.TypedTableBase(Of PropertyMasterRow)
        
        Private columnPropertyID As Global.System.Data.DataColumn
        
        Private columnZoneNo As Global.System.Data.DataColumn
        
        Private columnNewWardNo As Global.System.Data.DataColumn
        
        Private columnNewPropertyNumber As Global.System.Data.DataColumn
        
        Private columnOldPropertyNumber As Global.System.Data.DataColumn
        
        Private columnOldRatableValue As Global.System.Data.DataColumn
        
        Private columnOldPropertyTax As Global.System.Data.DataColumn
        
        Private columnOldArea As Global.System.Data.DataColumn
        
        Private columnConstructionYear As Global.System.Data.DataColumn
        
        Private columnOwnerName As Global.System.Data.DataColumn
        
        Private columnTenantName As Global.System.Data.DataColumn
        
        Private columnTaxablePropertyValue As Global.System.Data.DataColumn
        
        Private columnNettTax As Global.System.Data.DataColumn
        
        Private columnEducationCess As Global.System.Data.DataColumn
        
        Private columnServiceTax As Global.System.Data.DataColumn
        
        Private columnFireTax As Global.System.Data.DataColumn
        
        Private columnTreeTax As Global.System.Data.DataColumn
        
        Private columnGrossTax As Global.System.Data.DataColumn
        
        Private columnTotalAreaSqMt As Global.System.Data.DataColumn
        
        Private columnTotalAreaSqFt As Global.System.Data.DataColumn
        
        Private columnOpenLandArea As Global.System.Data.DataColumn
        
        Private columnFloorTotalValuation As Global.System.Data.DataColumn
        
        Private columnNonRentedFloorsValuation As Global.System.Data.DataColumn
        
        Private columnTotalDepriciation As Global.System.Data.DataColumn
        
        Private columnTotalRent As Global.System.Data.DataColumn
        
        Private columnUsageType As Global.System.Data.DataColumn
        
        Private columnConstructionType As Global.System.Data.DataColumn
        
        Private columnConstructionYears As Global.System.Data.DataColumn
        
        Private columnOpenLandAreaSqMt As Global.System.Data.DataColumn
        
        Private columnMaintenanceExpanse As Global.System.Data.DataColumn
        
        Private columnValueAfterDepriciation As Global.System.Data.DataColumn
        
        Private columnAddress As Global.System.Data.DataColumn
        
        Private columnResGross As Global.System.Data.DataColumn
        
        Private columnResEdu As Global.System.Data.DataColumn
        
        Private columnResService As Global.System.Data.DataColumn
        
        Private columnResFire As Global.System.Data.DataColumn
        
        Private columnResTree As Global.System.Data.DataColumn
        
        Private columnMapPath As Global.System.Data.DataColumn
        
        Private columnPicPath As Global.System.Data.DataColumn
        
        Private columnOldWardNo As Global.System.Data.DataColumn
        
        Private columnGhanKachra As Global.System.Data.DataColumn
        
        Private columnMalNisaran As Global.System.Data.DataColumn
        
        Private columnFinalTaxableValue As Global.System.Data.DataColumn
        
        Private columnFinalNetTax As Global.System.Data.DataColumn
        
        Private columnFinalEduCess As Global.System.Data.DataColumn
        
        Private columnFinalServiceTax As Global.System.Data.DataColumn
        
        Private columnFinalTreeTax As Global.System.Data.DataColumn
        
        Private columnFinalFireTax As Global.System.Data.DataColumn
        
        Private columnFinalGhanKachra As Global.System.Data.DataColumn
        
        Private columnFinalMalNisaran As Global.System.Data.DataColumn
        
        Private columnFinalGrossTax As Global.System.Data.DataColumn
        
        Private columnOldTaxableValue As Global.System.Data.DataColumn
        
        Private columnValuationRate As Global.System.Data.DataColumn
        
        Private columnOldCarpetArea As Global.System.Data.DataColumn
        
        Private columnThreeTimesRatableValue As Global.System.Data.DataColumn
        
        Private columnCarpetArea As Global.System.Data.DataColumn
        
        Private columnFlatsNo As Global.System.Data.DataColumn
        
        Private columnLegal As Global.System.Data.DataColumn
        
        Private columnHouseNo As Global.System.Data.DataColumn
        
        Private columnHearingNetTax As Global.System.Data.DataColumn
        
        Private columnHearingFrTax As Global.System.Data.DataColumn
        
        Private columnHearingTrTax As Global.System.Data.DataColumn
        
        Private columnHearingMalNis As Global.System.Data.DataColumn
        
        Private columnHearingSrvcTax As Global.System.Data.DataColumn
        
        Private columnHearingGhnKachra As Global.System.Data.DataColumn
        
        Private columnHearingEduCess As Global.System.Data.DataColumn
        
        Private columnHearingGrssTax As Global.System.Data.DataColumn
        
        Private columnNewRateableValue As Global.System.Data.DataColumn
        
        Private columnWardMarathiName As Global.System.Data.DataColumn
        
        Private columnCode As Global.System.Data.DataColumn
        
        Private columnExtensionRatableValue As Global.System.Data.DataColumn
        
        Private columnExtensionArea As Global.System.Data.DataColumn
        
        Private columnFinalVEduCess As Global.System.Data.DataColumn
        
        Private columnPropertyChange As Global.System.Data.DataColumn
        
        Private columnOldAreaTaxableValue As Global.System.Data.DataColumn
        
        Private columnNoticeDate As Global.System.Data.DataColumn
        
        Private columnSession As Global.System.Data.DataColumn
        
        Private columnDistrictName As Global.System.Data.DataColumn
        
        Private columnCouncilName As Global.System.Data.DataColumn
        
        Private columnInWords As Global.System.Data.DataColumn
        
        Private columnBillId As Global.System.Data.DataColumn
        
        Private columnBillDate As Global.System.Data.DataColumn
        
        Private columnEducationCessPC As Global.System.Data.DataColumn
        
        Private columnServiceTaxPC As Global.System.Data.DataColumn
        
        Private columnOpRemark As Global.System.Data.DataColumn
        
        Private columnObjectionOn As Global.System.Data.DataColumn
        
        Private columnApplicationDate As Global.System.Data.DataColumn
        
        Private columnApplicationBy As Global.System.Data.DataColumn
        
        Private columnRemark As Global.System.Data.DataColumn
        
        Private columnHearingDate As Global.System.Data.DataColumn
        
        Private columnHearingTime As Global.System.Data.DataColumn
        
        Private columnLongitude As Global.System.Data.DataColumn
        
        Private columnLatitude As Global.System.Data.DataColumn
        
        Private columnContactNo As Global.System.Data.DataColumn
        
        Private columnObjectionId As Global.System.Data.DataColumn
        
        Private columnObjTaxableValue As Global.System.Data.DataColumn
        
        Private columnObjNetTax As Global.System.Data.DataColumn
        
        Private columnObjEduCess As Global.System.Data.DataColumn
        
        Private columnObjVEduCess As Global.System.Data.DataColumn
        
        Private columnObjServiceTax As Global.System.Data.DataColumn
        
        Private columnObjTreeTax As Global.System.Data.DataColumn
        
        Private columnObjFireTax As Global.System.Data.DataColumn
        
        Private columnObjGhanKachra As Global.System.Data.DataColumn
        
        Private columnObjGrossTax As Global.System.Data.DataColumn
        
        Private columnHearingText As Global.System.Data.DataColumn
        
        Private columnThakbakiPropertyTax As Global.System.Data.DataColumn
        
        Private columnThakbakiEducationTax As Global.System.Data.DataColumn
        
        Private columnThakbakiVEducationTax As Global.System.Data.DataColumn
        
        Private columnThakbakiTreeTax As Global.System.Data.DataColumn
        
        Private columnThakbakiFireTax As Global.System.Data.DataColumn
        
        Private columnThakbakiSwachhtaTax As Global.System.Data.DataColumn
        
        Private columnThakbakiTotalTax As Global.System.Data.DataColumn
        
        Private columnGrandPropertyTax As Global.System.Data.DataColumn
        
        Private columnGrandEducationTax As Global.System.Data.DataColumn
        
        Private columnGrandVEducationTax As Global.System.Data.DataColumn
        
        Private columnGrandTreeTax As Global.System.Data.DataColumn
        
        Private columnGrandFireTax As Global.System.Data.DataColumn
        
        Private columnGrandSwachhtaTax As Global.System.Data.DataColumn
        
        Private columnGrandTotalTax As Global.System.Data.DataColumn
        
        Private columnThakbakiServiceTax As Global.System.Data.DataColumn
        
        Private columnGrandServiceTax As Global.System.Data.DataColumn
        
        Private columnAppealTaxableValue As Global.System.Data.DataColumn
        
        Private columnAppealNetTax As Global.System.Data.DataColumn
        
        Private columnAppealEduCess As Global.System.Data.DataColumn
        
        Private columnAppealVEduCess As Global.System.Data.DataColumn
        
        Private columnAppealServiceTax As Global.System.Data.DataColumn
        
        Private columnAppealTreeTax As Global.System.Data.DataColumn
        
        Private columnAppealFireTax As Global.System.Data.DataColumn
        
        Private columnAppealGhanKachra As Global.System.Data.DataColumn
        
        Private columnAppealGrossTax As Global.System.Data.DataColumn
        
        Private columnPaymentId As Global.System.Data.DataColumn
        
        Private columnPaidDate As Global.System.Data.DataColumn
        
        Private columnPaidAmount As Global.System.Data.DataColumn
        
        Private columnChequeNo As Global.System.Data.DataColumn
        
        Private columnBankName As Global.System.Data.DataColumn
        
        Private columnChequeDate As Global.System.Data.DataColumn
        
        Private columnPaymentMd As Global.System.Data.DataColumn
        
        Private columnResiProperty As Global.System.Data.DataColumn
        
        Private columnCommProperty As Global.System.Data.DataColumn
        
        Private columnOtherProperty As Global.System.Data.DataColumn
        
        Private columnUserName As Global.System.Data.DataColumn
        
        Private columnMode As Global.System.Data.DataColumn
        
        Private columnFromDate As Global.System.Data.DataColumn
        
        Private columnToDate As Global.System.Data.DataColumn
        
        Private columnShasti As Global.System.Data.DataColumn
        
        Private columnPaidNetTax As Global.System.Data.DataColumn
        
        Private columnPaidEduCess As Global.System.Data.DataColumn
        
        Private columnPaidVEduCess As Global.System.Data.DataColumn
        
        Private columnPaidServiceTax As Global.System.Data.DataColumn
        
        Private columnPaidTreeTax As Global.System.Data.DataColumn
        
        Private columnPaidFireTax As Global.System.Data.DataColumn
        
        Private columnPaidGhanKachra As Global.System.Data.DataColumn
        
        Private columnPaidGrossTax As Global.System.Data.DataColumn
        
        Private columnPaymentOption As Global.System.Data.DataColumn
        
        Private columnReportName As Global.System.Data.DataColumn
        
        Private columnGrandThakbakiPropertyTax As Global.System.Data.DataColumn
        
        Private columnGrandThakbakiEducationTax As Global.System.Data.DataColumn
        
        Private columnGrandThakbakiVEducationTax As Global.System.Data.DataColumn
        
        Private columnGrandThakbakiServiceTax As Global.System.Data.DataColumn
        
        Private columnGrandThakbakiTreeTax As Global.System.Data.DataColumn
        
        Private columnGrandThakbakiFireTax As Global.System.Data.DataColumn
        
        Private columnGrandThakbakiSwachhtaTax As Global.System.Data.DataColumn
        
        Private columnGrandThakbakiTotalTax As Global.System.Data.DataColumn
        
        Private columnAllTotalTax As Global.System.Data.DataColumn
        
        Private columnAllTotalPropertyTax As Global.System.Data.DataColumn
        
        Private columnAllTotalEducationTax As Global.System.Data.DataColumn
        
        Private columnAllTotalVEducationTax As Global.System.Data.DataColumn
        
        Private columnAllTotalServiceTax As Global.System.Data.DataColumn
        
        Private columnAllTotalTreeTax As Global.System.Data.DataColumn
        
        Private columnAllTotalFireTax As Global.System.Data.DataColumn
        
        Private columnAllTotalSwachtaTax As Global.System.Data.DataColumn
        
        Private columnThakbakiGhankachraTax As Global.System.Data.DataColumn
        
        Private columnGrandGhankachraTax As Global.System.Data.DataColumn
        
        Private columnFinalGhanKachraVTax As Global.System.Data.DataColumn
        
        Private columnPaidGhanKachraTax As Global.System.Data.DataColumn
        
        Private columnAllTotalGhankachraTax As Global.System.Data.DataColumn
        
        Private columnGrandThakbakiGhankachraTax As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PropertyMasterRowChanging As PropertyMasterRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PropertyMasterRowChanged As PropertyMasterRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PropertyMasterRowDeleting As PropertyMasterRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PropertyMasterRowDeleted As PropertyMasterRowChangeEventHandler
        
    End Class
    
End Class
