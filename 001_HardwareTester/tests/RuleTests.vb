Imports System.Reflection

Public Class RuleTests
    ''' <summary>
    ''' Finds an instance method by name whatever its access and calls it; the name must match
    ''' exactly one method, otherwise GetMethod returns Nothing or throws.
    ''' </summary>
    Private Shared Function Invoke(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    <Fact>
    Public Sub TachReadsA16BitWrapAsASmallMove()
        ' tach is a non-public nested type, so the test finds it and builds it by reflection with
        ' the arguments 784 and 4096.
        Dim tachType As Type = GetType(Global.HardwareTester.HardwareTester).GetNestedType("tach", BindingFlags.NonPublic)
        Dim tach As Object = Activator.CreateInstance(tachType, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public, Nothing, New Object() {784, CULng(4096)}, Nothing)
        ' This first call's result is ignored; the call only gives the next call an earlier count.
        Invoke(tach, "getCurrentRpm", CUInt(&HFFF0))
        Threading.Thread.Sleep(100)
        ' Going from 0xFFF0 to 0x10 is +32 counts across the 16-bit wrap, so the speed must be
        ' small and positive rather than a large negative.
        Dim forward As Double = CDbl(Invoke(tach, "getCurrentRpm", CUInt(&H10)))
        Assert.InRange(forward, 1.0, 60.0)
        Threading.Thread.Sleep(100)
        ' Going back is -32 counts, so the speed must be small and negative.
        Dim backward As Double = CDbl(Invoke(tach, "getCurrentRpm", CUInt(&HFFF0)))
        Assert.InRange(backward, -60.0, -1.0)
    End Sub

    <Fact>
    Public Sub EncoderCountsToDegreesAndExamineBit()
        Using tester As New TesterSession()
            ' 9600 counts give 90 degrees, so one turn is 38400 counts; 0xFFF6 is read as -10 and
            ' 0x10000 - 19200 as -19200, which is half a turn back.
            Assert.Equal(90.0, CDbl(Invoke(tester.Form, "encoderCountsToDegress", 9600)))
            Assert.Equal(-10 / 38400 * 360, CDbl(Invoke(tester.Form, "encoderCountsToDegress", &HFFF6)), 9)
            Assert.Equal(-180.0, CDbl(Invoke(tester.Form, "encoderCountsToDegress", &H10000 - 19200)))
            ' ExamineBit(value, n) is true when bit n is set: 0x20 has bit 5, 0xDF lacks only bit
            ' 5, and 0x80 has bit 7.
            Assert.True(CBool(Invoke(tester.Form, "ExamineBit", &H20, CByte(5))))
            Assert.False(CBool(Invoke(tester.Form, "ExamineBit", &HDF, CByte(5))))
            Assert.True(CBool(Invoke(tester.Form, "ExamineBit", &H80, CByte(7))))
        End Using
    End Sub
End Class
