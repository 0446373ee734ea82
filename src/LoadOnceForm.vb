''' <summary>
''' The program's forms. Under Mono, setting MdiParent inside a form's Load handler (as nearly every
''' form does) recreates the window and raises Load a second time, inside the first; the lists and
''' grid columns a Load builds would then be built twice. Load is raised once per form here, as
''' Windows Forms does.
''' </summary>
Public Class LoadOnceForm
    Inherits System.Windows.Forms.Form

    Private loadRaised As Boolean

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        If loadRaised Then Return
        loadRaised = True
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' Under Mono, making a form an MDI child rebinds its data-bound grids, which builds their
    ''' columns anew and drops the widths, hidden columns and headers Load gave them just before
    ''' (Load sets MdiParent last): they are given back.
    ''' </summary>
    Public Shadows Property MdiParent() As Form
        Get
            Return MyBase.MdiParent
        End Get
        Set(ByVal value As Form)
            Dim saved As New List(Of KeyValuePair(Of DataGridView, Dictionary(Of String, DataGridViewColumn)))
            Dim pending As New Stack(Of Control)(New Control() {Me})
            While pending.Count > 0
                Dim c As Control = pending.Pop()
                For Each child As Control In c.Controls
                    pending.Push(child)
                Next
                If TypeOf c Is DataGridView Then
                    Dim cols As New Dictionary(Of String, DataGridViewColumn)
                    For Each col As DataGridViewColumn In CType(c, DataGridView).Columns
                        If col.DataPropertyName <> "" Then cols(col.DataPropertyName) = col
                    Next
                    saved.Add(New KeyValuePair(Of DataGridView, Dictionary(Of String, DataGridViewColumn))(CType(c, DataGridView), cols))
                End If
            End While
            MyBase.MdiParent = value
            For Each grid As KeyValuePair(Of DataGridView, Dictionary(Of String, DataGridViewColumn)) In saved
                For Each col As DataGridViewColumn In grid.Key.Columns
                    If grid.Value.ContainsKey(col.DataPropertyName) AndAlso Not grid.Value(col.DataPropertyName) Is col Then
                        With grid.Value(col.DataPropertyName)
                            col.MinimumWidth = .MinimumWidth
                            col.Width = .Width
                            col.Visible = .Visible
                            col.HeaderText = .HeaderText
                            col.SortMode = .SortMode
                            col.DefaultCellStyle = .DefaultCellStyle
                        End With
                    End If
                Next
            Next
        End Set
    End Property

    ' Under Mono a paint message queued before Close can reach the form after it is disposed,
    ' where it throws; a disposed form has nothing to paint.
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If IsDisposed Then Return
        MyBase.WndProc(m)
    End Sub
End Class
