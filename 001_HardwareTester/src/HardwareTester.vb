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


End Class
