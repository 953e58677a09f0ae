''' <summary>
''' Each empty Shared member binds by DllImport to the named export of HWServerLite.dll, and its
''' body is never run. Because SetLastError is True, Marshal.GetLastWin32Error can report a failure
''' after a call.
''' </summary>
Public Class HWServerLiteImport


#Region "Hardware server lite functions"

    ''' <summary>
    ''' Members are numbered implicitly from 0 and passed to the library by value. Inserting a
    ''' member shifts every later signal ID. OUT_SIG_COUNT must stay equal to the number of signals,
    ''' 0 to 29.
    ''' </summary>
    Public Enum OutSig
        X_AXIS_SERVO_ENABLE = 0
        Y_AXIS_SERVO_ENABLE
        Z_AXIS_SERVO_ENABLE
        X_AXIS_SERVO_RESET
        Y_AXIS_SERVO_RESET
        Z_AXIS_SERVO_RESET
        NC_READY
        TP23                ' spare - J3, Pin 19 on CPU
        X_AXIS_ENCODER_CLEAR
        Y_AXIS_ENCODER_CLEAR
        Z_AXIS_ENCODER_CLEAR
        SPINDLE_ENCODER_CLEAR
        EHW_ENCODER_CLEAR
        SPARE_ENCODER_CLEAR
        BRAKE_ENABLE
        ATC_BACK_COMMAND
        ATC_FRONT_COMMAND
        TOOL_UNCLAMP_COMMAND
        STATUS_LIGHT_ON_COMMAND
        DOOR_LOCK_LOCKED
        SPARE_1
        SPARE_2
        SPINDLE_FORWARD_COMMAND
        SPINDLE_REVERSE_COMMAND
        SPINDLE_ORIENT_COMMAND
        SPINDLE_RESET_COMMAND
        SPINDLE_TAP_COMMAND
        COOLANT_PUMP_ON_COMMAND
        LUBE_PUMP_ON_COMMAND
        SPARE_3
        OUT_SIG_COUNT = 30
    End Enum

    ' Watchdog routines
    '''''''''''''''''''''''''''''''''''

    ' Enable the watchdog - do this once when the program first starts
    ' No argument, no return value
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="WatchDogEnable", SetLastError:=True)> _
        Public Shared Sub WatchDogEnable()

    End Sub
    ' Disable the watchdog - do this before exiting the hardware test program
    ' No argument, no return value
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="WatchDogDisable", SetLastError:=True)> _
        Public Shared Sub WatchDogDisable()

    End Sub

    ' hardware server initialization/setup/cleanup/shutdown
    ' return value is success (true) or failure (false)
    '''''''''''''''''''''''''''''''''''
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="FPGA_Initialize", SetLastError:=True)> _
        Public Shared Function FPGA_Initialize() As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.I1)> Boolean

    End Function

    ' raw port I/O - eg "port" might be "CPU_OUTPUT_PORT" (0x9C43)
    '''''''''''''''''''''''''''''''''''
    ' read the value (8-bit) at the port
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="InPort", SetLastError:=True)> _
        Public Shared Function InPort(ByVal address As Integer) As Byte

    End Function

    ''' <summary>
    ''' Reads 16 bits as a signed Short, so values of 0x8000 and above come back negative.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="InPort16", SetLastError:=True)> _
   Public Shared Function InPort16(ByVal address As Integer) As Short

    End Function   ' write the value (8-bit) to the port - or please map to 16 bits (for better idiot-proofness)
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="OutPort", SetLastError:=True)> _
        Public Shared Sub OutPort(ByVal address As Integer, ByVal val As Integer)

    End Sub


    ' high-level control functions

    ' servos enable, servos disable
    ' turn on or off one axis servo
    ' no arguments, no return value
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="ServoXEnable", SetLastError:=True)> _
        Public Shared Sub ServoXEnable()

    End Sub
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="ServoYEnable", SetLastError:=True)> _
        Public Shared Sub ServoYEnable()

    End Sub
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="ServoZEnable", SetLastError:=True)> _
        Public Shared Sub ServoZEnable()

    End Sub
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="ServoXDisable", SetLastError:=True)> _
        Public Shared Sub ServoXDisable()

    End Sub
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="ServoYDisable", SetLastError:=True)> _
        Public Shared Sub ServoYDisable()

    End Sub
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="ServoZDisable", SetLastError:=True)> _
        Public Shared Sub ServoZDisable()

    End Sub

    ' analog output - channel is one of (0 - X axis, 1 - Y axis, 2 - Z axis)
    ' value, in binary, is in the ranges: -2048 to 2047, lo to hi voltages
    '''''''''''''''''''''''''''''''''''
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="AnalogOut", SetLastError:=True)> _
        Public Shared Sub AnalogOut(ByVal channel As Integer, ByVal value As Integer)

    End Sub


    ' one or more of three axis encoders
    '''''''''''''''''''''''''''''''''''
    ' reset - hardware reset one or all axis encoder counters (call during reset)
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="EncoderReset", SetLastError:=True)> _
        Public Shared Sub EncoderReset()

    End Sub
    ' get - read current position of an axis encoder
    ' arguments - [0 - X, 1 - Y, 2 - Z]
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="EncoderGetPos16", SetLastError:=True)> _
        Public Shared Function EncoderGetPos16(ByVal axis As Integer) As Short

    End Function

    ' digital I/O

    ' looks up the register, byte-offset and bit-mask for the output signal
    ' uses value of actual signal name as a byte offset into the mask array, to get mask value
    ' <enum> to correspond with their actual hardware signal names

    ' discrete outputs
    '''''''''''''''''''''''''''''''''''

    ' clear - reset discrete relay outputs       
    ' arguments are the VMC equipment relay outputs 

    ' servo enable signals on/off [11/3]

    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="ClearDiscreteOutput", SetLastError:=True)> _
        Public Shared Function ClearDiscreteOutput(ByVal SignalID As HWServerLiteImport.OutSig) As Integer

    End Function


    ' set - set discrete relay outputs       
    ' arguments are the VMC equipment relay outputs 
    ' servo enable signals on/off [11/3]
    <System.Runtime.InteropServices.DllImport("HWServerLite.dll", EntryPoint:="SetDiscreteOutput", SetLastError:=True)> _
        Public Shared Function SetDiscreteOutput(ByVal SignalID As HWServerLiteImport.OutSig) As Integer

    End Function

#End Region
End Class
