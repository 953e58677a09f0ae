''' <summary>
''' Covers how files are loaded: rows and header fields, the end-date fallback, the prompt on a
''' malformed line, an unreadable file, and the choice among several sessions. LoadFile returns the
''' texts of the boxes shown, with the open-file dialog first, so shown(1) is the first box after
''' it. Each test reuses one viewer across several loads.
''' </summary>
Public Class LoadFileTests
    ''' <summary>
    ''' These are the four messages the default filters show, in file order.
    ''' </summary>
    Private Shared ReadOnly HistoryRows As String() = {"Coolant valve opened", "X axis following error", "Air valve closed", "Cycle started"}

    <Fact>
    Public Sub RowsAndHeaderFieldsLand()
        Using viewer As New ViewerSession()
            ' history.txt raises no box beyond the open-file dialog.
            Assert.Single(viewer.LoadFile("history.txt"))
            Assert.Equal(HistoryRows, viewer.ShownMessages())
            Assert.Equal("2024-03-01 08:00:00", viewer.Form.txtLogStartDate.Text)
            Assert.Equal("2024-03-01 17:00:00", viewer.Form.txtLogEndDate.Text)
            Assert.Equal("VMC-3000", viewer.Form.txtMachineType.Text)
            Assert.Equal("M-1234", viewer.Form.txtMachineSerialNumber.Text)
            Assert.Equal("C-5678", viewer.Form.txtComputerModSerialNumber.Text)
            Assert.EndsWith("history.txt", viewer.Form.txtStatusStripOpenFileName.Text)
            Assert.Equal("Displayed Row Count: 4", viewer.Form.txtStatusStripRowCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WithoutAClosingLineTheEndDateIsTheLastRowsTime()
        Using viewer As New ViewerSession()
            ' Without a closing line the end date falls back to the last row's time, and the start
            ' date reads Not Available.
            viewer.LoadFile("noclosing.txt")
            Assert.Equal("10:00:02", viewer.Form.txtLogEndDate.Text)
            Assert.Equal("Not Available", viewer.Form.txtLogStartDate.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AMalformedLineAsksAndCancelKeepsTheRowsReadSoFar()
        Using viewer As New ViewerSession()
            ' Cancel at the bad line stops reading but keeps the rows before it, and the box
            ' quotes the bad text.
            Dim shown = viewer.LoadFile("malformed.txt", Reply(DialogResult.Cancel))
            Assert.Contains("x1", shown(1))
            Assert.Equal(New String() {"First row"}, viewer.ShownMessages())
            Assert.Equal("10:00:01", viewer.Form.txtLogEndDate.Text)

            ' OK skips the bad line and reading continues.
            viewer.LoadFile("malformed.txt", Reply(DialogResult.OK))
            Assert.Equal(New String() {"First row", "After the bad line"}, viewer.ShownMessages())

            ' With the no-tab file, Cancel keeps the earlier row but, unlike the malformed case,
            ' leaves the end date Not Available.
            viewer.LoadFile("notab.txt", Reply(DialogResult.Cancel))
            Assert.Equal(New String() {"First row"}, viewer.ShownMessages())
            Assert.Equal("Not Available", viewer.Form.txtLogEndDate.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnUnreadableFileIsReported()
        Using viewer As New ViewerSession()
            Dim shown = viewer.LoadFile("unreadable.txt", Reply(DialogResult.OK))
            Assert.StartsWith("Can't process log file!", shown(1))
        End Using
    End Sub

    <Fact>
    Public Sub TwoSessionsOfferAllLastOrCancel()
        Using viewer As New ViewerSession()
            viewer.LoadFile("history.txt")
            ' Cancel at the sessions prompt keeps the rows that were loaded before.
            Dim shown = viewer.LoadFile("sessions.txt", Press("btnCancel"))
            Assert.Contains("2 sessions", shown(1))
            Assert.Equal(HistoryRows, viewer.ShownMessages())

            ' Display Last shows only the final session's rows and start date, while Display All
            ' shows the rows of every session.
            viewer.LoadFile("sessions.txt", Press("btnDisplayLast"))
            Assert.Equal(New String() {"Warm up begun", "Warm up stopped"}, viewer.ShownMessages())
            Assert.Equal("2024-03-02 09:30:00", viewer.Form.txtLogStartDate.Text)

            viewer.LoadFile("sessions.txt", Press("btnDisplayAll"))
            Assert.Equal(New String() {"First session", "Warm up begun", "Warm up stopped"}, viewer.ShownMessages())
        End Using
    End Sub
End Class
