''' <summary>
''' Adds or edits one row of the Objection table, and picks the mode from state that is set before
''' the form loads. On load, a caption of "Edit Objection Details" makes the form read the row whose
''' ObjectionId equals PropertyID into the controls and rename the button "Update". The click
''' handler then branches on that button text. The caller must therefore set Text and PropertyID
''' before showing the form, and PropertyID holds an objection id when editing but a property id
''' when adding. Either save runs one SQL statement and closes the form.
''' </summary>
Public Class Form1

    Public UserId As Integer
    Dim _propertyId As Integer

    Public Property PropertyID() As Integer
        Get
            Return _propertyId
        End Get
        Set(value As Integer)
            _propertyId = value
        End Set
    End Property
   
    Private Sub btnAddObjection_Click(sender As Object, e As EventArgs) Handles btnAddObjection.Click

        Dim query As String

        ' The button text acts as the mode flag, and only Form1_Load sets it to "Update", after it
        ' has found the record.
        If btnAddObjection.Text = "Update" Then

            ' Each text value goes through Utility.SQLEscape and into an N'...' Unicode literal.
            ' PropertyID is an Integer, so it is appended unquoted, and here it is matched against
            ' ObjectionId.
            query = "Update Objection Set ApplicationDate = N'" & Utility.SQLEscape(txtApplicationDate.Text) & "', ApplicationBy = N'" & Utility.SQLEscape(txtApplicationBy.Text) &
                    "',ApplicantContactNo = N'" & Utility.SQLEscape(txtContactNo.Text) & "', ObjectionReason = N'" & Utility.SQLEscape(cmbObjectionReason.Text) &
                    "', Remark = N'" & Utility.SQLEscape(txtRemark.Text) & "', HearingDate = N'" & Utility.SQLEscape(txtHearingDate.Text) & "', HearingTime = N'" & Utility.SQLEscape(txtHearingTime.Text) & "' Where ObjectionId =" & PropertyID
            DB.ExecDB(query)

            MessageBox.Show("Objection Updated Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            ' In this branch PropertyID is the property that the new objection belongs to.
            query = "INSERT INTO Objection(PropertyID,ApplicationDate,ApplicationBy,ApplicantContactNo,ObjectionReason,Remark,HearingDate,HearingTime) VALUES(" & "" & PropertyID &
                                                                 ",N'" & Utility.SQLEscape(txtApplicationDate.Text) &
                                                                 "',N'" & Utility.SQLEscape(txtApplicationBy.Text) & "',N'" & Utility.SQLEscape(txtContactNo.Text) & "',N'" & Utility.SQLEscape(cmbObjectionReason.Text) &
                                                                 "',N'" & Utility.SQLEscape(txtRemark.Text) & "',N'" & Utility.SQLEscape(txtHearingDate.Text) & "',N'" & Utility.SQLEscape(txtHearingTime.Text) & "')"

            DB.ExecDB(query)
            MessageBox.Show("Objection Added Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Me.Text = "Edit Objection Details" Then
            Dim dt As New DataTable()
            Dim dt1 As New DataTable()
            Dim obj As New frmListProperty()

            ' PropertyID must already hold the objection id, since Load runs before the user can
            ' act.
            Dim strQuery = "select * from  objection Where objectionID=" & PropertyID
            dt = DB.ReturnDataTable(strQuery)
            ' If no row matches, the controls stay empty and the button keeps its text, so a click
            ' will insert instead of update.
            If dt.Rows.Count > 0 Then
                txtApplicationDate.Text = dt.Rows(0)("ApplicationDate").ToString()
                txtApplicationBy.Text = dt.Rows(0)("ApplicationBy").ToString()
                txtContactNo.Text = dt.Rows(0)("ApplicantContactNo").ToString()
                cmbObjectionReason.Text = dt.Rows(0)("ObjectionReason").ToString()
                txtRemark.Text = dt.Rows(0)("Remark").ToString()
                txtHearingDate.Text = dt.Rows(0)("HearingDate").ToString()
                txtHearingTime.Text = dt.Rows(0)("HearingTime").ToString()
                btnAddObjection.Text = "Update"
            End If
        Else
            ' Selecting the first reason ensures the insert starts with a reason already filled in.
            cmbObjectionReason.SelectedIndex = 0
        End If
    End Sub
End Class
