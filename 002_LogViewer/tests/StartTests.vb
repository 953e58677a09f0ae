Public Class StartTests
    <Fact>
    Public Sub OpensWithItsFiltersAndTheGridsFiveColumns()
        Using viewer As New ViewerSession()
            Assert.Equal(New String() {"Seq Num", "Time", "Criticality", "Type", "Message"},
                         viewer.Form.dgLogData.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText).ToArray())
            Assert.True(viewer.Form.chkCritErrors.Checked)
            Assert.False(viewer.Form.chkCritDebug.Checked)
        End Using
    End Sub
End Class
