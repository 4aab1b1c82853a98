' A plain stand-in for the Crystal Reports renderer (CrystalDecisions.Windows.Forms), which can't be
' had here. Instead of a laid-out report, CrystalReportViewer shows every table of the report's
' DataSet (its name, columns and rows) in read-only grids, so what the form computed can be read.
' A report without data shows nothing.

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>
    ''' Each set of ReportSource disposes the previous controls and stacks one captioned, read-only
    ''' grid per DataSet table. The Crystal Reports viewer instead draws the report's designed
    ''' layout.
    ''' </summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Private _reportSource As Object

        Public Sub New()
            Me.AutoScroll = True
        End Sub

        ''' <summary>
        ''' This value is only stored here, as is ToolPanelWidth. The Crystal Reports viewer acts on
        ''' both.
        ''' </summary>
        Public Property ActiveViewIndex() As Integer

        Public Property ToolPanelWidth() As Integer

        Public Property ReportSource() As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                ShowReport()
            End Set
        End Property

        Private Sub ShowReport()
            Me.SuspendLayout()
            While Me.Controls.Count > 0
                Me.Controls(0).Dispose()
            End While
            Me.AutoScrollPosition = New Point(0, 0)

            Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(_reportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            If report IsNot Nothing AndAlso report.DataSource IsNot Nothing Then
                Dim top As Integer = 0
                For Each table As DataTable In report.DataSource.Tables
                    Dim caption As New Label()
                    caption.Text = table.TableName
                    caption.Font = New Font(Me.Font, FontStyle.Bold)
                    caption.AutoSize = True
                    caption.Location = New Point(4, top + 4)
                    Me.Controls.Add(caption)
                    top += caption.PreferredHeight + 8

                    Dim grid As New DataGridView()
                    grid.Name = table.TableName
                    grid.ReadOnly = True
                    grid.AllowUserToAddRows = False
                    grid.AllowUserToDeleteRows = False
                    grid.RowHeadersVisible = False
                    For Each column As DataColumn In table.Columns
                        Dim index As Integer = grid.Columns.Add(column.ColumnName, column.ColumnName)
                        grid.Columns(index).ValueType = column.DataType
                    Next
                    For Each row As DataRow In table.Rows
                        If row.RowState <> DataRowState.Deleted Then
                            grid.Rows.Add(row.ItemArray)
                        End If
                    Next
                    grid.Location = New Point(4, top)
                    grid.Width = Math.Max(Me.ClientSize.Width - 8, 100)
                    grid.Height = Math.Min(grid.ColumnHeadersHeight + (grid.Rows.Count + 1) * grid.RowTemplate.Height, 400)
                    grid.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                    Me.Controls.Add(grid)
                    top += grid.Height + 8
                Next
            End If
            Me.ResumeLayout()
        End Sub
    End Class

End Namespace
