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
        KeepGridColumns(Me)
        MyBase.OnLoad(e)
    End Sub

    ' Under Mono a data-bound grid binds again when it gets its window (the form made an MDI child,
    ' a hidden panel shown) and builds its columns anew, losing the widths, hidden columns and
    ' headers given to them: a column built again for the same field takes them back.
    Private ReadOnly removedColumns As New Dictionary(Of Object, Dictionary(Of String, DataGridViewColumn))

    Private Sub KeepGridColumns(ByVal parent As Control)
        For Each c As Control In parent.Controls
            If TypeOf c Is DataGridView Then
                removedColumns(c) = New Dictionary(Of String, DataGridViewColumn)
                AddHandler CType(c, DataGridView).ColumnRemoved, AddressOf GridColumnRemoved
                AddHandler CType(c, DataGridView).ColumnAdded, AddressOf GridColumnAdded
            End If
            KeepGridColumns(c)
        Next
    End Sub

    Private Sub GridColumnRemoved(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs)
        If e.Column.DataPropertyName <> "" Then removedColumns(sender)(e.Column.DataPropertyName) = e.Column
    End Sub

    Private Sub GridColumnAdded(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs)
        If Not removedColumns(sender).ContainsKey(e.Column.DataPropertyName) Then Exit Sub
        With removedColumns(sender)(e.Column.DataPropertyName)
            e.Column.MinimumWidth = .MinimumWidth
            e.Column.Width = .Width
            e.Column.Visible = .Visible
            e.Column.HeaderText = .HeaderText
            e.Column.SortMode = .SortMode
            e.Column.DefaultCellStyle = .DefaultCellStyle
        End With
    End Sub

    ' On Windows a Show shows the form even when the Load that Show raises hides it again (several
    ' pop-ups and cards hide themselves in Load until they are filled). Under Mono that Load's
    ' MdiParent, which makes a new window, and its Visible = False leave the shown form without a
    ' window, so nothing appeared; it gets one here.
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        Dim showing As Boolean = value And Not loadRaised
        MyBase.SetVisibleCore(value)
        If showing And loadRaised And Visible And Not IsHandleCreated And Not IsDisposed Then CreateHandle()
    End Sub

    ' A screen docked to fill the MDI area that finds itself at Top 0 (under the top bar) moves
    ' itself down by the bar's height once, with Top = 107, and counts on staying there. Under Mono
    ' each layout of the MDI area docked it back to Top 0, which raised its Resize and the move
    ' again, for ever; the docking here leaves the top it moved to free.
    Private fillTop As Integer

    Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
        If Dock = DockStyle.Fill And (specified And BoundsSpecified.Y) <> 0 Then fillTop = y
        If Dock = DockStyle.Fill And specified = BoundsSpecified.None And y < fillTop Then height -= fillTop - y : y = fillTop
        MyBase.SetBoundsCore(x, y, width, height, specified)
    End Sub

    ' Under Mono a paint message queued before Close can reach the form after it is disposed,
    ' where it throws; a disposed form has nothing to paint. The default handling still marks the
    ' window painted, or the paint message would come back for ever and DoEvents never return.
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If IsDisposed Then
            DefWndProc(m)
            Return
        End If
        MyBase.WndProc(m)
    End Sub

    ' Under Mono a grid disposed with a row selected clears its selection there and raises
    ' SelectionChanged, whose handler then reads a screen that is closing (the coach's schedule,
    ' left for the commissioner's office, looked up team 0); Windows Forms raises no event while
    ' it disposes a grid. The grids' SelectionChanged handlers are let go of first.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then ReleaseGridSelectionHandlers(Me)
        MyBase.Dispose(disposing)
    End Sub

    Private Shared Sub ReleaseGridSelectionHandlers(ByVal parent As Control)
        Dim key = GetType(DataGridView).GetField("SelectionChangedEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Dim events = GetType(System.ComponentModel.Component).GetProperty("Events", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each c As Control In parent.Controls
            If TypeOf c Is DataGridView And key IsNot Nothing Then CType(events.GetValue(c), System.ComponentModel.EventHandlerList)(key.GetValue(Nothing)) = Nothing
            ReleaseGridSelectionHandlers(c)
        Next
    End Sub
End Class
