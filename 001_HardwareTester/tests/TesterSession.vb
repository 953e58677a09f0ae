Imports System.IO

''' <summary>
''' The tester's form as its start opens it, on the HWServerLite stand-in with every input port
''' at 0 and a fresh trace (HWSERVERLITE_TRACE).
''' </summary>
Public NotInheritable Class TesterSession
    Implements IDisposable

    Private Shared ReadOnly TraceFile As String = Path.Combine(Path.GetTempPath(), "hwserverlite-tests.trace")
    Private Shared ReadOnly InputPorts As Integer() = {&H300, &H301, &H302, &H303, &H304, &H305, &H306, &H307, &H308, &H309,
                                                      &H310, &H311, &H312, &H313, &H316, &H317, &H318, &H319,
                                                      &H31C, &H31D, &H31E, &H31F, &H322, &H323, &H324, &H325, &H326, &H327}

    Public ReadOnly Form As Global.HardwareTester.HardwareTester

    Public Sub New()
        For Each address As Integer In InputPorts
            WriteInput(address, 0)
        Next
        ClearTrace()
        Form = New Global.HardwareTester.HardwareTester()
        Form.Show()
        Pump(300)
    End Sub

    ''' <summary>Sets an input register, leaving the write out of the trace.</summary>
    Public Shared Sub WriteInput(ByVal address As Integer, ByVal value As Integer)
        Environment.SetEnvironmentVariable("HWSERVERLITE_TRACE", "/dev/null")
        HWServerLiteImport.OutPort(address, value)
        Environment.SetEnvironmentVariable("HWSERVERLITE_TRACE", TraceFile)
    End Sub

    ''' <summary>Sets an input register, then lets the I/O and display timers show it.</summary>
    Public Sub SetInput(ByVal address As Integer, ByVal value As Integer)
        WriteInput(address, value)
        Pump(600)
    End Sub

    Public Function Trace() As String()
        Return File.ReadAllLines(TraceFile)
    End Function

    Public Sub ClearTrace()
        File.WriteAllText(TraceFile, "")
    End Sub

    ''' <summary>E-Stop input on, then one click on NC-Ready: the machine is ready.</summary>
    Public Sub MakeReady()
        SetInput(&H303, 1)
        Click(Form.chkNcReady1)
        Pump(100)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Form.Dispose()
    End Sub
End Class
