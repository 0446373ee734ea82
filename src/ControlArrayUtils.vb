''' <summary>
''' Builds arrays of Windows Forms controls whose names share a prefix, an optional separator and a
''' numeric index, such as Label0, Label1 and Label2. Each public function first scans the direct
''' children of a container for names that start with the prefix and end in digits, and so finds the
''' highest index. It then calls a private lookup helper for each index from 0 up to that highest
''' one. Nothing is stored for any missing index, so each array position equals the control's
''' number. The multi-panel variants split the index range across their panels in order.
''' </summary>
Public Class ControlArrayUtils

    Public Shared Function getControlArray(ByVal frm As Form, ByVal controlName As String, Optional ByVal separator As String = "") As Array

        Dim tempArray As ArrayList = New ArrayList
        Dim tempType As Type = Nothing
        Dim ctl As Control
        Dim i As Short
        Dim maxNum As Short = -1
        Dim pos As Short
        Dim indexStr As String
        For Each ctl In frm.Controls
            ' Case-insensitive prefix test: position 0 means the lowered control name begins with
            ' the lowered prefix followed by the separator.
            pos = ctl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If pos = 0 Then
                ' Takes everything after the prefix and separator as the index text; for
                ' controlName "lblScore" and separator "_", the name "lblScore_12" yields "12".
                indexStr = ctl.Name.Substring(controlName.Length + Len(separator))
                ' Only all-digit suffixes count, so "lblScoreTotal" shares the prefix but is
                ' skipped; maxNum ends as the highest index seen, or -1 when nothing matched.
                If isDigit(indexStr) AndAlso Val(indexStr) > maxNum Then
                    maxNum = Val(indexStr)
                End If
            End If
        Next


        ' With no match this block is skipped and an empty array comes back.
        If (maxNum > -1) Then
            ' Every index up to the highest is visited, so gaps become Nothing entries: Label0 and
            ' Label2 give a three-element array whose element 1 is Nothing.
            For i = 0 To maxNum
                ' The helper rebuilds the exact name from the number, which means one more pass
                ' over frm.Controls for each index.
                Dim c As Control = getControlFromForm(frm, controlName, i, separator)
                If Not c Is Nothing Then
                    tempType = c.GetType
                End If
                tempArray.Add(c)
            Next
        End If

        ' The element type is taken from the last control found. Mixed types make ToArray throw.
        ' With no control found, the elements are typed as Control, so no match gives an empty array.
        If tempType Is Nothing Then
            tempType = GetType(Control)
        End If
        Return tempArray.ToArray(tempType)
    End Function
    ''' <summary>
    ''' Same scan and lookup as getControlArray, limited to the direct children of panel.
    ''' </summary>
    Public Shared Function getControlArrayPanel(ByVal frm As Form, ByVal panel As Panel, ByVal controlName As String, Optional ByVal separator As String = "") As Array

        Dim tempArray As ArrayList = New ArrayList
        Dim tempType As Type = Nothing
        Dim ctl As Control
        Dim i As Short
        Dim maxNum As Short = -1
        Dim pos As Short
        Dim indexStr As String
        For Each ctl In panel.Controls
            pos = ctl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If pos = 0 Then
                indexStr = ctl.Name.Substring(controlName.Length + Len(separator))
                If isDigit(indexStr) AndAlso Val(indexStr) > maxNum Then
                    maxNum = Val(indexStr)
                End If
            End If
        Next


        If (maxNum > -1) Then
            For i = 0 To maxNum
                Dim c As Control = getControlFromPanel(panel, controlName, i, separator)
                If Not c Is Nothing Then
                    tempType = c.GetType
                End If
                tempArray.Add(c)
            Next
        End If

        ' Same element typing rule as getControlArray.
        If tempType Is Nothing Then tempType = GetType(Control)
        Return tempArray.ToArray(tempType)
    End Function


    ''' <summary>
    ''' Treats two panels as one array split by index: panel1 supplies indices 0 through its own
    ''' highest, and panel2 supplies the indices above that, up to the overall highest.
    ''' </summary>
    Public Shared Function getControlArrayTwoPanel(ByVal frm As Form, ByVal panel1 As Panel, ByVal panel2 As Panel, ByVal controlName As String, Optional ByVal separator As String = "") As Array

        Dim tempArray As ArrayList = New ArrayList
        Dim tempType As Type = Nothing
        Dim ctl As Control
        Dim i As Short
        Dim maxNum As Short = -1
        Dim pos As Short
        Dim indexStr As String
        Dim num1 As Short = -1
        Dim p1 As Control, p2 As Control
        For Each ctl In panel1.Controls
            pos = ctl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If pos = 0 Then
                indexStr = ctl.Name.Substring(controlName.Length + Len(separator))
                If isDigit(indexStr) AndAlso Val(indexStr) > maxNum Then
                    maxNum = Val(indexStr)
                End If
            End If
        Next
        ' num1 records panel1's highest index before panel2 can raise maxNum; it stays -1 when
        ' panel1 has no match, which makes the panel2 loop start at 0.
        num1 = maxNum

        For Each ctl In panel2.Controls
            pos = ctl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If pos = 0 Then
                indexStr = ctl.Name.Substring(controlName.Length + Len(separator))
                ' Because maxNum carries over from panel1, a panel2 control raises it only when
                ' its index is above panel1's highest; lower-numbered panel2 controls are never
                ' fetched.
                If isDigit(indexStr) AndAlso Val(indexStr) > maxNum Then
                    maxNum = Val(indexStr)
                End If
            End If
        Next

        If maxNum > -1 Then

            For i = 0 To num1
                p1 = getControlFromPanel(panel1, controlName, i, separator)
                If Not p1 Is Nothing Then
                    tempType = p1.GetType
                End If

                tempArray.Add(p1)
            Next


            ' Example: panel1 holds Btn0 to Btn2 and panel2 holds Btn3 to Btn5, so num1 is 2 and
            ' this loop fetches indices 3 to 5 from panel2 only.
            For i = num1 + 1 To maxNum
                p2 = getControlFromPanel(panel2, controlName, i, separator)
                If Not p2 Is Nothing Then
                    tempType = p2.GetType
                End If

                tempArray.Add(p2)
            Next
        End If

        If tempType Is Nothing Then tempType = GetType(Control)
        Return tempArray.ToArray(tempType)

    End Function


    ''' <summary>
    ''' Three-panel form of getControlArrayTwoPanel: num1 and num2 are the running highest indices
    ''' after panel1 and panel2, and the three lookup loops cover 0 to num1, num1+1 to num2 and
    ''' num2+1 to maxNum.
    ''' </summary>
    Public Shared Function getControlArrayThreePanel(ByVal frm As Form, ByVal panel1 As Panel, ByVal panel2 As Panel, ByVal panel3 As Panel, ByVal controlName As String, Optional ByVal separator As String = "") As Array

        Dim tempArray As ArrayList = New ArrayList
        Dim tempType As Type = Nothing
        Dim ctl As Control
        Dim i As Short
        Dim maxNum As Short = -1
        Dim pos As Short
        Dim indexStr As String
        Dim num1 As Short = -1, num2 As Short = -1
        Dim p1 As Control, p2 As Control, p3 As Control
        For Each ctl In panel1.Controls
            pos = ctl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If pos = 0 Then
                indexStr = ctl.Name.Substring(controlName.Length + Len(separator))
                If isDigit(indexStr) AndAlso Val(indexStr) > maxNum Then
                    maxNum = Val(indexStr)
                End If
            End If
        Next
        num1 = maxNum

        For Each ctl In panel2.Controls
            pos = ctl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If pos = 0 Then
                indexStr = ctl.Name.Substring(controlName.Length + Len(separator))
                If isDigit(indexStr) AndAlso Val(indexStr) > maxNum Then
                    maxNum = Val(indexStr)
                End If
            End If
        Next
        ' If panel2 adds nothing above num1, num2 equals num1 and the second lookup loop runs zero
        ' times.
        num2 = maxNum
        For Each ctl In panel3.Controls
            pos = ctl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If pos = 0 Then
                indexStr = ctl.Name.Substring(controlName.Length + Len(separator))
                If isDigit(indexStr) AndAlso Val(indexStr) > maxNum Then
                    maxNum = Val(indexStr)
                End If
            End If
        Next

        If maxNum > -1 Then

            For i = 0 To num1
                p1 = getControlFromPanel(panel1, controlName, i, separator)
                If Not p1 Is Nothing Then
                    tempType = p1.GetType
                End If

                tempArray.Add(p1)
            Next


            For i = num1 + 1 To num2
                p2 = getControlFromPanel(panel2, controlName, i, separator)
                If Not p2 Is Nothing Then
                    tempType = p2.GetType
                End If

                tempArray.Add(p2)
            Next

            For i = num2 + 1 To maxNum
                p3 = getControlFromPanel(panel3, controlName, i, separator)
                If Not p3 Is Nothing Then
                    tempType = p3.GetType
                End If

                tempArray.Add(p3)
            Next

        End If

        If tempType Is Nothing Then tempType = GetType(Control)
        Return tempArray.ToArray(tempType)

    End Function
    ''' <summary>
    ''' Same as getControlArrayPanel, but it reads the direct children of a PictureBox.
    ''' </summary>
    Public Shared Function getControlArrayPicture(ByVal frm As Form, ByVal picturebox As PictureBox, ByVal controlName As String, Optional ByVal separator As String = "") As Array

        Dim tempArray As ArrayList = New ArrayList
        Dim tempType As Type = Nothing
        Dim ctl As Control
        Dim i As Short
        Dim maxNum As Short = -1
        Dim pos As Short
        Dim indexStr As String
        For Each ctl In picturebox.Controls
            pos = ctl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If pos = 0 Then
                indexStr = ctl.Name.Substring(controlName.Length + Len(separator))
                If isDigit(indexStr) AndAlso Val(indexStr) > maxNum Then
                    maxNum = Val(indexStr)
                End If
            End If
        Next


        If (maxNum > -1) Then
            For i = 0 To maxNum
                Dim c As Control = getControlFromPictureBox(picturebox, controlName, i, separator)
                If Not c Is Nothing Then
                    tempType = c.GetType
                End If
                tempArray.Add(c)
            Next
        End If

        If tempType Is Nothing Then tempType = GetType(Control)
        Return tempArray.ToArray(tempType)

    End Function
    ''' <summary>
    ''' Unlike getControlArray, the element type is fixed to Control, so controls of different
    ''' classes under one prefix can share the array; no match still gives an empty array.
    ''' </summary>
    Public Shared Function getMixedControlArray(ByVal frm As Form, ByVal controlName As String, Optional ByVal separator As String = "") As Control()

        Dim tempArray As ArrayList = New ArrayList
        Dim ctl As Control
        Dim i As Short
        Dim maxNum As Short = -1
        Dim pos As Short
        Dim indexStr As String
        For Each ctl In frm.Controls
            pos = ctl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If pos = 0 Then
                indexStr = ctl.Name.Substring(controlName.Length + Len(separator))
                If isDigit(indexStr) AndAlso Val(indexStr) > maxNum Then
                    maxNum = Val(indexStr)
                End If
            End If
        Next


        If (maxNum > -1) Then
            For i = 0 To maxNum
                Dim c As Control = getControlFromForm(frm, controlName, i, separator)
                tempArray.Add(c)
            Next
        End If

        ' The array is created with Control elements, so it can be returned as Control().
        Return tempArray.ToArray(GetType(Control))
    End Function


    ''' <summary>
    ''' Returns the first direct child whose name equals prefix, separator and the decimal text of
    ''' i, ignoring case, or Nothing; i is appended without padding, so index 3 looks for "Label3".
    ''' </summary>
    Private Shared Function getControlFromForm(ByRef frm As Form, ByVal controlName As String, ByVal i As Short, ByVal separator As String) As Control

        controlName = controlName & separator & i
        For Each ctl As Control In frm.Controls
            If String.Compare(ctl.Name, controlName, True) = 0 Then
                Return ctl
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Same case-insensitive exact-name lookup over a panel's direct children.
    ''' </summary>
    Private Shared Function getControlFromPanel(ByRef panel As Panel, ByVal controlName As String, ByVal i As Short, ByVal separator As String) As Control

        controlName = controlName & separator & i
        For Each ctl As Control In panel.Controls
            If String.Compare(ctl.Name, controlName, True) = 0 Then
                Return ctl
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Same lookup over a PictureBox's direct children.
    ''' </summary>
    Private Shared Function getControlFromPictureBox(ByRef pictureBox As PictureBox, ByVal controlName As String, ByVal i As Short, ByVal separator As String) As Control

        controlName = controlName & separator & i
        For Each ctl As Control In pictureBox.Controls
            If String.Compare(ctl.Name, controlName, True) = 0 Then
                Return ctl
            End If
        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' True only for a non-empty string made entirely of digits; the empty check keeps a name equal
    ''' to just prefix plus separator, such as "Label", from counting as an index.
    ''' </summary>
    Private Shared Function isDigit(ByVal s As String) As Boolean

        If s = "" Then
            Return False
        End If
        Dim ch As Char
        For Each ch In s
            ' Char.IsDigit accepts any Unicode decimal digit, not only 0 to 9.
            If Not Char.IsDigit(ch) Then
                Return False
            End If
        Next
        Return True
    End Function

End Class
