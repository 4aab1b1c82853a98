Option Strict Off
Option Explicit On

Partial Public Class ReportData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PropertyFloorDataTable
        Inherits Global.System.Data.TypedTableBase(Of PropertyFloorRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PropertyFloorRowDeletedEvent) Is Nothing) Then
                RaiseEvent PropertyFloorRowDeleted(Me, New PropertyFloorRowChangeEvent(CType(e.Row,PropertyFloorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PropertyFloorRowDeletingEvent) Is Nothing) Then
                RaiseEvent PropertyFloorRowDeleting(Me, New PropertyFloorRowChangeEvent(CType(e.Row,PropertyFloorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovePropertyFloorRow(ByVal row As PropertyFloorRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ReportData = New ReportData()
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
            attribute2.FixedValue = "PropertyFloorDataTable"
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
    Partial Public Class OldPropertyTaxDataTable
        Inherits Global.System.Data.TypedTableBase(Of OldPropertyTaxRow)
        
        Private columnPropertyID As Global.System.Data.DataColumn
        
        Private columnTaxablePropertyValue As Global.System.Data.DataColumn
        
        Private columnNettTax As Global.System.Data.DataColumn
        
        Private columnEducationCess As Global.System.Data.DataColumn
        
        Private columnServiceTax As Global.System.Data.DataColumn
        
        Private columnFireTax As Global.System.Data.DataColumn
        
        Private columnTreeTax As Global.System.Data.DataColumn
        
        Private columnGrossTax As Global.System.Data.DataColumn
        
        Private columnAnnualLettingValue As Global.System.Data.DataColumn
        
        Private columnAnnualRentValue As Global.System.Data.DataColumn
        
        Private columnMaintenanceTotal As Global.System.Data.DataColumn
        
        Private columnTotalRateableValue As Global.System.Data.DataColumn
        
        Private columnTotalOldRateableValue As Global.System.Data.DataColumn
        
        Private columnGovtRateableValue As Global.System.Data.DataColumn
        
        Private columnTotalFinalRateableValue As Global.System.Data.DataColumn
        
        Private columnTotalPropertyTax As Global.System.Data.DataColumn
        
        Private columnTotalEduCess As Global.System.Data.DataColumn
        
        Private columnTotalServiceTax As Global.System.Data.DataColumn
        
        Private columnTotalTreeTax As Global.System.Data.DataColumn
        
        Private columnTotalFireTax As Global.System.Data.DataColumn
        
        Private columnTotalGhanKachra As Global.System.Data.DataColumn
        
        Private columnTotalMalNisaran As Global.System.Data.DataColumn
        
        Private columnTotalFinalTax As Global.System.Data.DataColumn
        
        Private columnHearingRV As Global.System.Data.DataColumn
        
        Private columnHearingPropertyTax As Global.System.Data.DataColumn
        
        Private columnHearingEduCess As Global.System.Data.DataColumn
        
        Private columnHearingServiceTax As Global.System.Data.DataColumn
        
        Private columnHearingTreeTax As Global.System.Data.DataColumn
        
        Private columnHearingFireTax As Global.System.Data.DataColumn
        
        Private columnHearingGhanKachra As Global.System.Data.DataColumn
        
        Private columnHearingMalNisaran As Global.System.Data.DataColumn
        
        Private columnHearingFinalTax As Global.System.Data.DataColumn
        
        Private columnWardName As Global.System.Data.DataColumn
        
        Private columnCouncilName As Global.System.Data.DataColumn
        
        Private columnDistrictName As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "OldPropertyTax"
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TaxablePropertyValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxablePropertyValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NettTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNettTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EducationCessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEducationCess
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ServiceTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FireTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFireTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TreeTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTreeTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GrossTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrossTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AnnualLettingValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnnualLettingValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AnnualRentValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnnualRentValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MaintenanceTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaintenanceTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TotalRateableValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalRateableValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TotalOldRateableValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalOldRateableValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GovtRateableValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGovtRateableValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TotalFinalRateableValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalFinalRateableValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TotalPropertyTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalPropertyTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TotalEduCessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalEduCess
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TotalServiceTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalServiceTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TotalTreeTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalTreeTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TotalFireTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalFireTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TotalGhanKachraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalGhanKachra
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TotalMalNisaranColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalMalNisaran
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TotalFinalTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalFinalTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HearingRVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHearingRV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HearingPropertyTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHearingPropertyTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HearingEduCessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHearingEduCess
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HearingServiceTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHearingServiceTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HearingTreeTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHearingTreeTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HearingFireTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHearingFireTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HearingGhanKachraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHearingGhanKachra
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HearingMalNisaranColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHearingMalNisaran
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HearingFinalTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHearingFinalTax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WardNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWardName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CouncilNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCouncilName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DistrictNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistrictName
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As OldPropertyTaxRow
            Get
                Return CType(Me.Rows(index),OldPropertyTaxRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event OldPropertyTaxRowChanging As OldPropertyTaxRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event OldPropertyTaxRowChanged As OldPropertyTaxRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event OldPropertyTaxRowDeleting As OldPropertyTaxRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event OldPropertyTaxRowDeleted As OldPropertyTaxRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddOldPropertyTaxRow(ByVal row As OldPropertyTaxRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddOldPropertyTaxRow( _
                    ByVal PropertyID As String,  _
                    ByVal TaxablePropertyValue As Decimal,  _
                    ByVal NettTax As Decimal,  _
                    ByVal EducationCess As Decimal,  _
                    ByVal ServiceTax As Decimal,  _
                    ByVal FireTax As Decimal,  _
                    ByVal TreeTax As Decimal,  _
                    ByVal GrossTax As Decimal,  _
                    ByVal AnnualLettingValue As String,  _
                    ByVal AnnualRentValue As String,  _
                    ByVal MaintenanceTotal As String,  _
                    ByVal TotalRateableValue As String,  _
                    ByVal TotalOldRateableValue As String,  _
                    ByVal GovtRateableValue As String,  _
                    ByVal TotalFinalRateableValue As String,  _
                    ByVal TotalPropertyTax As String,  _
                    ByVal TotalEduCess As String,  _
                    ByVal TotalServiceTax As String,  _
                    ByVal TotalTreeTax As String,  _
                    ByVal TotalFireTax As String,  _
                    ByVal TotalGhanKachra As String,  _
                    ByVal TotalMalNisaran As String,  _
                    ByVal TotalFinalTax As String,  _
                    ByVal HearingRV As String,  _
                    ByVal HearingPropertyTax As String,  _
                    ByVal HearingEduCess As String,  _
                    ByVal HearingServiceTax As String,  _
                    ByVal HearingTreeTax As String,  _
                    ByVal HearingFireTax As String,  _
                    ByVal HearingGhanKachra As String,  _
                    ByVal HearingMalNisaran As String,  _
                    ByVal HearingFinalTax As String,  _
                    ByVal WardName As String,  _
                    ByVal CouncilName As String,  _
                    ByVal DistrictName As String) As OldPropertyTaxRow
            Dim rowOldPropertyTaxRow As OldPropertyTaxRow = CType(Me.NewRow,OldPropertyTaxRow)
            Dim columnValuesArray() As Object = New Object() {PropertyID, TaxablePropertyValue, NettTax, EducationCess, ServiceTax, FireTax, TreeTax, GrossTax, AnnualLettingValue, AnnualRentValue, MaintenanceTotal, TotalRateableValue, TotalOldRateableValue, GovtRateableValue, TotalFinalRateableValue, TotalPropertyTax, TotalEduCess, TotalServiceTax, TotalTreeTax, TotalFireTax, TotalGhanKachra, TotalMalNisaran, TotalFinalTax, HearingRV, HearingPropertyTax, HearingEduCess, HearingServiceTax, HearingTreeTax, HearingFireTax, HearingGhanKachra, HearingMalNisaran, HearingFinalTax, WardName, CouncilName, DistrictName}
            rowOldPropertyTaxRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOldPropertyTaxRow)
            Return rowOldPropertyTaxRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OldPropertyTaxDataTable = CType(MyBase.Clone,OldPropertyTaxDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OldPropertyTaxDataTable()
        End Function
        
    End Class
    
End Class
