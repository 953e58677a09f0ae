''' <summary>
''' Exercises editing in the grid's Message column, cell index 4, and the grid's context menu.
''' Selected text becomes an include or exclude filter, an edit made while a text filter is on is
''' undone, and the current record survives a filter change. EditMessage opens the cell's editor so
''' the tests can act on its TextBox.
''' </summary>
Public Class GridTests
    ''' <summary>Opens the message cell of the grid's row for editing and returns its text box.</summary>
    Private Shared Function EditMessage(ByVal viewer As ViewerSession, ByVal row As Integer) As TextBox
        viewer.Form.dgLogData.CurrentCell = viewer.Form.dgLogData.Rows(row).Cells(4)
        viewer.Form.dgLogData.BeginEdit(False)
        Pump(50)
        Return CType(viewer.Form.dgLogData.EditingControl, TextBox)
    End Function

    <Fact>
    Public Sub SelectedTextBecomesTheFilterThroughTheGridsMenu()
        Using viewer As New ViewerSession()
            viewer.LoadFile("history.txt")
            Dim box As TextBox = EditMessage(viewer, 0)
            ' In "Coolant valve opened", characters 8 to 12 are "valve".
            box.Select(8, 5)
            ' Right-clicking the editor opens the grid's menu, which the next assertion checks is
            ' visible.
            RightClick(box)
            Dim menu As ContextMenuStrip = viewer.Form.cmsContextMenuDataGrid
            Assert.True(menu.Visible)
            menu.Items("miTextFilterIncludesSelection").PerformClick()
            menu.Close()
            Assert.Equal("valve", viewer.Form.cmbMsgFilterInclude.Text)
            Assert.Equal(New String() {"Coolant valve opened", "Air valve closed"}, viewer.ShownMessages())

            Click(viewer.Form.btnClearMsgFilter)
            box = EditMessage(viewer, 1)
            ' In "X axis following error", characters 2 to 5 are "axis", and excluding that word
            ' leaves three rows.
            box.Select(2, 4)
            RightClick(box)
            menu.Items("miTextFilterExcludesSelection").PerformClick()
            menu.Close()
            Assert.Equal("axis", viewer.Form.cmbMsgFilterExclude.Text)
            Assert.Equal(3, viewer.ShownMessages().Length)
        End Using
    End Sub

    <Fact>
    Public Sub AnEditUnderATextFilterIsRevertedAndTheViewerGoesOn()
        Using viewer As New ViewerSession()
            viewer.LoadFile("history.txt")
            viewer.Form.cmbMsgFilterInclude.Text = "valve"
            Click(viewer.Form.btnApplyMsgFilter)
            Dim box As TextBox = EditMessage(viewer, 1)
            box.SelectAll()
            For Each c As Char In "changed"
                ' Each character is sent to the editor as a WM_CHAR message (0x102), as if typed.
                SendMessage(box, &H102, New IntPtr(AscW(c)), IntPtr.Zero)
            Next
            ' Committing the edit while the include filter is on must leave the rows unchanged and
            ' the form open.
            viewer.Form.dgLogData.EndEdit()
            Pump(100)
            Assert.Equal(New String() {"Coolant valve opened", "Air valve closed"}, viewer.ShownMessages())
            Assert.True(viewer.Form.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TheSelectedRecordIsKeptAcrossAFilterChange()
        Using viewer As New ViewerSession()
            viewer.LoadFile("history.txt")
            ' Row 2 holds the record with Seq Num 4, and after Errors is unchecked that record
            ' must still be current and selected.
            viewer.Form.dgLogData.CurrentCell = viewer.Form.dgLogData.Rows(2).Cells(0)
            Click(viewer.Form.chkCritErrors)
            Assert.Equal(4, viewer.Form.dgLogData.CurrentRow.Cells(0).Value)
            Assert.True(viewer.Form.dgLogData.CurrentRow.Selected)
        End Using
    End Sub
End Class
