Partial Public Class ReportData
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class PropertyFloorDataTable
        Inherits Global.System.Data.TypedTableBase(Of PropertyFloorRow)
        
        Private columnPropertyID As Global.System.Data.DataColumn
        
        Private columnFloor As Global.System.Data.DataColumn
        
        Private columnConstructionYear As Global.System.Data.DataColumn
        
        Private columnConstructionType As Global.System.Data.DataColumn
        
        Private columnUsageType As Global.System.Data.DataColumn
        
        Private columnAreaType As Global.System.Data.DataColumn
        
        Private columnCarpetAreaSqFt As Global.System.Data.DataColumn
        
        Private columnCarpetAreaSqMt As Global.System.Data.DataColumn
        
        Private columnValuationRateSqFt As Global.System.Data.DataColumn
        
        Private columnValuationRateSqMt As Global.System.Data.DataColumn
        
        Private columnValue As Global.System.Data.DataColumn
        
        Private columnDepriciation As Global.System.Data.DataColumn
        
        Private columnValueAfterDepriciation As Global.System.Data.DataColumn
        
        Private columnMaintenanceExpanse As Global.System.Data.DataColumn
        
        Private columnTaxableValue As Global.System.Data.DataColumn
        
        Private columnRentAmount As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "PropertyFloor"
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
        Public ReadOnly Property PropertyIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPropertyID
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PropertyFloorRowDeleting As PropertyFloorRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PropertyFloorRowDeleted As PropertyFloorRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPropertyID = MyBase.Columns("PropertyID")
            Me.columnFloor = MyBase.Columns("Floor")
            Me.columnConstructionYear = MyBase.Columns("ConstructionYear")
            Me.columnConstructionType = MyBase.Columns("ConstructionType")
            Me.columnUsageType = MyBase.Columns("UsageType")
            Me.columnAreaType = MyBase.Columns("AreaType")
            Me.columnCarpetAreaSqFt = MyBase.Columns("CarpetAreaSqFt")
            Me.columnCarpetAreaSqMt = MyBase.Columns("CarpetAreaSqMt")
            Me.columnValuationRateSqFt = MyBase.Columns("ValuationRateSqFt")
            Me.columnValuationRateSqMt = MyBase.Columns("ValuationRateSqMt")
            Me.columnValue = MyBase.Columns("Value")
            Me.columnDepriciation = MyBase.Columns("Depriciation")
            Me.columnValueAfterDepriciation = MyBase.Columns("ValueAfterDepriciation")
            Me.columnMaintenanceExpanse = MyBase.Columns("MaintenanceExpanse")
            Me.columnTaxableValue = MyBase.Columns("TaxableValue")
            Me.columnRentAmount = MyBase.Columns("RentAmount")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPropertyID = New Global.System.Data.DataColumn("PropertyID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPropertyID)
            Me.columnFloor = New Global.System.Data.DataColumn("Floor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFloor)
            Me.columnConstructionYear = New Global.System.Data.DataColumn("ConstructionYear", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConstructionYear)
            Me.columnConstructionType = New Global.System.Data.DataColumn("ConstructionType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConstructionType)
            Me.columnUsageType = New Global.System.Data.DataColumn("UsageType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsageType)
            Me.columnAreaType = New Global.System.Data.DataColumn("AreaType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAreaType)
            Me.columnCarpetAreaSqFt = New Global.System.Data.DataColumn("CarpetAreaSqFt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCarpetAreaSqFt)
            Me.columnCarpetAreaSqMt = New Global.System.Data.DataColumn("CarpetAreaSqMt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCarpetAreaSqMt)
            Me.columnValuationRateSqFt = New Global.System.Data.DataColumn("ValuationRateSqFt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValuationRateSqFt)
            Me.columnValuationRateSqMt = New Global.System.Data.DataColumn("ValuationRateSqMt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValuationRateSqMt)
            Me.columnValue = New Global.System.Data.DataColumn("Value", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue)
            Me.columnDepriciation = New Global.System.Data.DataColumn("Depriciation", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepriciation)
            Me.columnValueAfterDepriciation = New Global.System.Data.DataColumn("ValueAfterDepriciation", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueAfterDepriciation)
            Me.columnMaintenanceExpanse = New Global.System.Data.DataColumn("MaintenanceExpanse", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaintenanceExpanse)
            Me.columnTaxableValue = New Global.System.Data.DataColumn("TaxableValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxableValue)
            Me.columnRentAmount = New Global.System.Data.DataColumn("RentAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRentAmount)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PropertyFloorRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PropertyFloorRow)
        End Function
        
    End Class
    
End Class
