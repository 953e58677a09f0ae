''' <summary>
''' Checks the viewer's starting grid: five columns with their headers, four fixed-width read-only
''' columns, and an editable Message column that fills the remaining width. It also checks the
''' default criticality boxes, with Errors on and Debug off.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub OpensWithItsFiltersAndTheGridsFiveColumns()
        Using viewer As New ViewerSession()
            Assert.Equal(New String() {"Seq Num", "Time", "Criticality", "Type", "Message"},
                         viewer.Form.dgLogData.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText).ToArray())
            Dim columns = viewer.Form.dgLogData.Columns.Cast(Of DataGridViewColumn).ToArray()
            Assert.Equal({80, 80, 60, 125}, columns.Take(4).Select(Function(c) c.Width))
            Assert.Equal({True, True, True, True, False}, columns.Select(Function(c) c.ReadOnly))
            ' 345 is 80+80+60+125, the sum of the four fixed columns, and the Message column must
            ' take what remains, within 4 pixels.
            Dim rest As Integer = viewer.Form.dgLogData.DisplayRectangle.Width - viewer.Form.dgLogData.RowHeadersWidth - 345
            Assert.InRange(columns(4).Width, rest - 4, rest)
            Assert.True(viewer.Form.chkCritErrors.Checked)
            Assert.False(viewer.Form.chkCritDebug.Checked)
        End Using
    End Sub
End Class
