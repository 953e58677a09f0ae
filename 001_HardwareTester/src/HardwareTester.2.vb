Partial Public Class HardwareTester
    Inherits System.Windows.Forms.Form

    Dim AnalogTestCmdBinaryRegister(3) As Short
    Dim BinaryBitTestBit As Short = 0
    Dim m_bNC_Ready As Boolean = False
    Dim m_bHomingXInProgress = False
    Dim m_bHomingYInProgress = False
    Dim m_bHomingZInProgress = False
    Private m_bFormLoading As Boolean = True
    Private m_bBackDoorIsOpen As Boolean = False

    ' Dictionary to identify port/bit to specific widget
    Dim m_dicInputPorts As New Dictionary(Of Int32, portData)
    ' private storage of Input check boxes/lamps/radio buttons
    Private m_listInputCheckBoxes As New List(Of Control)
    ' Set the Encoder Port For each of the Axes + the Spindle Encoder
    Dim xEncPortVal As Integer = 784
    ''' <summary>
    ''' Encoder blocks sit 6 ports apart. Each index angle is 2 above its encoder, and each value
    ''' spans an L and H register.
    ''' </summary>
    Dim yEncPortVal As Integer = 790
    Dim zEncPortVal As Integer = 796
    Dim SpindleEncPortVal As Integer = 802
    Dim xIndexAnglePortVal As Integer = 786
    Dim yIndexAnglePortVal As Integer = 792
    Dim zIndexAnglePortVal As Integer = 798
    Dim SpindleIndexAnglePortVal As Integer = 804
    Dim EhwEncPortVal As Integer = 806
    Dim MachineIDKeyPortNum As Integer = 774
    Dim timer As New HighResTimer
    ''' <summary>
    ''' Parallel to arrayInDescription: entry i in each names the same register, with 28 in both, so
    ''' add or remove entries in pairs.
    ''' </summary>
    Dim arrayInAddress() As Integer = {768, 769, 770, 771, 772, 773, 774, 775, 776, 777, 784, 785, 786, 787, 790, 791, 792, _
                                           793, 796, 797, 798, 799, 802, 803, 804, 805, 806, 807}
    Dim arrayInDescription() As String = {"Test Reg Input", "Control Reg 1", "Control Reg 2", "Dig Input 1", "Dig Input 2 (WD)", "Dig Input 3", "Machine ID Key ", "FPGA Version", _
                                         "Dig Input 5", "Dig Input 6", "X-Axis Enc L", "X-Axis Enc H", "X-Axis Ind Ang L", "X-Axis Ind Ang H", "Y-Axis Enc L", "Y-Axis Enc H", _
                                         "Y-Axis Ind Ang L", "Y-Axis Ind Ang H", "Z-Axis Enc L", "Z-Axis Enc H", "Z-Axis Ind Ang L", "Z-Axis Ind Ang H", "Spindle Enc L", "Spindle Enc H", "Spindle Ind Ang L", "Spindle Ind Ang H", "EHW Enc L", "EHW Enc H"}
    ''' <summary>
    ''' Field initializers run in declaration order, so these must stay below the encoder port
    ''' fields, or each tach gets port 0. The spindle passes 4096 where the axes pass 38400.
    ''' </summary>
    Dim XAxisTach As New tach(xEncPortVal, 38400)
    Dim YAxisTach As New tach(yEncPortVal, 38400)
    Dim ZAxisTach As New tach(zEncPortVal, 38400)
    Dim SpindleTach As New tach(SpindleEncPortVal, 4096)

    'Required by the Windows Form Designer

    Public Sub New()
        InitializeComponent()
    End Sub

    'HardwareTester overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
