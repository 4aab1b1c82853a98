''' <summary>
''' Builds a tax notice report for one ward. The caller first sets the public fields. On load, the
''' form reads the matching Property_Master rows, optionally limited to a range on a caller-chosen
''' column. Each row is copied, together with the Settings row, into a typed PropertyMaster table.
''' That table and two empty companion tables are bound as a DataSet to a rptSuchnaNotice shown in
''' the viewer, and the report is handed to ReleaseReport when the form closes.
''' </summary>
Public Class frmSuchnaNotice

    ''' <summary>
    ''' The caller sets these before the form loads. A non-empty FormNumber switches on range mode,
    ''' ReportType names the column the range applies to, and PrabhagNo is the ward. FromNo and ToNo
    ''' are not read by this form.
    ''' </summary>
    Public FormNumber, FormNumberFrom, PrabhagNo, FromNo, ToNo, ReportType As String

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example
    ''' O'Neil becomes O''Neil. Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' The WHERE 1=0 query returns no rows, only the table's schema. A name is accepted only if it
    ''' matches a real column, and the column's own spelling is returned. Any other name, or
    ''' Nothing, throws, and Load's Catch shows the message.
    ''' </summary>
    Private Function PropertyColumnName(ByVal value As String) As String
        Dim dtColumns As System.Data.DataTable = DB.ReturnDataTable("SELECT * FROM Property_Master WHERE 1=0")
        If value Is Nothing OrElse Not dtColumns.Columns.Contains(value) Then
            Throw New System.ArgumentException("Unknown Property_Master column: " & value)
        End If
        Return dtColumns.Columns(value).ColumnName
    End Function

    Private Sub PropertyViewer_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim rptDocument As New rptSuchnaNotice
            Dim dtProperty As New ReportData.PropertyMasterDataTable
            Dim dtFloor As New ReportData.PropertyFloorDataTable
            Dim dtOldPropertyTax As New ReportData.OldPropertyTaxDataTable

            Dim lviFloor As New FloorListViewItem
            Dim dtFloorData As System.Data.DataTable
            Dim drFloor As System.Data.DataRow
            Dim dsData As New System.Data.DataSet("ReportData")

            Dim sSQL, sAddress, sOldPropertyNumber, sNewPropertyNumber, _
            sOwner, sPrabhag, sPropertyID As String

            Dim dNetTax, dEducationCess, dServiceTax, dFireTax, dTreeTax, dGross, dOpenPlot As Decimal

            Dim SwachtaTax, dTotalArea, dTaxableValue, DVEducationCess As Decimal
            Dim STenant As String

            ' Range mode keeps rows whose column value lies between FormNumber (lower bound) and
            ' FormNumberFrom (upper bound), both inclusive and both compared as quoted literals.
            ' For example, 10 and 20 give column >= '10' And column <= '20' within the ward.
            If FormNumber <> "" Then
                Dim sReportColumn As String = PropertyColumnName(ReportType)
                sSQL = "SELECT * FROM Property_Master where " + sReportColumn + ">='" + SqlText(FormNumber) + "'" + _
                "And " + sReportColumn + "<= '" + SqlText(FormNumberFrom) + "' And NewWardNo= '" + SqlText(PrabhagNo) + "'  ORDER BY FormNumber ASC"

                dtFloorData = DB.ReturnDataTable(sSQL)
            Else
                ' Without a range, every property in the ward is included, still ordered by
                ' FormNumber.
                sSQL = "SELECT * FROM Property_Master where NewWardNo='" + SqlText(PrabhagNo) + "' ORDER BY FormNumber ASC"
                dtFloorData = DB.ReturnDataTable(sSQL)
            End If

            For i As Integer = 0 To dtFloorData.Rows.Count - 1
                sPropertyID = dtFloorData.Rows(i)("PropertyID").ToString()
                ' Convert.ToDecimal throws on a DBNull ZoneNumber. The exception ends the whole
                ' load in the Catch, so no report is shown.
                Dim VarRawZoneNo As Decimal = Convert.ToDecimal(dtFloorData.Rows(i)("ZoneNumber"))
                sPrabhag = dtFloorData.Rows(i)("NewWardNo").ToString
                sNewPropertyNumber = dtFloorData.Rows(i)("NewPropertyNumber").ToString
                sOldPropertyNumber = dtFloorData.Rows(i)("OldPropertyNumber").ToString
                sOwner = dtFloorData.Rows(i)("OwnerName").ToString
                STenant = dtFloorData.Rows(i)("TenantName").ToString
                sAddress = dtFloorData.Rows(i)("Address").ToString

                ' These assign Object to Decimal by implicit conversion. A null amount column
                ' raises a cast exception with the same effect.
                dTotalArea = dtFloorData.Rows(i)("TotalCarpetArea")

                dTaxableValue = dtFloorData.Rows(i)("FinalTaxableValue")
                dNetTax = dtFloorData.Rows(i)("FinalPropertyTax")
                dEducationCess = dtFloorData.Rows(i)("FinalEducationCess")
                DVEducationCess = dtFloorData.Rows(i)("FinalVEducationCess")
                dServiceTax = dtFloorData.Rows(i)("FinalServiceTax")
                dFireTax = dtFloorData.Rows(i)("FinalFireTax")
                dTreeTax = dtFloorData.Rows(i)("FinalTreeTax")
                SwachtaTax = dtFloorData.Rows(i)("FinalSwachtaTax")
                dGross = dtFloorData.Rows(i)("FinalGrossTax")

                dOpenPlot = dtFloorData.Rows(i)("OpenPlot")
                sOwner = StripSpaces(sOwner)
                STenant = StripSpaces(STenant)


                drFloor = dtProperty.NewRow
                drFloor("PropertyID") = sPropertyID

                drFloor("ZoneNo") = VarRawZoneNo
                drFloor("NewWardNo") = sPrabhag
                drFloor("NewPropertyNumber") = sNewPropertyNumber
                drFloor("OldPropertyNumber") = sOldPropertyNumber
                drFloor("OwnerName") = sOwner
                drFloor("TenantName") = STenant
                drFloor("Address") = sAddress
                ' The Decimal is compared to "1" after VB conversion, so OpenPlot 1 marks the row
                ' "OP" and any other value gives "-".
                If (dOpenPlot) = "1" Then
                    drFloor("OpRemark") = "OP"
                Else
                    drFloor("OpRemark") = "-"
                End If

                ' Settings is queried on each pass, and only its first row is used. An empty
                ' Settings table makes Rows(0) throw.
                Dim dtSetting As New System.Data.DataTable
                Dim SSQLSetting As String = "Select * From Settings"
                dtSetting = DB.ReturnDataTable(SSQLSetting)

                drFloor("CouncilName") = dtSetting.Rows(0)("CouncilName").ToString

                drFloor("DistrictName") = dtSetting.Rows(0)("DistrictName").ToString

                drFloor("NoticeDate") = dtSetting.Rows(0)("NoticeDate").ToString

                drFloor("Session") = dtSetting.Rows(0)("Session").ToString


                drFloor("TotalAreaSqMt") = dTotalArea

                drFloor("FinalTaxableValue") = dTaxableValue

                drFloor("FinalNetTax") = dNetTax
                drFloor("FinalEduCess") = dEducationCess
                drFloor("FinalVEduCess") = DVEducationCess
                drFloor("FinalServiceTax") = dServiceTax
                drFloor("FinalTreeTax") = dTreeTax

                drFloor("FinalFireTax") = dFireTax
                ' The Swachta amount is stored under the report's FinalGhanKachra column.
                drFloor("FinalGhanKachra") = SwachtaTax
                drFloor("FinalGrossTax") = dGross

                dtProperty.Rows.Add(drFloor)
            Next
            ' Only dtProperty receives rows here. The other two tables are added empty so the
            ' report finds every table it expects.
            dsData.Tables.Add(dtOldPropertyTax)
            dsData.Tables.Add(dtFloor)
            dsData.Tables.Add(dtProperty)

            ' Three tables were just added, so this branch runs whenever execution reaches it.
            If dsData.Tables.Count > 0 Then
                rptDocument.SetDataSource(dsData)
                Me.CrystalReportViewer1.ReportSource = rptDocument
            End If
        Catch ex As Exception
            ' Any failure while querying or binding ends up here. The viewer is then left without
            ' a report source.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The viewer is passed to ReleaseReport when the form closes.
    ''' </summary>
    Private Sub frmSuchnaNotice_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class
