Imports System.IO

''' <summary>The viewer's main form as My.MyApplication creates it, shown, with Load File at hand.</summary>
Public NotInheritable Class ViewerSession
    Implements IDisposable

    Public ReadOnly Form As Global.LogViewer.LogViewer

    Public Sub New()
        Dim app As New Global.LogViewer.My.MyApplication()
        Dim hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(Global.LogViewer.My.MyApplication).GetMethod("OnCreateMainForm", hidden).Invoke(app, Nothing)
        Form = CType(GetType(Global.LogViewer.My.MyApplication).GetProperty("MainForm", hidden Or Reflection.BindingFlags.Public).GetValue(app), Global.LogViewer.LogViewer)
        Form.Show()
        Pump(100)
    End Sub

    ''' <summary>An answer to the open-file dialog: types the log's path and clicks Open.</summary>
    Public Shared Function PickFile(ByVal logName As String) As Action(Of Form)
        Dim fullPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "logs", logName)
        Return Sub(dialog)
                   AllControls(dialog).OfType(Of ComboBox).First(
                       Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fullPath
                   Click(AllControls(dialog).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open"))
               End Sub
    End Function

    ''' <summary>Clicks Load File and answers the open-file dialog, then each box after it in turn.</summary>
    Public Function LoadFile(ByVal logName As String, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim shown As List(Of String) = Answering(Sub() Click(Form.btnLoadLogFile), {PickFile(logName)}.Concat(answers).ToArray())
        Pump(100)
        Return shown
    End Function

    ''' <summary>The Message column of the rows the grid shows.</summary>
    Public Function ShownMessages() As String()
        Return Form.dgLogData.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(4).Value)).ToArray()
    End Function

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Form.Dispose()
    End Sub
End Class
