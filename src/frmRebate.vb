''' <summary>
''' Edits the five rebate columns of one Property_Master row, chosen by PropertyID. The caller must
''' set PropertyID before the form loads, because the Load handler reads that row and fills the text
''' boxes, and the button handler writes all five boxes back to the same row.
''' </summary>
Public Class frmRebate
    Private _propertyId As Integer
    Public Property PropertyID() As Integer
        Get
            Return _propertyId
        End Get
        Set(ByVal value As Integer)
            _propertyId = value
        End Set
    End Property
    Private Sub frmRebate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        Dim sql As String
        ' PropertyID is an Integer, so only digits (or a leading minus) go into the query text,
        ' and it is 0 if never set.
        sql = "select * from  Property_Master Where PropertyId=" & PropertyID
        dt = DB.ReturnDataTable(sql)
        ' With no matching row the boxes stay empty, and a NULL column shows as empty Text.
        If dt.Rows.Count > 0 Then
            txtRebPropertyTax.Text = dt.Rows(0)!RebPropertyTax.ToString()
            txtRebEducationCess.Text = dt.Rows(0)!RebEducationCess.ToString()
            txtRebVEducationCess.Text = dt.Rows(0)!RebVEducationCess.ToString()
            txtRebServiceTax.Text = dt.Rows(0)!RebServiceTax.ToString()
            txtRebSwachhtaTax.Text = dt.Rows(0)!RebSwachtaTax.ToString()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim sql As String
        ' Each box is sent as a quoted string with single quotes doubled, so an entry such as 5'0
        ' becomes '5''0'.
        sql = "Update Property_Master Set RebPropertyTax = '" & txtRebPropertyTax.Text.Replace("'", "''") & "', RebEducationCess = '" & txtRebEducationCess.Text.Replace("'", "''") & "', RebVEducationCess = '" & txtRebVEducationCess.Text.Replace("'", "''") & "', RebServiceTax = '" & txtRebServiceTax.Text.Replace("'", "''") & "', RebSwachtaTax = '" & txtRebSwachhtaTax.Text.Replace("'", "''") & "' Where PropertyId =" & PropertyID
        DB.ExecDB(sql)
        MessageBox.Show("Rebate updated successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
