''' <summary>
''' Checks how the viewer's filters narrow the rows of a loaded history.txt: criticality boxes, type
''' boxes with their clear and check-all menus and the per-box context menu, and include and exclude
''' text patterns. Each test loads the file through ViewerSession and compares the Message column of
''' the rows the grid shows.
''' </summary>
Public Class FilterTests
    <Fact>
    Public Sub CriticalityBoxesFilterTheRows()
        Using viewer As New ViewerSession()
            viewer.LoadFile("history.txt")
            ' Unchecking Info leaves one row, and checking Debug then reveals a row that the
            ' default filters hide.
            Click(viewer.Form.chkCritInfo)
            Assert.Equal(New String() {"X axis following error"}, viewer.ShownMessages())
            Click(viewer.Form.chkCritDebug)
            Assert.Equal(New String() {"X axis following error", "Program saved"}, viewer.ShownMessages())
        End Using
    End Sub

    <Fact>
    Public Sub TypeMenuClearsChecksAndKeepsOneType()
        Using viewer As New ViewerSession()
            viewer.LoadFile("history.txt")
            ' Clearing all types hides every row and the status-bar count follows; checking all
            ' brings back the four default rows.
            viewer.Form.miClearAllToolStrip.PerformClick()
            Assert.Empty(viewer.ShownMessages())
            Assert.Equal("Displayed Row Count: 0", viewer.Form.txtStatusStripRowCount.Text)
            viewer.Form.miCheckAll.PerformClick()
            Assert.Equal(4, viewer.ShownMessages().Length)

            ' A right click on the Machine IO box opens the menu for it.
            Dim box As CheckBox = viewer.Form.chkMachine_IO
            RightClick(box)
            ' Only the box the menu was opened from stays checked.
            viewer.Form.miClearAllButThis.PerformClick()
            viewer.Form.cmsContextMenuFilter.Close()
            Assert.Equal(New String() {"Air valve closed"}, viewer.ShownMessages())
            Assert.True(viewer.Form.chkMachine_IO.Checked)
            Assert.False(viewer.Form.chkPLC.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub MessageTextIncludesExcludesAndClears()
        Using viewer As New ViewerSession()
            viewer.LoadFile("history.txt")
            viewer.Form.cmbMsgFilterInclude.Text = "valve"
            ' Applying a pattern also adds it to the include box's list.
            Click(viewer.Form.btnApplyMsgFilter)
            Assert.Equal(New String() {"Coolant valve opened", "Air valve closed"}, viewer.ShownMessages())
            Assert.Contains("valve", viewer.Form.cmbMsgFilterInclude.Items.Cast(Of String))

            viewer.Form.cmbMsgFilterInclude.Text = ""
            viewer.Form.cmbMsgFilterExclude.Text = "valve"
            ' Pressing Enter in the exclude box is raised through OnKeyDown by reflection and
            ' applies the filter the same way the button does.
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                .Invoke(viewer.Form.cmbMsgFilterExclude, New Object() {New KeyEventArgs(Keys.Enter)})
            Assert.Equal(New String() {"X axis following error", "Cycle started"}, viewer.ShownMessages())

            ' Clearing removes both patterns and brings back all four rows.
            Click(viewer.Form.btnClearMsgFilter)
            Assert.Equal(4, viewer.ShownMessages().Length)
        End Using
    End Sub

    <Fact>
    Public Sub AStarInMidPatternIsRefused()
        Using viewer As New ViewerSession()
            viewer.LoadFile("history.txt")
            viewer.Form.cmbMsgFilterInclude.Text = "val*ve"
            ' A star inside the pattern is not applied, and exactly one box reports the failure.
            Dim shown = Answering(Sub() Click(viewer.Form.btnApplyMsgFilter), Reply(DialogResult.OK))
            Assert.StartsWith("Unable to apply Row Filter!", Assert.Single(shown))
        End Using
    End Sub
End Class
