' Stand-in for the treadmill on the serial line (a device, not rebuilt): it answers the protocol
' written down in TMComm.vb (reply code = command code + 16, the digit formats given there) from
' the belt state that the earlier commands set. Only the port number in the environment
' variable TREADMILL_PORT (default 1) has it attached.

Public Class Treadmill
    Private Shared ReadOnly stateLock As New Object

    Public Shared Property AttachedPort As Integer = ReadPortSetting()
    Public Shared Property Running As Boolean
    Public Shared Property DynamicMode As Boolean
    ''' <summary>Direction digit then three digits of tenths, as SetSpeed sends them.</summary>
    Public Shared Property SpeedDigits As String = "0000"
    Public Shared Property LeftSpeedDigits As String = "0000"
    Public Shared Property InclineDigits As String = "0000"
    ''' <summary>The last creep nudge: direction digit then three digits of steps.</summary>
    Public Shared Property CreepDigits As String = "0000"
    ''' <summary>True while the safety magnet is off: the status reply is then ':' (58).</summary>
    Public Shared Property SafetyStop As Boolean

    Private Shared Function ReadPortSetting() As Integer
        Dim port As Integer
        If Integer.TryParse(Environment.GetEnvironmentVariable("TREADMILL_PORT"), port) Then Return port
        Return 1
    End Function

    ''' <summary>Belt speed in tenths; zero while the belt is stopped.</summary>
    Private Shared Function BeltTenths() As Integer
        If Not Running Then Return 0
        Return CInt(SpeedDigits.Substring(1))
    End Function

    ''' <summary>Heart rate follows the belt: resting 70, plus 6 beats per unit of speed.</summary>
    Public Shared ReadOnly Property HeartRate As Integer
        Get
            Return Math.Min(999, 70 + BeltTenths() * 6 \ 10)
        End Get
    End Property

    ''' <summary>Takes one command and returns the reply bytes, or Nothing when none is sent.</summary>
    Public Shared Function Receive(ByVal command As Byte()) As Byte()
        If command.Length = 0 Then Return Nothing
        Dim digits As String = System.Text.Encoding.ASCII.GetString(command, 1, command.Length - 1)
        SyncLock stateLock
            Select Case command(0)
                Case &HA0
                    Running = True
                    DynamicMode = False
                Case &HA9
                    Running = True
                    DynamicMode = True
                    Return Reply(&HB1)
                Case &HAA
                    Running = False
                    SpeedDigits = "0000"
                    LeftSpeedDigits = "0000"
                Case &HA2
                    DynamicMode = True
                Case &HA3
                    SpeedDigits = Pad(digits)
                Case &H80
                    LeftSpeedDigits = Pad(digits)
                Case &HA4
                    InclineDigits = Pad(digits)
                Case &HA7
                    CreepDigits = Pad(digits)
                    Return Nothing
                Case &HA6, &HA8, &HAB, &HAD
                Case &HC0
                    Return Reply(&HD0, If(SafetyStop, ":", "0"))
                Case &HC1
                    Return Reply(&HD1, If(Running, SpeedDigits, "0000"))
                Case &HCE
                    Return Reply(&H7A, If(Running, LeftSpeedDigits, "0000"))
                Case &HC2
                    Return Reply(&HD2, InclineDigits)
                Case &HC3
                    Return Reply(&HD3, "0100")
                Case &HC8
                    Return Reply(&HD8, "0" & HeartRate.ToString("000"))
                Case Else
                    Return Nothing
            End Select
            Return Reply(CByte(command(0) + 16))
        End SyncLock
    End Function

    ''' <summary>Keeps the direction digit and the last three digits of a value.</summary>
    Private Shared Function Pad(ByVal digits As String) As String
        If digits.Length < 2 Then Return "0000"
        Dim value As String = digits.Substring(1).PadLeft(3, "0"c)
        Return digits(0) & value.Substring(value.Length - 3)
    End Function

    Private Shared Function Reply(ByVal code As Byte, Optional ByVal text As String = "") As Byte()
        Dim bytes As New List(Of Byte) From {code}
        bytes.AddRange(System.Text.Encoding.ASCII.GetBytes(text))
        Return bytes.ToArray()
    End Function
End Class
