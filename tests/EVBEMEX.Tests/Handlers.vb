Imports System.Reflection
Imports System.Runtime.InteropServices

''' <summary>Runs a form's own (private) event handler, as its control's event would.</summary>
Public Module Handlers
    Public Sub Invoke(ByVal o As Object, ByVal name As String, ByVal ParamArray args() As Object)
        o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, args)
    End Sub

    ''' <summary>
    ''' Opens the flagged e-mail with this subject in an office's inbox: the grid's current cell
    ''' moves to its row, then the grid's own CellClick handler runs.
    ''' </summary>
    Public Sub OpenEmail(ByVal office As Form, ByVal grid As DataGridView, ByVal sSubject As String)
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = sSubject)
        Assert.Equal("Y", row.Cells(3).Value)
        grid.CurrentCell = row.Cells(1)
        Invoke(office, "EmailGrid_CellClick", grid, New DataGridViewCellEventArgs(1, row.Index))
    End Sub

    ''' <summary>
    ''' Clicks the middle of the control where it stands on the screen, as the mouse does: the X
    ''' server hands the move, press and release to the window shown on top at that point.
    ''' </summary>
    Public Sub ScreenClick(ByVal c As Control)
        Dim p = c.PointToScreen(New Drawing.Point(c.Width \ 2, c.Height \ 2))
        For Each iType In {6, 4, 5} ' MotionNotify, ButtonPress, ButtonRelease
            Dim d = XOpenDisplay(IntPtr.Zero)
            Dim e As New XButtonEvent With {.type = iType, .root = XDefaultRootWindow(d), .x_root = p.X, .y_root = p.Y, .button = If(iType = 6, 0, 1), .same_screen = 1, .time = New IntPtr(Environment.TickCount)}
            Dim child = e.root
            Do While child <> IntPtr.Zero
                e.window = child
                XTranslateCoordinates(d, e.root, e.window, p.X, p.Y, e.x, e.y, child)
            Loop
            XSendEvent(d, e.window, 0, IntPtr.Zero, e)
            XCloseDisplay(d)
            Dialogs.WaitFor(Function() False, 0.3)
        Next
    End Sub

    ''' <summary>The colour the screen shows at the point.</summary>
    Public Function ScreenColor(ByVal p As Drawing.Point) As Integer
        Using shot As New Drawing.Bitmap(1, 1)
            Drawing.Graphics.FromImage(shot).CopyFromScreen(p, Drawing.Point.Empty, New Drawing.Size(1, 1))
            Return shot.GetPixel(0, 0).ToArgb()
        End Using
    End Function

    <StructLayout(LayoutKind.Sequential, Size:=192)>
    Private Structure XButtonEvent
        Public type As Integer, serial As IntPtr, send_event As Integer, display, window, root, subwindow, time As IntPtr
        Public x, y, x_root, y_root, state, button, same_screen As Integer
    End Structure
    Private Declare Function XOpenDisplay Lib "libX11" (ByVal name As IntPtr) As IntPtr
    Private Declare Function XDefaultRootWindow Lib "libX11" (ByVal d As IntPtr) As IntPtr
    Private Declare Function XTranslateCoordinates Lib "libX11" (ByVal d As IntPtr, ByVal src As IntPtr, ByVal dest As IntPtr, ByVal x As Integer, ByVal y As Integer, ByRef dx As Integer, ByRef dy As Integer, ByRef child As IntPtr) As Integer
    Private Declare Function XSendEvent Lib "libX11" (ByVal d As IntPtr, ByVal w As IntPtr, ByVal propagate As Integer, ByVal mask As IntPtr, ByRef e As XButtonEvent) As Integer
    Private Declare Function XCloseDisplay Lib "libX11" (ByVal d As IntPtr) As Integer
End Module
