' A plain stand-in for the Crystal Reports renderer (CrystalDecisions.CrystalReports.Engine), which
' can't be had here. A report only holds the DataSet given to it; CrystalReportViewer shows it.

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private _dataSource As DataSet

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            _dataSource = dataSet
        End Sub

        ' Unloads the report: the viewer shows no data from it after this.
        Public Sub Close()
            _dataSource = Nothing
        End Sub

        ' The data set last given, or Nothing; read by the viewer.
        Friend ReadOnly Property DataSource() As DataSet
            Get
                Return _dataSource
            End Get
        End Property
    End Class

    ' The base of the generated report classes (rpt*.Designer.vb).
    Public Class ReportClass
        Inherits ReportDocument

        Private ReadOnly _reportDefinition As New ReportDefinition()

        Public Overridable Property ResourceName() As String

        Public Overridable Property NewGenerator() As Boolean

        Public Overridable Property FullResourceName() As String

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return _reportDefinition
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Private ReadOnly _sections As New Dictionary(Of Integer, Section)

        ' The generated SectionN properties read Sections(N - 1).
        Public ReadOnly Property Sections(ByVal index As Integer) As Section
            Get
                If Not _sections.ContainsKey(index) Then
                    _sections(index) = New Section()
                End If
                Return _sections(index)
            End Get
        End Property
    End Class

    Public Class Section
    End Class

End Namespace
