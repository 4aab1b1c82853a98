Imports System.Data.SqlClient

''' <summary>
''' Shows and saves one property's rateable value and tax figures in the afterobjection table, keyed
''' by PropertyID. Load copies a matching row into the nine text boxes, and Save sends the boxes
''' back through RVParameters, first as an update and then as an insert when ExecDB returns False.
''' The query and the parameters both read PropertyID, so it must hold the property's id before the
''' form loads.
''' </summary>
Public Class frmAddRVafterObjection
    ''' <summary>
    ''' The property whose after-hearing figures are shown and saved; set before ShowDialog.
    ''' </summary>
    Public PropertyID As Integer

    Private Sub frmAddRVafterObjection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable = DB.ReturnDataTable("Select * From afterobjection Where PropertyId = @PropertyId", New SqlParameter() {New SqlParameter("@PropertyId", PropertyID)})
        ' When no row matches, the boxes keep their designer text. When several rows match, only
        ' row 0 is shown.
        If dt.Rows.Count > 0 Then
            txtRateableValue.Text = dt.Rows(0)("RateableValue").ToString
            txtPropertyTax.Text = dt.Rows(0)("PropertyTax").ToString
            txtEducationCess.Text = dt.Rows(0)("EducationCess").ToString
            txtVEducationCess.Text = dt.Rows(0)("VEducationCess").ToString
            txtServiceTax.Text = dt.Rows(0)("ServiceTax").ToString
            txtFireTax.Text = dt.Rows(0)("FireTax").ToString
            txtTreeTax.Text = dt.Rows(0)("TreeTax").ToString
            txtSwachtaTax.Text = dt.Rows(0)("SwachtaTax").ToString
            txtGrossTax.Text = dt.Rows(0)("GrossTax").ToString
        End If
    End Sub

    Private Function RVParameters() As SqlParameter()
        ' Val reads only the leading number of each box, so "12abc" gives 12, "1,200" gives 1 and
        ' "" gives 0, and blank figures are saved as zero. Each call builds new parameters because
        ' ADO.NET lets a SqlParameter belong to only one parameter collection at a time.
        Return New SqlParameter() {New SqlParameter("@PropertyId", PropertyID), New SqlParameter("@RateableValue", Val(txtRateableValue.Text)), New SqlParameter("@PropertyTax", Val(txtPropertyTax.Text)), New SqlParameter("@EducationCess", Val(txtEducationCess.Text)), New SqlParameter("@VEducationCess", Val(txtVEducationCess.Text)), New SqlParameter("@ServiceTax", Val(txtServiceTax.Text)), New SqlParameter("@FireTax", Val(txtFireTax.Text)), New SqlParameter("@TreeTax", Val(txtTreeTax.Text)), New SqlParameter("@SwachtaTax", Val(txtSwachtaTax.Text)), New SqlParameter("@GrossTax", Val(txtGrossTax.Text))}
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sql As String = "Update afterobjection Set RateableValue = @RateableValue, PropertyTax = @PropertyTax, EducationCess = @EducationCess, VEducationCess = @VEducationCess, ServiceTax = @ServiceTax, FireTax = @FireTax, TreeTax = @TreeTax, SwachtaTax = @SwachtaTax, GrossTax = @GrossTax Where PropertyId = @PropertyId"
        ' The insert runs only on a False result. The success message and Close follow whatever
        ' either statement returns.
        If Not DB.ExecDB(sql, RVParameters()) Then
            DB.ExecDB("Insert Into afterobjection (PropertyId, RateableValue, PropertyTax, EducationCess, VEducationCess, ServiceTax, FireTax, TreeTax, SwachtaTax, GrossTax) Values (@PropertyId, @RateableValue, @PropertyTax, @EducationCess, @VEducationCess, @ServiceTax, @FireTax, @TreeTax, @SwachtaTax, @GrossTax)", RVParameters())
        End If
        MessageBox.Show("RV details saved successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub
End Class
