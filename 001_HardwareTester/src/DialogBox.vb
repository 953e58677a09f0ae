Imports System.Windows.Forms

Public Class DialogBox

    ''' <summary>
    ''' Nothing here resets this, so after Abort every later checkAbortRequest call on this instance
    ''' returns True.
    ''' </summary>
    Private m_abortRequest As Boolean = False

    Enum Results
        GO = 0
        GO_POSITIVE
        GO_NEGATIVE
        CANCEL
    End Enum

    ''' <summary>
    ''' Defaults to GO (0). Only the GO, GO (+), GO (-) and Cancel buttons set it, so after Ok or
    ''' Abort it keeps its previous value.
    ''' </summary>
    Private result As Results

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes a dialog opened with ShowDialog.
        DialogResult = Windows.Forms.DialogResult.Cancel
        result = Results.CANCEL
    End Sub

    Private Sub btnGO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGO.Click
        DialogResult = Windows.Forms.DialogResult.OK
        result = Results.GO
    End Sub

    Private Sub btnGoPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoPlus.Click
        DialogResult = Windows.Forms.DialogResult.OK
        result = Results.GO_POSITIVE
    End Sub

    Private Sub btnGoMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoMinus.Click
        DialogResult = Windows.Forms.DialogResult.OK
        result = Results.GO_NEGATIVE
    End Sub

    Public Function getResults() As Results
        Return result
    End Function

    Public Sub updateTestResults(ByVal text As String)
        lblText.Text = text
    End Sub

    ''' <summary>
    ''' GO overlaps GO (+), and Ok overlaps Cancel, so show only one of each pair.
    ''' </summary>
    Public Sub setButtonVisibility(ByVal GOVis As Boolean, ByVal GOplusVis As Boolean, _
         ByVal GoMinusVis As Boolean, ByVal CancelVis As Boolean, ByVal OkVis As Boolean, ByVal AbortVis As Boolean)
        btnGO.Visible = GOVis
        btnGoPlus.Visible = GOplusVis
        btnGoMinus.Visible = GoMinusVis
        btnCancel.Visible = CancelVis
        btnOk.Visible = OkVis
        btnAbort.Visible = AbortVis
    End Sub

    Public Sub setTitle(ByVal Title As String)
        Me.lblTitle.Text = Title
        Me.Text = Title
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Ok closes the dialog with DialogResult.Cancel and leaves result as it was.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnAbort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbort.Click
        DialogResult = Windows.Forms.DialogResult.Abort
        m_abortRequest = True
    End Sub

    ''' <summary>
    ''' The dialog runs modelessly as a status window while a sequence runs, then is made modal for
    ''' the result. A visible form can't be made modal, so it is hidden first. Mono disables every
    ''' open form when one goes modal, and a hidden form stays open until its window is destroyed,
    ''' so the window is destroyed too; ShowDialog makes it anew.
    ''' </summary>
    Public Shadows Function ShowDialog() As DialogResult
        Hide()
        DestroyHandle()
        Return MyBase.ShowDialog()
    End Function

    ' we have a global for this variable because sometimes the user abort takes a while so we need to be able to signal the process twice.
    Public Function checkAbortRequest()
        Return m_abortRequest
    End Function
End Class
