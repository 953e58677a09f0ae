' Lets the user choose whether a log file is shown in full, only in part, or not at all. Each
' button sets the form's DialogResult, which closes a modal dialog, and records the choice that
' callers read through OpenMode after ShowDialog returns.
Option Strict On
Option Explicit On

Public Class Dialog

    ' Dialog for choosing whether to open a file just partially, or all 
    ' the way.

    Public Enum enumOpenMode
        DisplayAll
        DisplayLast
        Cancel
    End Enum

    ''' <summary>
    ''' Starts as DisplayAll, the enum's zero value, until a button is clicked, so a window closed
    ''' by other means still reports DisplayAll.
    ''' </summary>
    Dim eOpenMode As enumOpenMode

    Dim strDisplayText As String

#Region " Events "

    Private Sub btnDisplayLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplayLast.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.eOpenMode = Dialog.enumOpenMode.DisplayLast
    End Sub

    Private Sub btnDisplayAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplayAll.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.eOpenMode = Dialog.enumOpenMode.DisplayAll
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.eOpenMode = Dialog.enumOpenMode.Cancel
    End Sub

#End Region

    Public ReadOnly Property OpenMode() As enumOpenMode
        Get
            Return Me.eOpenMode
        End Get
    End Property

    Public Property DisplayString() As String
        Get
            Return Me.strDisplayText
        End Get
        Set(ByVal strValue As String)
            Me.strDisplayText = strValue
            ' The text also goes into the message box so it shows at once. The getter returns the
            ' stored string, not what txtMessage currently holds.
            Me.txtMessage.Text = strValue
        End Set
    End Property

End Class
