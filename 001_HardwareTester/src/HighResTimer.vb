''' <summary>
''' Measures the time from StartTimer to EndTimer for the I/O timing readouts.
''' </summary>
Public Class HighResTimer
    Private ReadOnly m_stopwatch As New Stopwatch

    Public Sub StartTimer()
        m_stopwatch.Restart()
    End Sub

    Public Sub EndTimer()
        m_stopwatch.Stop()
    End Sub

    Public Function GetElapsedTimeInTenthsOfMilliseconds() As Long
        Return m_stopwatch.ElapsedTicks * 10000 \ Stopwatch.Frequency
    End Function
End Class
