''' <summary>
''' Shows, adds or updates the thakbaki tax heads of one property for one bill period. Load reads
''' the current BillPeriod from Settings and selects it in cmbBillSession. It then fills the
''' property details from Property_Master and the tax boxes from any matching thakbaki row. The
''' btnSave caption, "Update" or "Save", is the state shared between the handlers: Load and
''' cmbBillSession_SelectedValueChanged set it from whether a row exists, and btnSave_Click reads it
''' to choose between UPDATE and INSERT. PropertyID must be set before the form is shown, because
''' Load queries with it.
''' </summary>
Public Class frmAddThakbaki
    Public UserId As Integer
    Dim SelectedIndex As Integer
    ''' <summary>
    ''' Backs PropertyID; it stays 0 unless the caller sets it, and Load then reads Rows(0) of the
    ''' Property_Master result without checking the row count.
    ''' </summary>
    Private _propertyId As Integer
    Public Property PropertyID() As Integer
        Get
            Return _propertyId
        End Get
        Set(ByVal value As Integer)
            _propertyId = value
        End Set
    End Property

    Private Sub frmAddThakbaki_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load
        ' Fetch Financial Year from Settings.
        Dim dtFinYear As New DataTable
        Dim selectFinYearQuery As String = "Select * From Settings"
        dtFinYear = DB.ReturnDataTable(selectFinYearQuery)
        ' Only the first Settings row is read, so its BillPeriod is treated as the current period.
        Dim financialYear As String = dtFinYear.Rows(0).Item("BillPeriod")
        ' show the current bill period in combo box
        cmbBillSession.SelectedItem = dtFinYear.Rows(0).Item("BillPeriod")

        ' Fetch property number and Address against property.
        Dim dtProperty As New DataTable
        Dim selectPropertyQuery As String = "Select * From Property_Master Where PropertyID=" & PropertyID
        dtProperty = DB.ReturnDataTable(selectPropertyQuery)
        txtPropertyNo.Text = dtProperty.Rows(0).Item("NewPropertyNumber").ToString
        txtOwnerName.Text = dtProperty.Rows(0).Item("OwnerName").ToString
        txtOccupierName.Text = dtProperty.Rows(0).Item("TenantName").ToString
        txtAddress.Text = dtProperty.Rows(0).Item("Address").ToString

        ' Fetch thakbaki of the current bill period.
        Dim dt As New DataTable
        ' The period is matched as quoted text; if several rows match, only the first is shown.
        Dim str As String = "Select * From thakbaki Where PropertyID=" & PropertyID & " And BillPeriod = '" & financialYear & "'"
        dt = DB.ReturnDataTable(str)
        If (dt.Rows.Count > 0) Then     ' if thakbaki exist
            txtPropertyTax.Text = dt.Rows(0).Item("PropertyTax").ToString
            txtVEduCess.Text = dt.Rows(0).Item("VEduCess").ToString
            txtServiceTax.Text = dt.Rows(0).Item("ServiceTax").ToString
            txtTreeTax.Text = dt.Rows(0).Item("TreeTax").ToString
            txtEduCess.Text = dt.Rows(0).Item("EducationCess").ToString
            txtFireTax.Text = dt.Rows(0).Item("FireTax").ToString
            txtSwachta.Text = dt.Rows(0).Item("SwachhtaTax").ToString
            txtGrandTotal.Text = dt.Rows(0).Item("GrandTotal").ToString
            ' This caption is the mode flag that btnSave_Click tests, so the literal text matters.
            btnSave.Text = "Update"
        Else        ' if thakbaki is not exist
            txtPropertyTax.Text = "0"
            txtVEduCess.Text = "0"
            txtServiceTax.Text = "0"
            txtTreeTax.Text = "0"
            txtEduCess.Text = "0"
            txtFireTax.Text = "0"
            txtSwachta.Text = "0"
            txtGrandTotal.Text = "0"
            btnSave.Text = "Save"
        End If


        If btnSave.Text = "Update" Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the grand total from all seven heads; it runs only when the fire tax box loses
    ''' focus or on save, so edits to other boxes do not refresh the total by themselves. Example:
    ''' 100, 10.5, empty and "abc" in four boxes and 0 in the rest give 110.5.
    ''' </summary>
    Private Sub txtFireTax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFireTax.LostFocus
        ' sum up all taxes.
        Dim PropertyTax As Decimal = ToAmount(txtPropertyTax.Text)
        Dim VEduCess As Decimal = ToAmount(txtVEduCess.Text)
        Dim ServiceTax As Decimal = ToAmount(txtServiceTax.Text)
        Dim EduCess As Decimal = ToAmount(txtEduCess.Text)
        Dim TreeTax As Decimal = ToAmount(txtTreeTax.Text)
        Dim FireTax As Decimal = ToAmount(txtFireTax.Text)
        Dim SwachhtaTax As Decimal = ToAmount(txtSwachta.Text)
        ' Set grand total value.
        txtGrandTotal.Text = PropertyTax + VEduCess + ServiceTax + EduCess + FireTax + TreeTax + SwachhtaTax
    End Sub

    ' Empty or non-numeric text counts as zero.
    Private Function ToAmount(ByVal text As String) As Decimal
        Dim amount As Decimal
        ' When parsing fails, TryParse leaves amount at 0, so "12a" counts as 0; parsing follows
        ' the current culture.
        Decimal.TryParse(text, amount)
        Return amount
    End Function


    Private Sub btnSave_Click(sender As System.Object, e As EventArgs) Handles btnSave.Click
        ' The stored GrandTotal is a fresh sum of the heads.
        txtFireTax_LostFocus(txtFireTax, EventArgs.Empty)
        If btnSave.Text = "Update" Then
            ' Each head is written as the box's escaped text, not as the parsed amount used for
            ' the total. The row is matched by the period selected in the combo, not by the period
            ' read from Settings.
            Dim updateQuery As String = "Update thakbaki Set PropertyTax = '" & Utility.SQLEscape(txtPropertyTax.Text) & "', VEduCess = '" & Utility.SQLEscape(txtVEduCess.Text) & "',ServiceTax = '" & Utility.SQLEscape(txtServiceTax.Text) & "', TreeTax = '" & _
                Utility.SQLEscape(txtTreeTax.Text) & "', EducationCess = '" & Utility.SQLEscape(txtEduCess.Text) & "', SwachhtaTax = '" & Utility.SQLEscape(txtSwachta.Text) & "', FireTax = '" & Utility.SQLEscape(txtFireTax.Text) & "' , GrandTotal = '" & Utility.SQLEscape(txtGrandTotal.Text) & "' Where PropertyId =" & PropertyID & _
                " And BillPeriod = '" & cmbBillSession.SelectedItem & "'"

            DB.ExecDB(updateQuery)
            MessageBox.Show("Thakbaki Updated Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            ' A new row is keyed by PropertyID and the period that is selected now.
            Dim InsertQuery As String = "INSERT INTO thakbaki(PropertyID,BillPeriod,PropertyTax,VEduCess,ServiceTax,TreeTax,EducationCess,SwachhtaTax,FireTax,GrandTotal) VALUES("
            InsertQuery = InsertQuery & "" & PropertyID & ",'" & cmbBillSession.SelectedItem & "' , '" & Utility.SQLEscape(txtPropertyTax.Text) & "', '" & Utility.SQLEscape(txtVEduCess.Text) & "','" & Utility.SQLEscape(txtServiceTax.Text) & "','" & Utility.SQLEscape(txtTreeTax.Text) & "','" & Utility.SQLEscape(txtEduCess.Text) & "','" & Utility.SQLEscape(txtSwachta.Text) & "','" & Utility.SQLEscape(txtFireTax.Text) & "','" & Utility.SQLEscape(txtGrandTotal.Text) & "')"
            DB.ExecDB(InsertQuery)
            MessageBox.Show("Thakbaki Added Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Picking another period reloads that period's heads and resets the caption, so the next save
    ''' updates or inserts the row for the newly selected period.
    ''' </summary>
    Private Sub cmbBillSession_SelectedValueChanged(sender As System.Object, e As EventArgs) Handles cmbBillSession.SelectedValueChanged
        ' on selected value changed refresh the page
        Dim dt As New DataTable
        Dim str As String = "Select * From thakbaki Where PropertyID=" & PropertyID & " And BillPeriod = '" & cmbBillSession.SelectedItem & "'"
        dt = DB.ReturnDataTable(str)
        If (dt.Rows.Count > 0) Then     ' if thakbaki exist
            txtPropertyTax.Text = dt.Rows(0).Item("PropertyTax").ToString
            txtVEduCess.Text = dt.Rows(0).Item("VEduCess").ToString
            txtServiceTax.Text = dt.Rows(0).Item("ServiceTax").ToString
            txtTreeTax.Text = dt.Rows(0).Item("TreeTax").ToString
            txtEduCess.Text = dt.Rows(0).Item("EducationCess").ToString
            txtFireTax.Text = dt.Rows(0).Item("FireTax").ToString
            txtSwachta.Text = dt.Rows(0).Item("SwachhtaTax").ToString
            txtGrandTotal.Text = dt.Rows(0).Item("GrandTotal").ToString
            btnSave.Text = "Update"
        Else        ' if thakbaki is not exist
            txtPropertyTax.Text = "0"
            txtVEduCess.Text = "0"
            txtServiceTax.Text = "0"
            txtTreeTax.Text = "0"
            txtEduCess.Text = "0"
            txtFireTax.Text = "0"
            txtSwachta.Text = "0"
            txtGrandTotal.Text = "0"
            btnSave.Text = "Save"
        End If
    End Sub

End Class
