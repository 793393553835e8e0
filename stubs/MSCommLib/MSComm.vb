' Stand-in for the MSComm serial control (MSCommLib interop). Only the members TMComm calls.
' Text written to Output goes to the Treadmill stand-in when the port is open and the treadmill
' is attached to this port number; its reply waits in the input buffer until Input() reads it.

Public Enum InputModeConstants
    comInputModeText = 0
    comInputModeBinary = 1
End Enum

Public Class MSComm
    Private ReadOnly bufferLock As New Object
    Private inBuffer As New System.Text.StringBuilder

    Public Property Settings As String = "9600,N,8,1"
    Public Property InputMode As InputModeConstants = InputModeConstants.comInputModeText
    Public Property CommPort As Short = 1
    Public Property PortOpen As Boolean

    ''' <summary>Setting it to 0 discards the unread input.</summary>
    Public Property InBufferCount As Short
        Get
            SyncLock bufferLock
                Return CShort(inBuffer.Length)
            End SyncLock
        End Get
        Set(value As Short)
            If value = 0 Then
                SyncLock bufferLock
                    inBuffer.Clear()
                End SyncLock
            End If
        End Set
    End Property

    ''' <summary>Output is written at once, so there is never unsent output to discard.</summary>
    Public Property OutBufferCount As Short

    Public WriteOnly Property Output As Object
        Set(value As Object)
            If Not PortOpen OrElse CommPort <> Treadmill.AttachedPort Then Return
            Dim reply As Byte() = Treadmill.Receive(ToBytes(CStr(value)))
            If reply Is Nothing Then Return
            SyncLock bufferLock
                For Each b As Byte In reply
                    inBuffer.Append(ChrW(b))
                Next
            End SyncLock
        End Set
    End Property

    ''' <summary>Returns everything received so far and empties the buffer.</summary>
    Public Function Input() As Object
        SyncLock bufferLock
            Dim text As String = inBuffer.ToString()
            inBuffer.Clear()
            Return text
        End SyncLock
    End Function

    ''' <summary>Turns text made with Chr() back into the bytes Chr() was given.</summary>
    Private Shared Function ToBytes(ByVal text As String) As Byte()
        Static table As Dictionary(Of Char, Byte)
        If table Is Nothing Then
            Dim t As New Dictionary(Of Char, Byte)
            For code As Integer = 255 To 0 Step -1
                t(Microsoft.VisualBasic.Chr(code)) = CByte(code)
            Next
            table = t
        End If
        Dim bytes(text.Length - 1) As Byte
        For i As Integer = 0 To text.Length - 1
            Dim b As Byte
            If table.TryGetValue(text(i), b) Then bytes(i) = b Else bytes(i) = CByte(AscW(text(i)) And &HFF)
        Next
        Return bytes
    End Function
End Class
