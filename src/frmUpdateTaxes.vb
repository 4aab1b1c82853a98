Imports System.Data.SqlClient

Public Class frmUpdateTaxes
    ''' <summary>
    ''' Writes each selected property's tax amounts into FinalTaxes, taking them from afterobjection
    ''' when that table has a row for the property and from the Final* columns of Property_Master
    ''' when it does not.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim _DT As DataTable
        Dim Sql As String

        ' A typed property id takes precedence, and the ward picker is only consulted when the box
        ' is empty.
        If txtPropertyId.Text = "" Then
            ' A picked ward limits the update to that ward; with none picked every ward is updated.
            Sql = "SELECT * FROM Property_Master" & If(ComboBox1.SelectedIndex < 0, "", " Where NewWardNo = @Ward") & " Order by NewWardNo, PropertyId"
            _DT = DB.ReturnDataTable(Sql, {New SqlParameter("@Ward", ComboBox1.Text)})
        ElseIf txtPropertyId.Text <> "" Then
            ' Single quotes in the typed id are doubled so it stays inside the string literal, so
            ' O'1 becomes 'O''1'.
            Sql = "SELECT * FROM Property_Master Where PropertyId = '" & Replace(txtPropertyId.Text, "'", "''") & "'"
            _DT = DB.ReturnDataTable(Sql)
        End If


        ' Rows are handled one at a time, and an empty result skips the loop but still shows the
        ' success message.
        For i = 0 To _DT.Rows.Count - 1

            Dim PropId As String = _DT.Rows(i)("PropertyID").ToString

            ' PropId is placed without quotes, so this lookup expects the id text to be numeric.
            Dim F As String = "Select * From afterobjection Where PropertyId =" & PropId
            Dim dt As DataTable = DB.ReturnDataTable(F)

            Dim c_TV As Decimal
            Dim c_PTax As Decimal
            Dim c_EC As Decimal
            Dim c_VEC As Decimal
            Dim c_HT As Decimal
            Dim c_TT As Decimal
            Dim c_FT As Decimal
            Dim c_ST As Decimal
            Dim c_GTax As Decimal


            ' When afterobjection has several rows for a property, only the first is read.
            If dt.Rows.Count > 0 Then
                ' Each value goes through its text form into Decimal, so it must parse as a
                ' number.
                c_TV = dt.Rows(0)("PropertyTax").ToString
                c_PTax = dt.Rows(0)("PropertyTax").ToString
                c_EC = dt.Rows(0)("EducationCess").ToString
                c_VEC = dt.Rows(0)("VEducationCess").ToString
                c_HT = dt.Rows(0)("ServiceTax").ToString
                c_TT = dt.Rows(0)("TreeTax").ToString
                c_FT = dt.Rows(0)("FireTax").ToString
                c_ST = dt.Rows(0)("SwachtaTax").ToString
                c_GTax = dt.Rows(0)("GrossTax").ToString
            Else
                ' With no afterobjection row, the property's own final figures are taken as they
                ' stand.
                c_TV = _DT.Rows(i)("FinalTaxableValue")
                c_PTax = _DT.Rows(i)("FinalPropertyTax")
                c_EC = _DT.Rows(i)("FinalEducationCess")
                c_VEC = _DT.Rows(i)("FinalVEducationCess")
                c_HT = _DT.Rows(i)("FinalServiceTax")
                c_TT = _DT.Rows(i)("FinalTreeTax")
                c_FT = _DT.Rows(i)("FinalFireTax")
                c_ST = _DT.Rows(i)("FinalSwachtaTax")
                c_GTax = _DT.Rows(i)("FinalGrossTax")
            End If

            Dim dtFinal As New DataTable
            Dim sqlFinal As String = "Select * From FinalTaxes Where PropertyId =" & PropId
            dtFinal = DB.ReturnDataTable(sqlFinal)

            ' An existing FinalTaxes row is overwritten and a missing one is inserted, so after
            ' this step each processed property has a row.
            If dtFinal.Rows.Count > 0 Then

                ' The gross tax is stored in the TotalTax column.
                Dim UpdateQuery As String = "Update FinalTaxes Set PropertyId = " & PropId & ", PropertyTax = " & c_PTax & " , EducationCess = " & c_EC & ", VEducationCess = " & c_VEC & ", ServiceTax = " & c_HT & ", TreeTax = " & c_TT & ", FireTax = " & c_FT & ", SwachtaTax = " & c_ST & ", TotalTax = " & c_GTax & " Where PropertyId =" & PropId
                DB.ExecDB(UpdateQuery)

            ElseIf dtFinal.Rows.Count = 0 Then

                Dim InsertQuery As String = "Insert Into FinalTaxes (PropertyId, PropertyTax, EducationCess, VEducationCess, ServiceTax, FireTax, TreeTax, SwachtaTax, TotalTax) Values ( " & PropId & ", " & c_PTax & ", " & c_EC & ", " & c_VEC & ", " & c_HT & ", " & c_FT & ", " & c_TT & ", " & c_ST & ", " & c_GTax & " )"
                DB.ExecDB(InsertQuery)
            End If
        Next
        ' Shown once, after every property has been written.
        MessageBox.Show("Bill Generated Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
