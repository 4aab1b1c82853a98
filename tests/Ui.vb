''' <summary>
''' Drives the program's forms as a user would: answers the message boxes that open meanwhile and
''' hands each new modal form to the test.
''' </summary>
Public Class Ui
    Public Shared Messages As New List(Of String)

    ''' <summary>
    ''' Runs action. Every message box is answered with the button named answer (else its first
    ''' button) and its text kept in Messages; each other new modal form goes once to onDialog.
    ''' </summary>
    Public Shared Sub Run(ByVal action As Action, Optional ByVal answer As String = "Yes", Optional ByVal onDialog As Action(Of Form) = Nothing)
        Messages.Clear()
        Dim handled As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim t As New Timer With {.Interval = 50}
        Dim failure As Exception = Nothing
        Dim dialogs As New List(Of Form)
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       If handled.Contains(f) Then Continue For
                                       handled.Add(f)
                                       Messages.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                       Dim buttons = f.Controls.OfType(Of Button)().ToList()
                                       Dim b = buttons.FirstOrDefault(Function(x) x.Text.Replace("&", "") = answer)
                                       If b Is Nothing Then b = buttons(0)
                                       b.PerformClick()
                                       Exit For
                                   ElseIf f.Modal AndAlso Not handled.Contains(f) Then
                                       handled.Add(f)
                                       dialogs.Add(f)
                                       ' Handed on after this tick, so that the timer (which does not tick again while its Tick
                                       ' runs) answers the message boxes onDialog raises; a failure closes the dialog.
                                       If onDialog IsNot Nothing Then f.BeginInvoke(New Action(Sub()
                                                                                                  Try
                                                                                                      onDialog(f)
                                                                                                  Catch ex As Exception
                                                                                                      If failure Is Nothing Then failure = ex
                                                                                                      f.Close()
                                                                                                  End Try
                                                                                              End Sub))
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
            Application.DoEvents()
            If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Finally
            t.Stop()
            t.Dispose()
            ' The closed dialogs are disposed here: Mono's finalizer would otherwise dispose them on its
            ' own thread, where their layout code fails and ends the process.
            For Each f As Form In dialogs.Where(Function(x) Not x.Visible AndAlso Not x.IsDisposed)
                f.Dispose()
            Next
        End Try
    End Sub

    ''' <summary>The newest open form of type T.</summary>
    Public Shared Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>What the report viewer shows of one table, copied out of its grid as text.</summary>
    Public Shared Function ReportTable(ByVal viewer As Control, ByVal name As String) As DataTable
        Dim grid As DataGridView = CType(viewer.Controls(name), DataGridView)
        Dim table As New DataTable(name)
        For Each column As DataGridViewColumn In grid.Columns
            table.Columns.Add(column.Name)
        Next
        For Each row As DataGridViewRow In grid.Rows
            table.Rows.Add(row.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value).ToArray())
        Next
        Return table
    End Function

    ''' <summary>Closes every open form, so that each test starts on a clean screen.</summary>
    Public Shared Sub CloseAll()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub
End Class
