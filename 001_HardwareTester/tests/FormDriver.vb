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

    ''' <summary>An answer that closes the box with the given result.</summary>
    Public Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    ''' <summary>An answer that clicks the box's button of that name.</summary>
    Public Function Press(ByVal buttonName As String) As Action(Of Form)
        Return Sub(f) Click(f.Controls.Find(buttonName, True)(0))
    End Function

    ''' <summary>
    ''' Runs the action and answers each modal box it opens with the next answer, in order; a box
    ''' beyond the answers is cancelled. Returns the text each box showed.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim shown As New List(Of String)
        Dim openBoxes As New List(Of Form)
        Dim watcher As New Timer With {.Interval = 50}
        AddHandler watcher.Tick,
            Sub()
                openBoxes.RemoveAll(Function(f) Not (f.Modal AndAlso f.Visible))
                For Each f As Form In Application.OpenForms
                    If f.Modal AndAlso f.Visible AndAlso Not openBoxes.Contains(f) Then
                        openBoxes.Add(f)
                        shown.Add(ShownText(f))
                        If shown.Count <= answers.Length Then
                            answers(shown.Count - 1)(f)
                        Else
                            f.DialogResult = DialogResult.Cancel
                        End If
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
