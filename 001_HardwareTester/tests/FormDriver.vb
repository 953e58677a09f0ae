Imports System.Reflection

''' <summary>
''' Drives the real forms in tests as a user would: lets their timers run, clicks their controls
''' and answers the modal boxes they open.
''' </summary>
Public Module FormDriver

    ''' <summary>Lets the forms' timers and queued messages run for the given time.</summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim stopAt As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While DateTime.Now < stopAt
    End Sub

    ''' <summary>Clicks a control the way the mouse does, whether or not its page is shown.</summary>
    Public Sub Click(ByVal ctrl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(ctrl, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Sends a control the window message a right click on it ends with (WM_CONTEXTMENU). Mono
    ''' shows a control's ContextMenu (a text box has its own) in place of its ContextMenuStrip and
    ''' holds the caller until that menu is dismissed, so a control that has one fails instead.
    ''' </summary>
    Public Sub RightClick(ByVal ctrl As Control)
        If GetType(Control).GetField("context_menu", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ctrl) IsNot Nothing Then
            Throw New InvalidOperationException("A right click opens the control's own menu")
        End If
        SendMessage(ctrl, &H7B, ctrl.Handle, New IntPtr(-1))
    End Sub

    ''' <summary>Hands a window message to the control's own WndProc, as its message loop does.</summary>
    Public Sub SendMessage(ByVal ctrl As Control, ByVal msg As Integer, ByVal wparam As IntPtr, ByVal lparam As IntPtr)
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(ctrl, New Object() {Message.Create(ctrl.Handle, msg, wparam, lparam)})
    End Sub

    ''' <summary>An answer that presses the message box's button for the given result.</summary>
    Public Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) PressUsable(f, result.ToString())
    End Function

    ''' <summary>An answer that presses the box's button of that name.</summary>
    Public Function Press(ByVal buttonName As String) As Action(Of Form)
        Return Sub(f) PressUsable(f, buttonName)
    End Function

    ''' <summary>Clicks the box's button of that name or text, only if a user could press it.</summary>
    Private Sub PressUsable(ByVal box As Form, ByVal button As String)
        Dim target As Control = box.Controls.Find(button, True).Concat(
            box.Controls.OfType(Of Button)().Where(Function(b) b.Text = button)).FirstOrDefault()
        If target Is Nothing OrElse Not (box.Enabled AndAlso target.Enabled AndAlso target.Visible) Then
            Throw New InvalidOperationException("""" & box.Text & """ has no " & button & " button a user can press")
        End If
        Click(target)
    End Sub

    ''' <summary>
    ''' Runs the action and answers each modal box it opens with the next answer, in order; a box
    ''' beyond the answers, or one whose answer can't be pressed, is cancelled and fails the test.
    ''' Returns the text each box showed.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim shown As New List(Of String)
        Dim openBoxes As New List(Of Form)
        Dim failures As New List(Of String)
        Dim watcher As New Timer With {.Interval = 50}
        AddHandler watcher.Tick,
            Sub()
                openBoxes.RemoveAll(Function(f) Not (f.Modal AndAlso f.Visible))
                For Each f As Form In Application.OpenForms
                    If f.Modal AndAlso f.Visible AndAlso Not openBoxes.Contains(f) Then
                        openBoxes.Add(f)
                        shown.Add(ShownText(f))
                        Try
                            answers(shown.Count - 1)(f)
                        Catch ex As Exception
                            failures.Add(ex.Message)
                            f.DialogResult = DialogResult.Cancel
                        End Try
                        Exit For
                    End If
                Next
            End Sub
        watcher.Start()
        Try
            action()
        Finally
            watcher.Dispose()
        End Try
        Assert.Empty(failures)
        Return shown
    End Function

    ''' <summary>A message box's text, or a form's title and the texts of its labels.</summary>
    Private Function ShownText(ByVal box As Control) As String
        Dim field As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If field IsNot Nothing Then Return CStr(field.GetValue(box))
        Dim text As String = box.Text
        For Each ctl As Control In box.Controls
            If TypeOf ctl Is Label OrElse TypeOf ctl Is TextBox OrElse ctl.HasChildren Then text &= vbLf & ShownText(ctl)
        Next
        Return text
    End Function
End Module
