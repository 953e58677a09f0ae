' Loads tab-separated machine log files into a DataTable, shows them in a grid through the table's
' default DataView, and narrows the view with a row filter built from check box groups and
' include/exclude message text. Loading reads the file twice. The first pass counts session-start
' lines and finds where the last session begins, and can ask which part to show. The second pass
' parses rows and routes lines that don't fit the table into the header text boxes. Each filter
' change rebuilds the fragment it owns, then applyCombinedFilter joins the fragments, sets the
' RowFilter and reselects the previously selected sequence number. Message cells open a read-only
' editor whose selected text can seed the message filters.
Imports System.IO

Public Class LogViewer
    ''' <summary>
    ''' While True, applyCombinedFilter returns at once. It is cleared in New right after
    ''' InitializeComponent, so any filter event raised during designer setup does nothing while dv
    ''' is still unassigned.
    ''' </summary>
    Dim bInitializingForm As Boolean = True
    ''' <summary>
    ''' Holds every parsed row. Its columns are added in New in the order that the grid column
    ''' indexes in LogViewer_Load assume: 0 is Seq Num and 4 is Message.
    ''' </summary>
    Dim dt As New DataTable
    Dim dtTestData As New DataTable
    Dim dv As DataView
    ''' <summary>
    ''' Criticality, Type and Message are pasted unbracketed into RowFilter expressions, so they
    ''' must stay free of spaces and operators. Seq Num is only used to look up grid cells by name.
    ''' </summary>
    Dim strSeqNumber = "Seq Num"
    Dim strColTime = "Time"
    Dim strColCriticality = "Criticality"
    Dim strColType = "Type"
    Dim strColMessage = "Message"
    ''' <summary>
    ''' Filter fragments, each rebuilt by its own handler and joined by applyCombinedFilter. An
    ''' empty criticality or type fragment means no box is checked, not that there is no
    ''' restriction.
    ''' </summary>
    Dim strCriticalityFilter As String
    Dim strTypeFilter As String
    Dim strMessageIncludeFilter As String
    Dim strMessageExcludeFilter As String
    ''' <summary>
    ''' Set while the context menu handlers change many type boxes at once, so
    ''' chkType_CheckedChanged skips the rebuild for each box and a single rebuild runs afterward.
    ''' </summary>
    Dim bDisableFilterRecalculation As Boolean = False
    ''' <summary>
    ''' Text of the message cell and its row when its editor opened, written back by
    ''' dgLogData_CellEndEdit.
    ''' </summary>
    Dim strSavedMessgeText As String
    Dim iRowIndex As Integer
    ''' <summary>
    ''' Declared without a type, so DisplayString, ShowDialog and OpenMode are resolved at run time.
    ''' The same instance is reused for every load.
    ''' </summary>
    Dim OpenModeDialog = New Dialog

    ' Define and initialize datagrid columns.
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bInitializingForm = False

        ' Add columns.
        dt.Columns.Add(strSeqNumber, GetType(Integer))
        dt.Columns.Add(strColTime, GetType(String))
        dt.Columns.Add(strColCriticality, GetType(String))
        dt.Columns.Add(strColType, GetType(String))
        dt.Columns.Add(strColMessage, GetType(String))

        ' The grid binds to the table's default view, so RowFilter changes on dv show up directly
        ' in dgLogData.
        dv = dt.DefaultView
        dgLogData.DataSource = dv
        ' Disable filters.
        strCriticalityFilter = ""
        strMessageIncludeFilter = ""
        strMessageExcludeFilter = ""
        strTypeFilter = ""
    End Sub

    ' Size the datagrid columns. Mono makes the bound columns anew when the form is shown, so this
    ' runs on Load rather than in New.
    Private Sub LogViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dgLogData.Columns(0).Width = 80
        dgLogData.Columns(1).Width = 80
        dgLogData.Columns(2).Width = 60
        dgLogData.Columns(3).Width = 125
        dgLogData.Columns(4).Width = 700

        dgLogData.Columns(0).ReadOnly = True
        dgLogData.Columns(1).ReadOnly = True
        dgLogData.Columns(2).ReadOnly = True
        dgLogData.Columns(3).ReadOnly = True
        ' Message stays editable only so its text box can open for selecting text.
        ' dgLogData_EditingControlShowing makes that box read-only.
        dgLogData.Columns(4).ReadOnly = False
        dgLogData.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub btnLoadLogFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadLogFile.Click
        ' Static, so the last chosen folder persists across clicks and the next dialog opens
        ' there.
        Static strLastUsedFolder As String = ""
        ' The outer error message quotes this as the offending line, so it holds either the most
        ' recently read line or this placeholder.
        Dim strLastReadDataLine = "First Line Has NOT been Read Yet."
        Dim i_OpenMode As Dialog.enumOpenMode
        ' 1-based line number of the last MESSAGE LOG START DATE line seen in the first pass. It
        ' stays 0 when the file has none.
        Dim i_MessageLogStartingLine As Integer = 0
        Dim i_MessageLogStartingSession As Integer = 0
        Dim iLine As Integer = 0
        Dim strMsgStartSessionDate = "not available"

        Dim fs As FileStream = Nothing
        Dim sr As StreamReader = Nothing

        dlgOpenFile.FileName = ""
        If strLastUsedFolder = "" Then
            ' Initially, open file from application bin folder.
            dlgOpenFile.InitialDirectory = Application.StartupPath
        Else
            dlgOpenFile.InitialDirectory = strLastUsedFolder
        End If

        Try
            dlgOpenFile.Filter = "Text files (*.txt)|*.txt|Log files (*.log)|*.log|All files (*.*)|*.*"
            dlgOpenFile.FilterIndex = 1

            If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                Cursor = Cursors.WaitCursor

                Dim strFilePath = dlgOpenFile.FileName

                txtStatusStripOpenFileName.Text = "File name: " & strFilePath
                txtStatusStripRowCount.Text = "Displayed Row Count: Opening file... please wait..."
                ' Lets the status strip repaint before the blocking read starts.
                Application.DoEvents()

                strLastUsedFolder = IO.Path.GetDirectoryName(IO.Path.GetFullPath(dlgOpenFile.FileName))

                ' FileShare.ReadWrite lets the file open while another process still has it open
                ' for writing.
                fs = New FileStream(strFilePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                sr = New StreamReader(fs)
                '''''''''''''''''''''''''''''''''''''''''''''
                ' Check to see how many sessions exist in file
                While sr.Peek() >= 0

                    strLastReadDataLine = sr.ReadLine()
                    iLine += 1

                    ' Get the time format that is used for message case.
                    If strLastReadDataLine.StartsWith("(") Then
                        If strLastReadDataLine.Contains("MESSAGE LOG START DATE") Then
                            i_MessageLogStartingSession += 1
                            i_MessageLogStartingLine = iLine
                            ' Keeps the text after the first capital D, minus its first four
                            ' characters. When that D is the one in DATE, this drops "ATE" and one
                            ' more character, leaving the start date text used in the prompt.
                            strMsgStartSessionDate = strLastReadDataLine.Split("D"c)(1).Substring(4)
                        End If
                    End If
                End While


                '''''''''''''''''''''''''''''''''''''''''''
                ' Check whether to display whole file or not
                If i_MessageLogStartingSession > 1 Then

                    ' The user is asked only when there are two or more session headers. With zero
                    ' or one, i_OpenMode keeps its default value.
                    OpenModeDialog.DisplayString = "The file contains " & CStr(i_MessageLogStartingSession) & " sessions. The last one started at " & strMsgStartSessionDate & "."
                    OpenModeDialog.ShowDialog()

                    i_OpenMode = OpenModeDialog.OpenMode
                End If


                '''''''''''''''''''''''''''''''''''''''''''''''
                ' Check if user canceled opening of file
                If i_OpenMode <> Dialog.enumOpenMode.Cancel Then

                    ' The open cell edit ends first: its row must still exist when the edit commits.
                    dgLogData.EndEdit()
                    dt.Clear()
                    dtTestData.Clear()
                    ' Matches only rows whose criticality is literally NONE, so the grid shows no
                    ' ordinary rows while reading. The real filter is set after the loop.
                    dv.RowFilter = strColCriticality & " = 'NONE'"

                    'clear text boxes and disable user input
                    txtLogStartDate.Text = "Not Available"
                    txtLogEndDate.Text = "Not Available"
                    txtComputerModSerialNumber.Text = "Not Available"
                    txtMachineSerialNumber.Text = "Not Available"
                    txtMachineType.Text = "Not Available"

                    txtLogStartDate.Enabled = False
                    txtLogEndDate.Enabled = False
                    txtComputerModSerialNumber.Enabled = False
                    txtMachineSerialNumber.Enabled = False
                    txtMachineType.Enabled = False

                    ' Second pass: rewind the stream and drop the reader's buffered text. Without
                    ' DiscardBufferedData, the reader's buffer would not match the new stream
                    ' position.
                    iLine = 0
                    fs.Position = 0
                    sr.DiscardBufferedData()

                    While sr.Peek() >= 0

                        strLastReadDataLine = sr.ReadLine()
                        iLine += 1

                        If i_OpenMode = Dialog.enumOpenMode.DisplayAll Or _
                           i_OpenMode = Dialog.enumOpenMode.DisplayLast And iLine >= i_MessageLogStartingLine Then

                            ' Each tab field fills one column in order. A line that can't be
                            ' stored, such as one with a non-integer first field or more than five
                            ' fields, throws and is handled below as a header or a malformed line.
                            Try
                                ' Process normal log line data.
                                dt.Rows.Add(strLastReadDataLine.Split(CChar(vbTab)))

                            Catch ex As Exception
                                ' Process special log line data.
                                If strLastReadDataLine.StartsWith("(") Then

                                    ' The first start date found wins, because later start lines
                                    ' are ignored once the box no longer says Not Available.
                                    ' Closing, product and serial lines overwrite on each match,
                                    ' so the last one counts. A matching line with no tab throws
                                    ' here, outside the inner Try, and ends the load through the
                                    ' outer handler.
                                    If strLastReadDataLine.Contains("HISTORY LOG START DATE") And txtLogStartDate.Text.Contains("Not Available") Then
                                        txtLogStartDate.Text = strLastReadDataLine.Split(CChar(vbTab))(1)
                                        txtLogStartDate.Enabled = True

                                    ElseIf strLastReadDataLine.Contains("MESSAGE LOG START DATE") Then
                                        ' For message case, max two logs. The first message log is stored a history, the second one contains warm up process.
                                        ' If there are more message log, then sid something about errors, and that these logs will be overwritten when machine restars.
                                        If txtLogStartDate.Text.Contains("Not Available") Then
                                            txtLogStartDate.Text = strLastReadDataLine.Split(CChar(vbTab))(1)
                                            txtLogStartDate.Enabled = True
                                        End If

                                    ElseIf strLastReadDataLine.ToUpper.Contains("CLOSING") Then
                                        txtLogEndDate.Text = strLastReadDataLine.Split(CChar(vbTab))(1)
                                        txtLogEndDate.Enabled = True

                                    ElseIf strLastReadDataLine.ToUpper.Contains("PRODUCT") Then
                                        txtMachineType.Text = strLastReadDataLine.Split(CChar(vbTab))(1)
                                        txtMachineType.Enabled = True

                                    ElseIf strLastReadDataLine.ToUpper.Contains("MACHINE SERIAL NUMBER:") Then
                                        txtMachineSerialNumber.Text = strLastReadDataLine.Split(CChar(vbTab))(1)
                                        txtMachineSerialNumber.Enabled = True

                                    ElseIf strLastReadDataLine.ToUpper.Contains("COMPUTER MODULE SERIAL NUMBER:") Then
                                        txtComputerModSerialNumber.Text = strLastReadDataLine.Split(CChar(vbTab))(1)
                                        txtComputerModSerialNumber.Enabled = True

                                    End If

                                ElseIf strLastReadDataLine.Trim.Length > 0 Then
                                    ' Blank lines are skipped silently. Any other line that is
                                    ' neither a table row nor a parenthesised header asks whether
                                    ' to continue. Cancel stops reading but keeps the rows added
                                    ' so far and still applies the filters.
                                    Dim res = MsgBox( _
                                        "Incorrect format while reading line!" & vbCrLf _
                                        & "The line:" & vbCrLf & """" & strLastReadDataLine & """" & vbCrLf _
                                        & ex.Message & vbCrLf & vbCrLf _
                                        & "Press OK to continue reading file, or Cancel stop reading the file.", _
                                            MsgBoxStyle.OkCancel, "Error Reading Log File")
                                    If res = MsgBoxResult.Cancel Then
                                        Exit While
                                    End If

                                End If
                            End Try

                        End If

                    End While

                    ' For early Labview logs, there was no Session end line. Thus, while the file was read a new line was not added.
                    ' In such cases the end date is not populated.  This fixes that issue.
                    If txtLogEndDate.Enabled = False And strLastReadDataLine.Contains(vbTab) Then
                        ' This falls back to the last line read, taking its second tab field cut
                        ' at the first period. For example, a second field of "10:15:30.250" gives
                        ' "10:15:30". After Cancel it is the line where reading stopped. A last line
                        ' without a tab leaves the end date Not Available.
                        txtLogEndDate.Text = strLastReadDataLine.Split(CChar(vbTab))(1).Split("."c)(0)
                        txtLogEndDate.Enabled = True
                    End If

                    ' The filters are recomputed from the current check boxes and the message
                    ' boxes are cleared, with each step reapplying the combined filter. This
                    ' replaces the NONE filter set before reading with one that matches the
                    ' controls.
                    applyCombinedFilter()

                    btnClearMsgFilter_Click(sender, e)
                    chkCriticallity_CheckedChanged(sender, e)
                    chkType_CheckedChanged(sender, e)

                End If
            End If


        Catch ex As Exception
            ' Reached by failures outside the per-line handler, including a header line that lacks
            ' its tab field. Rows added before the failure stay in the table.
            MsgBox("Can't process log file!" & vbCrLf _
             & "Probable cause: Incorrect input file format on line:" & vbCrLf _
             & """" & strLastReadDataLine & """" & vbCrLf _
             & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, _
             "Error Opening Log File")

        Finally

            ' Runs after Cancel and after errors too, so the cursor is restored and the stream and
            ' reader are closed.
            Cursor = Cursors.Default

            If Not fs Is Nothing Then
                fs.Close()
            End If

            If Not sr Is Nothing Then
                sr.Close()
            End If

        End Try
    End Sub

    Private Sub chkCriticallity_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCritErrors.CheckedChanged, chkCritDebug.CheckedChanged, chkCritInfo.CheckedChanged
        ' Criticality boxes are not guarded by bDisableFilterRecalculation, so each toggle
        ' rebuilds at once.
        filterRowsBasedOnGroupCheckBoxs(grpCriticalityFilter, _
                                    strColCriticality, _
                                    strCriticalityFilter)
        applyCombinedFilter()
    End Sub

    Private Sub chkType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles chkExecute_Command.CheckedChanged, chkFile_IO.CheckedChanged, _
            chkFront_Panel_Key.CheckedChanged, chkG_Code_Processing.CheckedChanged, _
            chkHardwire_Key.CheckedChanged, chkLoad_Command.CheckedChanged, _
            chkMachine_IO.CheckedChanged, chkMode_Status.CheckedChanged, _
            chkPLC.CheckedChanged, chkRun_Status.CheckedChanged, _
            chkScreen_Message.CheckedChanged, chkScreen_State.CheckedChanged, _
            chkServo_Motion.CheckedChanged, chkEHW.CheckedChanged

            ' Skipped during bulk changes from the context menu, whose handlers rebuild once at
            ' the end.
            If bDisableFilterRecalculation Then
                Return
            End If

            filterRowsBasedOnGroupCheckBoxs(grpMessageTypeFilter, _
                                            strColType, _
                                            strTypeFilter)
            applyCombinedFilter()
    End Sub

    Private Sub btnApplyMsgFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyMsgFilter.Click
        If cmbMsgFilterInclude.Text.Trim.Length > 0 Then
            ' Single quotes are doubled to keep the expression a valid string literal, and % on
            ' both sides matches the text anywhere. For example, typing can't gives Message LIKE
            ' '%can''t%'. Whitespace-only text clears the filter.
            strMessageIncludeFilter = String.Format("{0} LIKE '%{1}%'", strColMessage, cmbMsgFilterInclude.Text.Replace("'", "''"))
        Else
            strMessageIncludeFilter = ""
        End If

        If cmbMsgFilterExclude.Text.Trim.Length > 0 Then
            strMessageExcludeFilter = String.Format("{0} LIKE '%{1}%'", strColMessage, cmbMsgFilterExclude.Text.Replace("'", "''"))
        Else
            strMessageExcludeFilter = ""
        End If

        ' Non-empty text is added to the history once. Choosing it later fires
        ' SelectedValueChanged, which reapplies it.
        If cmbMsgFilterInclude.Text.Trim.Length > 0 _
        AndAlso Not cmbMsgFilterInclude.Items.Contains(cmbMsgFilterInclude.Text) Then
            cmbMsgFilterInclude.Items.Add(cmbMsgFilterInclude.Text)
        End If

        If cmbMsgFilterExclude.Text.Trim.Length > 0 _
        AndAlso Not cmbMsgFilterExclude.Items.Contains(cmbMsgFilterExclude.Text) Then
            cmbMsgFilterExclude.Items.Add(cmbMsgFilterExclude.Text)
        End If

        applyCombinedFilter()
    End Sub

    Private Sub cmbMsgFilter_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMsgFilterInclude.KeyDown, cmbMsgFilterExclude.KeyDown
        ' Enter in either box applies both boxes, the same as the button.
        If e.KeyValue = Windows.Forms.Keys.Enter Then
            btnApplyMsgFilter_Click(sender, e)
        End If
    End Sub

    Private Sub cmbMsgFilter_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbMsgFilterInclude.SelectedValueChanged, cmbMsgFilterExclude.SelectedValueChanged
        btnApplyMsgFilter_Click(sender, e)
    End Sub

    Private Sub btnClearMsgFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearMsgFilter.Click
        ' Clears both text boxes and both fragments, then reapplies. It also runs after each load.
        cmbMsgFilterInclude.Text = ""
        cmbMsgFilterExclude.Text = ""
        strMessageIncludeFilter = ""
        strMessageExcludeFilter = ""
        applyCombinedFilter()
    End Sub

    ''' <summary>
    ''' Builds an OR chain over the Tag of each checked box in grp. For example, boxes tagged A and
    ''' B in the type group give "Type = 'A' OR Type = 'B'". With none checked the result is empty,
    ''' which applyCombinedFilter treats as show nothing.
    ''' </summary>
    Private Sub filterRowsBasedOnGroupCheckBoxs(ByVal grp As GroupBox, ByVal colName As String, ByRef strFilter As String)
        Dim ctrl As CheckBox

        strFilter = ""
        For Each ctrl In grp.Controls
            If TypeOf ctrl Is CheckBox Then
                If ctrl.Checked = True Then
                    If strFilter = "" Then
                        strFilter = colName & " = '" & ctrl.Tag & "'"
                    Else
                        strFilter += " OR " & colName & " = '" & ctrl.Tag & "'"
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub applyCombinedFilter()
        ' Static, so it remembers the Seq Num selected before the last filter change. When there
        ' is no current row, for example after a filter hid everything, the earlier selection is
        ' restored once that row shows again.
        Static SeqNumberLastSelectedRecord As Integer = -1
        Dim strNewRowFilter As String

        If bInitializingForm Then
            Return
        End If

        Try

            If Not IsNothing(dgLogData.CurrentRow) Then
                SeqNumberLastSelectedRecord = dgLogData.CurrentRow.Cells(0).Value
            End If


            strNewRowFilter = ""

            ' Message filters are added only when both the criticality and type fragments are
            ' non-empty; otherwise the NONE filter hides every ordinary row. With everything set,
            ' the result is (crit) AND (type) AND (include) AND NOT (exclude).
            If strCriticalityFilter.Length > 0 Then
                strNewRowFilter = "(" & strCriticalityFilter & ")"

                If strTypeFilter.Length > 0 Then
                    strNewRowFilter += " AND " & "(" & strTypeFilter & ")"

                    If strMessageIncludeFilter.Length > 0 Then
                        strNewRowFilter += " AND " & "(" & strMessageIncludeFilter & ")"
                    End If

                    If strMessageExcludeFilter.Length > 0 Then
                        strNewRowFilter += " AND NOT " & "(" & strMessageExcludeFilter & ")"
                    End If

                Else
                    ' Show nothing if user unchecks all boxes.
                    ' NOTE: if we set to empty string will set to display ALL types.
                    strNewRowFilter = strColCriticality & " = 'NONE'"
                End If
            Else
                ' Show nothing if user unchecks all boxes.
                ' NOTE: if we set to empty string will set to display ALL types.
                strNewRowFilter = strColCriticality & " = 'NONE'"
            End If

            ' Commits any open edit before the row under it may be filtered away.
            dgLogData.EndEdit()
            dv.RowFilter = strNewRowFilter
            txtStatusStripRowCount.Text = "Displayed Row Count: " & dv.Count

            GoToRow(SeqNumberLastSelectedRecord)


        Catch ex As Exception
            MsgBox("Unable to apply Row Filter!" & vbCrLf _
                   & "Probable Cause: Illegal use of filter key words.  AND, OR and LIKE are not supported." & vbCrLf _
                  & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, _
                  "Filter Error!")

        Finally


        End Try

    End Sub

    ''' <summary>
    ''' Scrolls to and selects the visible row whose Seq Num matches; a negative number means
    ''' nothing was selected yet. The row is placed about 12 rows below the top, so a match at index
    ''' 30 scrolls to 18 and one at index 5 scrolls to 0. If the row is filtered out, only the
    ''' selection is cleared.
    ''' </summary>
    Private Sub GoToRow(ByVal SeqNumber As Integer)
        Dim iGridIndex As Integer
        Dim iGoToIndex As Integer

        If SeqNumber < 0 Then
            Return
        End If


        dgLogData.ClearSelection()

        ' Get sheet number.
        For iGridIndex = 0 To dgLogData.Rows.Count - 1
            ' Linear search through the displayed rows; the comparison relies on late-bound
            ' conversion of the cell value.
            If dgLogData.Rows(iGridIndex).Cells.Item(strSeqNumber).Value = SeqNumber Then

                iGoToIndex = iGridIndex - 12
                If iGoToIndex < 0 Then
                    iGoToIndex = 0
                End If

                dgLogData.FirstDisplayedScrollingRowIndex = iGoToIndex
                dgLogData.CurrentCell = dgLogData.Rows(iGridIndex).Cells.Item(strSeqNumber)
                dgLogData.Rows(iGridIndex).Selected = True
                Exit For
            End If
        Next

    End Sub

    Private Sub miCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCheckAll.Click
        ' Suppresses the rebuild for each box while every type box is checked, then rebuilds the
        ' type fragment and the filter once.
        bDisableFilterRecalculation = True

        Dim ctrl As CheckBox
        For Each ctrl In grpMessageTypeFilter.Controls
            ctrl.Checked = True
        Next

        bDisableFilterRecalculation = False

        filterRowsBasedOnGroupCheckBoxs(grpMessageTypeFilter, _
                                        strColType, _
                                        strTypeFilter)
        applyCombinedFilter()
    End Sub

    Private Sub miClearAllToolStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miClearAllToolStrip.Click
        ' Same pattern as miCheckAll_Click, but every type box ends up unchecked, which hides all
        ' rows.
        bDisableFilterRecalculation = True

        Dim ctrl As CheckBox
        For Each ctrl In grpMessageTypeFilter.Controls
            ctrl.Checked = False
        Next

        bDisableFilterRecalculation = False

        filterRowsBasedOnGroupCheckBoxs(grpMessageTypeFilter, _
                                        strColType, _
                                        strTypeFilter)
        applyCombinedFilter()
    End Sub

    Private Sub miClearAllButThis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miClearAllButThis.Click
        Dim cms As ContextMenuStrip
        Dim mi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        cms = CType(mi.Owner, ContextMenuStrip)

        bDisableFilterRecalculation = True

        Dim ctrl As CheckBox
        For Each ctrl In grpMessageTypeFilter.Controls
            ' SourceControl is the check box the menu was opened on. That box keeps its current
            ' state, so if it was unchecked, every type ends up hidden.
            If cms.SourceControl IsNot ctrl Then
                ctrl.Checked = False
            End If
        Next

        bDisableFilterRecalculation = False

        filterRowsBasedOnGroupCheckBoxs(grpMessageTypeFilter, _
                                        strColType, _
                                        strTypeFilter)
        applyCombinedFilter()
    End Sub

    Private Sub dgLogData_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgLogData.CellFormatting

    End Sub

    Private Sub dgLogData_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgLogData.CellEndEdit
        ' Any edit is replaced by the text saved when editing began, so the grid content never
        ' changes.
        dgLogData.Item(e.ColumnIndex, iRowIndex).Value = strSavedMessgeText

    End Sub

    Private Sub dgLogData_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgLogData.EditingControlShowing
        If TypeOf e.Control Is TextBox Then
            Dim tb As TextBox = CType(e.Control, TextBox)

            tb.ContextMenuStrip = cmsContextMenuDataGrid
            ' Under Mono the text box's own menu would win over the strip, and an edit that a
            ' filter hides would take the row from under the open editor, so the box only selects.
            tb.ContextMenu = Nothing
            tb.ReadOnly = True
            ' Captured when the editor opens, so CellEndEdit can restore this text in this row
            ' even if the current cell has moved.
            strSavedMessgeText = dgLogData.EditingControl.Text
            iRowIndex = dgLogData.CurrentCell.RowIndex
            tb = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Uses the selection in the open message editor as the include text, replacing any earlier
    ''' include text, and applies it at once. With no editor open, nothing happens.
    ''' </summary>
    Private Sub miTextFilterIncludesSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miTextFilterIncludesSelection.Click
        If TypeOf dgLogData.EditingControl Is TextBox Then
            Dim tb As TextBox = CType(dgLogData.EditingControl, TextBox)

            cmbMsgFilterInclude.Text = tb.SelectedText
            btnApplyMsgFilter_Click(sender, e)

            tb = Nothing
        End If
    End Sub

    Private Sub miTextFilterExcludesSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miTextFilterExcludesSelection.Click
        ' Mirrors the include handler, putting the selected text into the exclude box instead.
        If TypeOf dgLogData.EditingControl Is TextBox Then
            Dim tb As TextBox = CType(dgLogData.EditingControl, TextBox)

            cmbMsgFilterExclude.Text = tb.SelectedText
            btnApplyMsgFilter_Click(sender, e)
            tb = Nothing
        End If
    End Sub


End Class
