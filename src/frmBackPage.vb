Imports System.Windows.Forms
''' <summary>
''' Builds a back-page report for the properties in one ward and shows it in a Crystal Reports
''' viewer when the form opens. The caller sets PrabhagNo and, optionally, FormNumber,
''' FormNumberFrom and ReportType before showing the form, because the Load handler reads them. For
''' each property, the handler checks the Objection table to decide whether the master row's Final
''' values appear, sums the afterobjection rows into appeal figures, and adds council settings. All
''' of these go into one PropertyMaster row. When the form closes, the viewer is passed to
''' ReleaseReport.
''' </summary>
Public Class frmBackPage

    ''' <summary>
    ''' Lower bound of the range, compared against the column named by ReportType; when it is empty,
    ''' the whole ward is reported.
    ''' </summary>
    Public FormNumber As String
    Public FormNumberFrom As String
    Public PrabhagNo As String
    Public GrandTotal As Integer = 0
    Public PTotal As Integer = 0
    Public STotal As Integer = 0
    Public ETotal As Integer = 0
    Public FTotal As Integer = 0
    Public TTotal As Integer = 0
    Public FromNo As String
    Public ToNo As String
    ''' <summary>
    ''' A column name spliced directly into the SQL text, not a quoted value, so it must name a real
    ''' Property_Master column.
    ''' </summary>
    Public ReportType As String
    Public CPTotal As Integer = 0
    Public CSTotal As Integer = 0
    Public CETotal As Integer = 0
    Public CFTotal As Integer = 0
    Public CTTotal As Integer = 0
    Public CGrandTotal As Integer = 0
    ''' <summary>
    ''' Runs once on Load and fills dtMaster with exactly one row per Property_Master row matched,
    ''' in FormNumber order.
    ''' </summary>
    Private Sub frmDemandNotice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim rptObj As rptBackPage = New rptBackPage
            Dim dtLocal As DataTable
            Dim dtObjection As DataTable
            Dim sSql As String
            Dim dataRow As DataRow
            Dim dtMaster As ReportData.PropertyMasterDataTable = New ReportData.PropertyMasterDataTable
            Dim dtOTax As ReportData.OldPropertyTaxDataTable = New ReportData.OldPropertyTaxDataTable
            Dim dtFDetail As ReportData.FloorDetailsDataTable = New ReportData.FloorDetailsDataTable
            Dim dsReport As DataSet = New DataSet("ReportData")
            Dim FloorItms As FloorListViewItem = New FloorListViewItem
            Dim PropertyId, PropertyNo, OLDFTAXABLE, OLDFNETTAX, OLDFECESS, OLDFVEDUCESS, OLDFSTAX, OLDFTREETAX, OLDFFIRETX, OLDFGHANKACRA, OLDFGTOTAL, HearingText As String
            Dim AppealTaxableValue, AppealNetTax, AppealEduCess, AppealVEduCess, AppealServiceTax As String
            Dim AppealTreeTax, AppealFireTax, AppealGhanKachra, AppealGrossTax As String
            Dim s As String
            ' FormNumberFrom and ReportType are used only in this branch; an empty FormNumber
            ' ignores them.
            If FormNumber <> "" Then
                ' Both bounds are inclusive and sent as quoted text, with single quotes doubled so
                ' a value like O'Neil stays inside its literal.
                s = "SELECT * FROM Property_Master where " & ReportType & ">='" & Replace(FormNumber, "'", "''") & "'And " & ReportType & "<= '" & Replace(FormNumberFrom, "'", "''") & "' And NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY FormNumber ASC"
                dtLocal = DB.ReturnDataTable(s)
            Else
                s = "SELECT * FROM Property_Master where NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY FormNumber ASC"
                dtLocal = DB.ReturnDataTable(s)
            End If

            For i As Integer = 0 To dtLocal.Rows.Count - 1
                PropertyId = dtLocal.Rows(i)("PropertyID").ToString
                PropertyNo = dtLocal.Rows(i)("NewPropertyNumber").ToString

                ' PropertyID is inserted unquoted, so this query relies on the ID text being
                ' numeric.
                sSql = "SELECT * FROM Objection where PropertyID=" & PropertyId
                dtObjection = DB.ReturnDataTable(sSql)
                ' Any objection row is enough; the figures shown come from the master row's Final
                ' columns, not from the Objection rows themselves.
                If dtObjection.Rows.Count > 0 Then
                    OLDFTAXABLE = dtLocal.Rows(i)("FinalTaxableValue").ToString
                    OLDFNETTAX = dtLocal.Rows(i)("FinalPropertyTax").ToString
                    OLDFECESS = dtLocal.Rows(i)("FinalEducationCess").ToString
                    OLDFVEDUCESS = dtLocal.Rows(i)("FinalVEducationCess").ToString
                    OLDFSTAX = dtLocal.Rows(i)("FinalServiceTax").ToString
                    OLDFFIRETX = dtLocal.Rows(i)("FinalFireTax").ToString
                    OLDFTREETAX = dtLocal.Rows(i)("FinalTreeTax").ToString
                    OLDFGHANKACRA = dtLocal.Rows(i)("FinalSwachtaTax").ToString
                    OLDFGTOTAL = dtLocal.Rows(i)("FinalGrossTax").ToString
                    HearingText = "Hearing"
                Else
                    ' A single space rather than an empty string or zero, so the report prints a
                    ' blank cell for properties with no objection.
                    OLDFNETTAX = " "
                    OLDFTAXABLE = " "
                    OLDFECESS = " "
                    OLDFVEDUCESS = " "
                    OLDFSTAX = " "
                    OLDFTREETAX = " "
                    OLDFFIRETX = " "
                    OLDFGHANKACRA = " "
                    OLDFGTOTAL = " "
                    HearingText = " "
                End If

                s = "Select * From afterobjection Where PropertyId =" & PropertyId
                Dim dtafterobjection As DataTable
                dtafterobjection = DB.ReturnDataTable(s)

                ' These are declared inside the loop but explicitly reset below, so sums never
                ' carry over from the previous property.
                Dim ApTaxableValue, ApNetTax, ApEduCess, ApVEduCess, ApServiceTax As Integer
                Dim ApTreeTax, ApFireTax, ApGhanKachra As Integer
                Dim ApGrossTax As Decimal
                ApTaxableValue = 0
                ApNetTax = 0
                ApEduCess = 0
                ApVEduCess = 0
                ApServiceTax = 0
                ApFireTax = 0
                ApTreeTax = 0
                ApGhanKachra = 0
                ApGrossTax = 0

                ' Each column arrives as text and is added to a number; VB converts the text
                ' first, so a null or non-numeric cell throws an exception and the Catch ends the
                ' whole report. The sums are stored back into Integers, so fractions are rounded
                ' at each step. For example, net tax rows 100.4 and 200.4 give 100 and then 300.
                ' ApGrossTax is Decimal, so the same rows give 300.8.
                For k As Integer = 0 To dtafterobjection.Rows.Count - 1
                    ApTaxableValue = ApTaxableValue + dtafterobjection.Rows(k)("RateableValue").ToString
                    ApNetTax = ApNetTax + dtafterobjection.Rows(k)("PropertyTax").ToString
                    ApEduCess = ApEduCess + dtafterobjection.Rows(k)("EducationCess").ToString
                    ApVEduCess = ApVEduCess + dtafterobjection.Rows(k)("VEducationCess").ToString
                    ApServiceTax = ApServiceTax + dtafterobjection.Rows(k)("ServiceTax").ToString
                    ApFireTax = ApFireTax + dtafterobjection.Rows(k)("FireTax").ToString
                    ApTreeTax = ApTreeTax + dtafterobjection.Rows(k)("TreeTax").ToString
                    ApGhanKachra = ApGhanKachra + dtafterobjection.Rows(k)("SwachtaTax").ToString
                    ApGrossTax = ApGrossTax + dtafterobjection.Rows(k)("GrossTax").ToString
                Next
                ' With no afterobjection rows, blanks are used instead of the zero sums, so "no
                ' appeal" and "appeal totalling 0" look different.
                If dtafterobjection.Rows.Count > 0 Then
                    ' The Integer and Decimal sums become their text form here, because the Appeal
                    ' variables are Strings.
                    AppealTaxableValue = ApTaxableValue
                    AppealGrossTax = ApGrossTax
                    AppealNetTax = ApNetTax
                    AppealVEduCess = ApVEduCess
                    AppealEduCess = ApEduCess
                    AppealServiceTax = ApServiceTax
                    AppealTreeTax = ApTreeTax
                    AppealFireTax = ApFireTax
                    AppealGhanKachra = ApGhanKachra
                Else
                    AppealTaxableValue = " "
                    AppealGrossTax = " "
                    AppealNetTax = " "
                    AppealVEduCess = " "
                    AppealEduCess = " "
                    AppealServiceTax = " "
                    AppealTreeTax = " "
                    AppealFireTax = " "
                    AppealGhanKachra = " "
                End If
                dataRow = dtMaster.NewRow

                dataRow("PropertyID") = PropertyId
                dataRow("NewPropertyNumber") = PropertyNo

                dataRow("ObjTaxableValue") = OLDFTAXABLE
                dataRow("ObjNetTax") = OLDFNETTAX
                dataRow("ObjEduCess") = OLDFECESS
                dataRow("ObjVEduCess") = OLDFVEDUCESS
                dataRow("ObjServiceTax") = OLDFSTAX
                dataRow("ObjTreeTax") = OLDFTREETAX
                dataRow("ObjFireTax") = OLDFFIRETX
                dataRow("ObjGhanKachra") = OLDFGHANKACRA
                dataRow("ObjGrossTax") = OLDFGTOTAL

                dataRow("AppealTaxableValue") = AppealTaxableValue
                dataRow("AppealNetTax") = AppealNetTax
                dataRow("AppealEduCess") = AppealEduCess
                dataRow("AppealVEduCess") = AppealVEduCess
                dataRow("AppealServiceTax") = AppealServiceTax
                dataRow("AppealTreeTax") = AppealTreeTax
                dataRow("AppealFireTax") = AppealFireTax
                dataRow("AppealGhanKachra") = AppealGhanKachra
                dataRow("AppealGrossTax") = AppealGrossTax

                dataRow("HearingText") = HearingText

                ' Settings is queried again for every property. Only its first row is used, and an
                ' empty Settings table throws an exception, which stops the report.
                Dim dtSettings As DataTable = New DataTable
                sSql = "Select * From Settings"
                dtSettings = DB.ReturnDataTable(sSql)
                dataRow("CouncilName") = dtSettings.Rows(0)("CouncilName").ToString
                dataRow("DistrictName") = dtSettings.Rows(0)("DistrictName").ToString
                dataRow("Session") = dtSettings.Rows(0)("Session").ToString

                dtMaster.Rows.Add(dataRow)
            Next
            ' The DataSet is named ReportData so the table names match what rptBackPage expects.
            ' dtOTax and dtFDetail are added with no rows filled in this method.
            dsReport.Tables.Add(dtMaster)
            dsReport.Tables.Add(dtOTax)
            dsReport.Tables.Add(dtFDetail)
            If dsReport.Tables.Count > 0 Then
                ' The viewer is given the report only after every row is built; an exception
                ' anywhere leaves the viewer with no source.
                rptObj.SetDataSource(dsReport)
                Me.CrystalReportViewer1.ReportSource = rptObj
            End If
        Catch ex As Exception
            ' Rows built before the failure are discarded, and the user sees only the exception
            ' text.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmBackPage_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Called on every close so that the report loaded into the viewer is released along with
        ' the form.
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class
