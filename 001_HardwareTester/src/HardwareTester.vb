<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class HardwareTester
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdEnterVoltage As System.Windows.Forms.Button
    Friend WithEvents cmdVoltageDn As System.Windows.Forms.Button
    Friend WithEvents cmdCmdVoltageUp As System.Windows.Forms.Button

#Region "Member Variables"

    ''' <summary>
    ''' Long is 64 bits. At one update per millisecond it would take about 292 million years to
    ''' overflow, so the count needs no wrap handling.
    ''' </summary>
    Private m_iIOCount As Long 'number of I/O updates
    ''' <summary>
    ''' Byte holds 0 to 255. Assigning a larger Integer uses a checked conversion by default and
    ''' throws OverflowException.
    ''' </summary>
    Private m_iPort304 As Byte  'variable used to store data depenting on FPGA FIFO status
    Private m_bFpgaInitComplete As Boolean

    ''' <summary>
    ''' Both times are DateTime.MinValue until assigned, so subtracting them before a move has
    ''' started and stopped gives a meaningless span.
    ''' </summary>
    Private m_dAtcMoveStartTime As DateTime
    Private m_dAtcMoveStopTime As DateTime
    Private m_bAtcTimerIsRunning As Boolean

    ''' <summary>
    ''' These Doubles and the tach fields near the end of the class differ only by the m_ prefix, so
    ''' check which one a use refers to.
    ''' </summary>
    Private m_XAxisTach As Double
    Private m_YAxisTach As Double
    Private m_ZAxisTach As Double
    Private m_SpindleTach As Double



    'Enum for Analog cmd voltage axis
    Private CurrentTestAxis As AnalogTestAxis


    'The DAC is 12 bits and 10 volts
    Private Const DAC_MAX_VOLTS As Double = 10
    ''' <summary>
    ''' 12 bits give 2^12 = 4096 codes, 0 to 4095, which fits easily in a Short (max 32767).
    ''' </summary>
    Private Const DAC_BITS As Short = 12



    'NC is has complete start up and in a "READY" state

    'set when the CNC is about to begin homing


    'Input Ports

#End Region

#Region "Hardware I/O Port Numbering"

    'these declare the variable used to store the input port numbers for the major I/O functions

    'encoder data, high and low nibble encoder value
    'index Angle Port value 
    'EHW encoder value
    'machine ID key port value
    'Hires timer for measuring performance
    ''' <summary>
    ''' Starts at 0, so the first positive measurement always exceeds it. Setting it back to 0
    ''' restarts the maximum.
    ''' </summary>
    Dim i64MaxTimeBtwnIO As Long
    Dim TimeBtwnIO As Long


    'pnlInputPorts

#End Region

    'Tach data
#Region "Revising"

#End Region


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
