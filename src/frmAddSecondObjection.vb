''' <summary>
''' Form that adds or edits a row in the SecondObjection table. The caller sets PropertyID and
''' ObjectionId before showing it. On load, a caption of "Edit Objection Details" fills the boxes
''' from the SecondObjection row for ObjectionId, plus the owner name from Property_Master for
''' PropertyID, and renames the button "Update". On click, the button caption selects an UPDATE
''' keyed by ObjectionId or an INSERT for PropertyID, and then the form closes.
''' </summary>
Public Class frmAddSecondObjection
    Public UserId As Integer

    Dim _propertyId As Integer
    Public ObjectionId As Integer
    Public Property PropertyID As Integer
        Get
            Return _propertyId
        End Get
        Set(value As Integer)
            _propertyId = value
        End Set
    End Property

    Private Sub btnAddObjection_Click(sender As Object, e As EventArgs) Handles btnAddObjection.Click
        Dim qr As String
        ' Only the load handler sets this caption, so any other caption inserts a new row.
        If btnAddObjection.Text = "Update" Then
            ' Text goes through Utility.SQLEscape into N'' literals, dates and times stay as typed
            ' text, and the numeric ID is appended bare.
            qr = "Update SecondObjection Set SObjectionDate = N'" & Utility.SQLEscape(txtApplicationDate.Text) & "', OutwardNo = N'" & Utility.SQLEscape(txtOutWardNo.Text) & "',Remark = N'" & Utility.SQLEscape(txtRemark.Text) & "', SHearingDate = N'" & Utility.SQLEscape(txtHearingDate.Text) & "', SHearingTime = N'" & Utility.SQLEscape(txtHearingTime.Text) & "' Where SObjectionId =" & ObjectionId & ""
            DB.ExecDB(qr)
            MessageBox.Show("Objection Updated Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            qr = "INSERT INTO SecondObjection(PropertyID,SObjectionDate,OutwardNo,Remark,SHearingDate,SHearingTime) VALUES("
            qr = qr & "" & PropertyID & ",N'" & Utility.SQLEscape(txtApplicationDate.Text) & "',N'" & Utility.SQLEscape(txtOutWardNo.Text) & "',N'" & Utility.SQLEscape(txtRemark.Text) & "',N'" & Utility.SQLEscape(txtHearingDate.Text) & "',N'" & Utility.SQLEscape(txtHearingTime.Text) & "')"
            DB.ExecDB(qr)

            MessageBox.Show("Objection Added Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load

        If (Me.Text = "Edit Objection Details") Then
            Dim dt, dt1 As New DataTable
            Dim qr, qr1 As String
            Dim f As New frmListProperty
            qr = "select * from  SecondObjection Where SObjectionID=" + ObjectionId.ToString

            dt = DB.ReturnDataTable(qr)
            ' If no row matches, the boxes stay empty and the button keeps its caption, so a click
            ' inserts.
            If (dt.Rows.Count > 0) Then
                qr1 = "select * from  Property_Master Where PropertyId=" + PropertyID.ToString

                dt1 = DB.ReturnDataTable(qr1)
                txtApplicationDate.Text = dt.Rows(0)("SObjectionDate").ToString()
                ' Rows(0) is read with no count check, so a Property_Master row must exist for
                ' PropertyID.
                txtApplicationBy.Text = dt1.Rows(0)("OwnerName").ToString()
                txtOutWardNo.Text = dt.Rows(0)("OutwardNo").ToString()
                txtRemark.Text = dt.Rows(0)("Remark").ToString()
                txtHearingDate.Text = dt.Rows(0)("SHearingDate").ToString()
                txtHearingTime.Text = dt.Rows(0)("SHearingTime").ToString()
                btnAddObjection.Text = "Update"
            End If
        Else
        End If
    End Sub
End Class
