''' <summary>
''' Drives a serial device through one MSComm control using a request-and-acknowledge exchange. Each
''' command method clears both buffers, writes a command character (sometimes followed by ASCII
''' digits or raw codes), sleeps 120 ms, reads whatever text arrived, and re-encodes it with
''' StringToBytes so the low byte of each reply character sits at an even index. The first reply
''' character is compared with an expected header, which for most commands is the command code plus
''' 16 (0xA3 is answered by 179, 0xB3), and the exchange is retried a fixed number of times until it
''' matches. Getter methods then rebuild a number from the reply characters after the header. The
''' port is opened by AutoSetCommPort, which probes each serial port through SerialConnect, or by
''' SetAndOpenCommPort; only StartTM, StopTM and TMCheckStatus reopen a closed port themselves.
''' </summary>
Public Class TMComm
    ''' <summary>
    ''' The single control that every method writes to and reads from; its port number is set only
    ''' in SetAndOpenCommPort.
    ''' </summary>
    Private serialComm As MSCommLib.MSComm
    ''' <summary>
    ''' Set by SetAndOpenCommPort, CloseCommPort, SerialConnect and AutoSetCommPort, but read only
    ''' by SerialConnect, to close a port left connected before opening the next one.
    ''' </summary>
    Private isConnected As Boolean
    ''' <summary>
    ''' The last heart rate GetHR decoded; it is returned again when a later query gets no valid
    ''' reply, and is 0 until the first success.
    ''' </summary>
    Private lastHeartRate As Integer = 0

    ''' <summary>
    ''' Encodes the text as little-endian UTF-16, two bytes per character, so a five-character reply
    ''' becomes ten bytes and the low byte of character n sits at index 2n. Callers read only those
    ''' even indexes. On an encoding error it shows the message and stack trace in a box and returns
    ''' Nothing.
    ''' </summary>
    Private Shared Function StringToBytes(ByVal text As String) As Byte()
        Dim bytes As Byte()
        Try
            Dim encoding As New System.Text.UnicodeEncoding()
            bytes = encoding.GetBytes(text)
        Catch ex As Exception
            MsgBox(ex.Message.ToString() & ex.StackTrace.ToString())
            Return Nothing
        End Try
        Return bytes
    End Function

    ''' <summary>
    ''' Fixes the line at 9600 baud, no parity, 8 data bits and 1 stop bit. Text input mode makes
    ''' Input return a String, which the command methods then pass to StringToBytes. No port number
    ''' is chosen here.
    ''' </summary>
    Public Sub New()
        serialComm = New MSCommLib.MSComm
        serialComm.Settings = "9600,N,8,1"
        serialComm.InputMode = MSCommLib.InputModeConstants.comInputModeText
    End Sub

    ''' <summary>
    ''' Returns True only when an open port was closed. A port that is already closed reaches the
    ''' end of the function and returns the default False, as does an error.
    ''' </summary>
    Public Function CloseCommPort() As Boolean
        Try
            If serialComm.PortOpen = True Then
                serialComm.PortOpen = False
                isConnected = False
                Return True
            End If
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes a fixed command and reads no reply, so nothing confirms it arrived. The leading 3 in
    ''' the reverse form is the same digit SetIncline sends for a negative value.
    ''' </summary>
    Public Sub SendForwardCreepAdj()
        System.Threading.Thread.Sleep(120)
        serialComm.Output = Chr(&HA7) + "0001"
    End Sub

    ''' <summary>
    ''' Same as SendForwardCreepAdj, but with the payload 3001 instead of 0001.
    ''' </summary>
    Public Sub SendReverseCreepAdj()
        System.Threading.Thread.Sleep(120)
        serialComm.Output = Chr(&HA7) + "3001"
    End Sub

    ''' <summary>
    ''' Opens the port if needed, sends a start code and waits for its acknowledgement, making up to
    ''' ten attempts with 120 ms between each write and read. With DynamicMode it sends 0xA9 and
    ''' expects 177. Otherwise it sends intStartBeltMode as one character and expects 176 for the
    ''' default 160 (0xA0) and 177 for any other value. It returns whether the expected header
    ''' arrived.
    ''' </summary>
    Public Function StartTM(Optional ByVal DynamicMode As Boolean = False, Optional ByVal intStartBeltMode As Integer = 160) As Boolean
        Dim byteCommand As Integer
        Dim k As Integer
        Dim byteArr() As Byte
        Dim byteArrData As Integer
        Dim results As String


        If serialComm.PortOpen = False Then
            serialComm.PortOpen = True
        End If

        If DynamicMode = True Then
            byteCommand = 177
        Else
            If intStartBeltMode = 160 Then
                byteCommand = 176
            Else
                byteCommand = 177
            End If
        End If

        ' byteArrData starts at 0, which is no valid header, so at least one attempt is always
        ' made; k ends the loop after ten.
        Do Until byteArrData = byteCommand Or k >= 10
            'Clear out and Buffer  
            serialComm.InBufferCount = 0
            serialComm.OutBufferCount = 0
            If DynamicMode = True Then
                serialComm.Output = Trim(Chr(&HA9))
            Else
                ' Trim strips spaces, so a mode of 32 would send an empty string.
                serialComm.Output = Trim(Chr(intStartBeltMode))
            End If
            ' The reply is read once after a fixed 120 ms; anything arriving later is missed and
            ' cleared at the start of the next attempt.
            System.Threading.Thread.Sleep(120)
            'Set buffer to empty string   
            results = Nothing
            'Read the buffer   
            results = serialComm.Input()
            'if no results, data = 0. 
            If results IsNot Nothing Then
                byteArr = StringToBytes(results)
                ' Two bytes means at least one character. An empty reply leaves byteArrData as it
                ' was after the previous attempt.
                If byteArr.Length >= 2 Then
                    byteArrData = byteArr(0)
                End If
            End If
            k = k + 1
        Loop
        If byteArrData = byteCommand Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Runs the same exchange as StartTM for the stop code 0xAA, acknowledged by 186, with up to
    ''' ten attempts and an extra 120 ms pause before the first.
    ''' </summary>
    Public Function StopTM() As Boolean
        Dim k As Integer
        Dim byteArr() As Byte
        Dim byteArrData As Integer
        Dim results As String

        If serialComm.PortOpen = False Then
            serialComm.PortOpen = True
        End If

        System.Threading.Thread.Sleep(120)

        Do Until byteArrData = 186 Or k >= 10
            'Clear out and Buffer  
            serialComm.InBufferCount = 0
            serialComm.OutBufferCount = 0
            serialComm.Output = Trim(Chr(&HAA))
            System.Threading.Thread.Sleep(120)
            'Set buffer to empty string   
            results = Nothing
            'Read the buffer   
            results = serialComm.Input()
            'if no results, data = 0. 
            If results IsNot Nothing Then
                byteArr = StringToBytes(results)
                If byteArr.Length >= 2 Then
                    byteArrData = byteArr(0)
                End If
            End If
            k = k + 1
        Loop
        If byteArrData = 186 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Sends 0xA3, the Direction digit, then the speed in tenths padded to three digits, and
    ''' expects 179, making only two attempts. For example, 4.3 gives 43 and the payload 0043, 0.5
    ''' gives 0005, and 12.5 gives 0125.
    ''' </summary>
    Public Function SetSpeed(ByVal Speed As Double, Optional ByVal Direction As Integer = 0) As Boolean

        ' Format returns text rounded to one decimal, which converts back to Double, so 4.27
        ' becomes 4.3 before it is encoded.
        Speed = Format(Speed, "0.0")
        Dim k As Integer
        Dim byteArr() As Byte
        Dim byteArrData As Integer
        Dim results As String

        ' Unlike StartTM, this does not open the port, so the port must already be open.
        System.Threading.Thread.Sleep(120)

        Do Until byteArrData = 179 Or k >= 2
            'Clear out and Buffer 
            serialComm.InBufferCount = 0
            serialComm.OutBufferCount = 0
            ' A negative speed matches no branch, so nothing is written but the loop still waits,
            ' reads and retries. A speed of 100 or more gives four digits instead of three.
            If Speed < 1 And Speed >= 0 Then
                ' CByte turns Direction into its decimal text, so 0 adds the character 0. A
                ' Direction outside 0 to 255 throws out of the method, since there is no Try here.
                serialComm.Output = Chr(&HA3) & CByte(Direction) & "00" & CStr(Speed * 10)
            ElseIf Speed >= 1 And Speed < 10 Then
                serialComm.Output = Chr(&HA3) & CByte(Direction) & "0" & CStr(Speed * 10)
            ElseIf Speed >= 10 Then
                serialComm.Output = Chr(&HA3) & CByte(Direction) & CStr(Speed * 10)
            End If

            System.Threading.Thread.Sleep(120)
            'Set buffer to empty string   
            results = Nothing
            'Read the buffer
            results = serialComm.Input()
            'if no results, data = 0 
            If results IsNot Nothing Then
                byteArr = StringToBytes(results)
                If byteArr.Length >= 2 Then
                    byteArrData = byteArr(0)
                End If
            End If
            k = k + 1
        Loop

        'Check to see if the speed was set 
        If byteArrData = 179 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Uses the same encoding and two attempts as SetSpeed under the command 0x80, acknowledged by
    ''' 144 (0x90).
    ''' </summary>
    Public Function SetSpeedLeft(ByVal Speed As Double, Optional ByVal Direction As Integer = 0) As Boolean

        Speed = Format(Speed, "0.0")
        Dim k As Integer
        Dim byteArr() As Byte
        Dim byteArrData As Integer
        Dim results As String

        System.Threading.Thread.Sleep(120)

        Do Until byteArrData = 144 Or k >= 2
            'Clear out and Buffer 
            serialComm.InBufferCount = 0
            serialComm.OutBufferCount = 0
            If Speed < 1 And Speed >= 0 Then
                serialComm.Output = Chr(&H80) & CByte(Direction) & "00" & CStr(Speed * 10)
            ElseIf Speed >= 1 And Speed < 10 Then
                serialComm.Output = Chr(&H80) & CByte(Direction) & "0" & CStr(Speed * 10)
            ElseIf Speed >= 10 Then
                serialComm.Output = Chr(&H80) & CByte(Direction) & CStr(Speed * 10)
            End If
            System.Threading.Thread.Sleep(120)
            'Set buffer to empty string   
            results = Nothing
            'Read the buffer
            results = serialComm.Input()
            'if no results, data = 0 
            If results IsNot Nothing Then
                byteArr = StringToBytes(results)
                If byteArr.Length >= 2 Then
                    byteArrData = byteArr(0)
                End If
            End If
            k = k + 1
        Loop

        If byteArrData = 144 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Uses the same encoding as SetSpeed under 0xA4, acknowledged by 180, with the sign carried in
    ''' the direction digit.
    ''' </summary>
    Public Function SetIncline(ByVal Incline As Double, Optional ByVal Direction As Integer = 0) As Boolean

        Incline = Format(Incline, "0.0")
        Dim k As Integer
        Dim byteArr() As Byte
        Dim byteArrData As Integer
        Dim results As String

        System.Threading.Thread.Sleep(120)

        'If the incline is negative then we need to convert it to a positive value
        If Incline < 0 Then
            ' A negative incline is sent as its magnitude with direction 3, so -2.5 becomes 2.5
            ' and the payload 3025. This replaces any Direction the caller passed.
            Incline = Format(CDbl(Incline.ToString.TrimStart("-"c)), "0.0")
            Direction = 3
        End If

        Do Until byteArrData = 180 Or k >= 2
            'Clear out and Buffer  
            serialComm.InBufferCount = 0
            serialComm.OutBufferCount = 0
            If Incline < 1 And Incline >= 0 Then
                serialComm.Output = Chr(&HA4) & CByte(Direction) & "00" & CStr(Incline * 10)
            ElseIf Incline >= 1 And Incline < 10 Then
                serialComm.Output = Chr(&HA4) & CByte(Direction) & "0" & CStr(Incline * 10)
            ElseIf Incline >= 10 Then
                serialComm.Output = Chr(&HA4) & CByte(Direction) & CStr(Incline * 10)
            End If
            System.Threading.Thread.Sleep(120)
            'Set buffer to empty string   
            results = Nothing
            'Read the buffer
            results = serialComm.Input()
            'if no results, data = 0 
            If results IsNot Nothing Then
                byteArr = StringToBytes(results)
                If byteArr.Length >= 2 Then
                    byteArrData = byteArr(0)
                End If
            End If
            k = k + 1
        Loop

        'Check to see if the incline was set
        If byteArrData = 180 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Sends 0xA8 followed by Command as one raw character code, not as digits, and expects 184,
    ''' making two attempts.
    ''' </summary>
    Public Function SetOpenLoopIncline(ByVal Command As Integer) As Boolean
        Dim k As Integer
        Dim byteArr() As Byte
        Dim byteArrData As Integer
        Dim results As String

        System.Threading.Thread.Sleep(120)

        Do Until byteArrData = 184 Or k >= 2
            'Clear out and Buffer 
            serialComm.InBufferCount = 0
            serialComm.OutBufferCount = 0
            serialComm.Output = Trim(Chr(&HA8)) + Chr(Command)
            System.Threading.Thread.Sleep(120)
            'Set buffer to empty string   
            results = Nothing
            'Read the buffer
            results = serialComm.Input()
            'if no results, data = 0 
            If results IsNot Nothing Then
                byteArr = StringToBytes(results)
                If byteArr.Length >= 2 Then
                    byteArrData = byteArr(0)
                End If
            End If
            k = k + 1
        Loop

        'Check to see if the incline was set
        If byteArrData = 184 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Queries with 0xC1 and expects a reply of at least five characters whose first is 209;
    ''' characters two to five carry the value. It makes up to three attempts.
    ''' </summary>
    Public Function GetSpeed() As Double
        Dim k As Integer
        Dim byteArr() As Byte
        Dim results As String
        Dim byteArrData1, byteArrData2, byteArrData3, byteArrData4, byteArrData5 As Integer

        Try

            System.Threading.Thread.Sleep(120)

            Do Until byteArrData5 = 209 Or k >= 3
                'Clear out and Buffer 
                serialComm.InBufferCount = 0
                serialComm.OutBufferCount = 0
                'Send the Get Speed Command to TM      
                serialComm.Output = Trim(Chr(&HC1))
                System.Threading.Thread.Sleep(120)
                'Set buffer to empty string   
                results = Nothing
                'Read the buffer
                results = serialComm.Input()
                'if no results, data = 0 
                If results IsNot Nothing Then
                    byteArr = StringToBytes(results)
                    ' More than eight bytes means at least five characters: the header plus four
                    ' digits.
                    If byteArr.Length > 8 Then
                        byteArrData5 = byteArr(0)
                        byteArrData1 = byteArr(2)
                        byteArrData2 = byteArr(4)
                        byteArrData3 = byteArr(6)
                        byteArrData4 = byteArr(8)
                    End If
                End If
                k = k + 1
            Loop

            ' A first digit of 3 marks a negative value with two integer digits; otherwise there
            ' are three. So 0125 reads as 12.5 and 3025 as -2.5. The separator comes from the
            ' current culture because CDbl parses with it. The digits are parsed even if the
            ' header never matched. With no usable reply they are all Chr(0), so CDbl throws and
            ' the Catch returns 0.
            If byteArrData1 = 51 Then 'We are getting a (-)value (-)x.x mph/kph
                Return CDbl("-" + Chr(byteArrData2) + Chr(byteArrData3) + System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator + Chr(byteArrData4))
            Else
                Return CDbl(Chr(byteArrData1) + Chr(byteArrData2) + Chr(byteArrData3) + System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator + Chr(byteArrData4))
            End If


        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Uses the same reply layout and decoding as GetSpeed for the query 0xCE, whose reply header
    ''' is expected to be 122.
    ''' </summary>
    Public Function GetSpeedLeft() As Double
        Dim k As Integer
        Dim byteArr() As Byte
        Dim results As String
        Dim byteArrData1, byteArrData2, byteArrData3, byteArrData4, byteArrData5 As Integer

        Try

            System.Threading.Thread.Sleep(120)

            Do Until byteArrData5 = 122 Or k >= 3
                'Clear out and Buffer 
                serialComm.InBufferCount = 0
                serialComm.OutBufferCount = 0
                'Send the Get Left Speed Command to TM
                serialComm.Output = Trim(Chr(&HCE))
                System.Threading.Thread.Sleep(120)
                'Set buffer to empty string   
                results = Nothing
                'Read the buffer
                results = serialComm.Input()
                'if no results, data = 0 
                If results IsNot Nothing Then
                    byteArr = StringToBytes(results)
                    If byteArr.Length > 8 Then
                        byteArrData5 = byteArr(0)
                        byteArrData1 = byteArr(2)
                        byteArrData2 = byteArr(4)
                        byteArrData3 = byteArr(6)
                        byteArrData4 = byteArr(8)
                    End If
                End If
                k = k + 1
            Loop

            If byteArrData1 = 51 Then 'We are getting a (-)value (-)x.x mph/kph
                Return CDbl("-" + Chr(byteArrData2) + Chr(byteArrData3) + System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator + Chr(byteArrData4))
            Else
                Return CDbl(Chr(byteArrData1) + Chr(byteArrData2) + Chr(byteArrData3) + System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator + Chr(byteArrData4))
            End If


        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Uses the same exchange and decoding as GetSpeed, with the query 0xC2 and header 210.
    ''' </summary>
    Public Function GetElevation() As Double
        Dim k As Integer
        Dim byteArr() As Byte
        Dim results As String
        Dim byteArrData1, byteArrData2, byteArrData3, byteArrData4, byteArrData5 As Integer

        Try

            System.Threading.Thread.Sleep(120)

            Do Until byteArrData5 = 210 Or k >= 3
                'Clear out and Buffer 
                serialComm.InBufferCount = 0
                serialComm.OutBufferCount = 0
                'Send the Get Elev Command to TM      
                serialComm.Output = Trim(Chr(&HC2))
                System.Threading.Thread.Sleep(120)
                'Set buffer to empty string   
                results = Nothing
                'Read the buffer
                results = serialComm.Input()
                'if no results, data = 0 
                If results IsNot Nothing Then
                    byteArr = StringToBytes(results)
                    If byteArr.Length > 8 Then
                        byteArrData5 = byteArr(0)
                        byteArrData1 = byteArr(2)
                        byteArrData2 = byteArr(4)
                        byteArrData3 = byteArr(6)
                        byteArrData4 = byteArr(8)
                    End If
                End If
                k = k + 1
            Loop

            If byteArrData1 = 51 Then 'We are getting a (-)value (-)x.x percent
                Return CDbl("-" + Chr(byteArrData2) + Chr(byteArrData3) + System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator + Chr(byteArrData4))
            Else
                Return CDbl(Chr(byteArrData1) + Chr(byteArrData2) + Chr(byteArrData3) + System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator + Chr(byteArrData4))
            End If

        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Queries with 0xC8 and accepts a reply whose first character is 216 and whose second is the
    ''' digit 0. The next three characters are the rate, so a header followed by 0072 gives 72.
    ''' There is no Try here, so non-digit characters make CInt throw to the caller.
    ''' </summary>
    Public Function GetHR() As Integer
        Dim k As Integer
        Dim byteArr() As Byte
        Dim results As String
        Dim byteArrData1, byteArrData2, byteArrData3, byteArrData4, byteArrData5 As Integer

        System.Threading.Thread.Sleep(120)

        ' And binds tighter than Or, so the loop ends when both header checks pass or after two
        ' attempts.
        Do Until byteArrData1 = 216 And byteArrData2 = 48 Or k >= 2
            'Clear out and Buffer 
            serialComm.InBufferCount = 0
            serialComm.OutBufferCount = 0
            'Send the Get Heart Rate Command to TM      
            serialComm.Output = Trim(Chr(&HC8))
            System.Threading.Thread.Sleep(120)
            'Set buffer to empty string   
            results = Nothing
            'Read the buffer
            results = serialComm.Input()
            'if no results, data = 0 
            If results IsNot Nothing Then
                byteArr = StringToBytes(results)
                If byteArr.Length > 8 Then
                    byteArrData1 = byteArr(0)
                    byteArrData2 = byteArr(2)
                    byteArrData3 = byteArr(4)
                    byteArrData4 = byteArr(6)
                    byteArrData5 = byteArr(8)
                End If

            End If
            k = k + 1
        Loop

        If byteArrData1 = 216 And byteArrData2 = 48 Then
            lastHeartRate = CInt(Chr(byteArrData3) + Chr(byteArrData4) + Chr(byteArrData5))
            Return lastHeartRate
        Else
            ' Without a valid reply the cached previous rate is returned, not 0.
            Return lastHeartRate
        End If


    End Function

    ''' <summary>
    ''' Queries with 0xC3, waits for header 211, and reads the four following characters as one
    ''' number with no decimal point inserted, so 0123 returns 123. Any failure, including no reply,
    ''' returns 0.
    ''' </summary>
    Public Function GetRevision() As Double
        Dim k As Integer
        Dim byteArr() As Byte
        Dim results As String
        Dim byteArrData1, byteArrData2, byteArrData3, byteArrData4, byteArrData5 As Integer

        Try

            System.Threading.Thread.Sleep(120)

            Do Until byteArrData1 = 211 Or k >= 3
                'Clear out and Buffer 
                serialComm.InBufferCount = 0
                serialComm.OutBufferCount = 0
                'Send the Get Version Command to TM      
                serialComm.Output = Trim(Chr(&HC3))
                System.Threading.Thread.Sleep(120)
                'Set buffer to empty string   
                results = Nothing
                'Read the buffer
                results = serialComm.Input()
                'if no results, data = 0 
                If results IsNot Nothing Then
                    byteArr = StringToBytes(results)
                    If byteArr.Length > 8 Then
                        byteArrData1 = byteArr(0)
                        byteArrData2 = byteArr(2)
                        byteArrData3 = byteArr(4)
                        byteArrData4 = byteArr(6)
                        byteArrData5 = byteArr(8)
                    End If
                End If
                k = k + 1
            Loop

            Return CDbl(Chr(byteArrData2) + Chr(byteArrData3) + Chr(byteArrData4) + Chr(byteArrData5))

        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Makes two acknowledged steps chosen by the range text. First it sends 0xAB with a
    ''' two-character code, acknowledged by 187. Then, after 200 ms, it sends 0xA6 with a second
    ''' code, acknowledged by 182. It returns True only if both steps succeed. Text matching none of
    ''' the six cases writes nothing, so no acknowledgement is requested.
    ''' </summary>
    Public Function SetElevationRange(ByVal dblElevationRange As String) As Boolean
        Dim k As Integer
        Dim byteArr() As Byte
        Dim byteArrData As Integer
        Dim results As String

        System.Threading.Thread.Sleep(120)

        Do Until byteArrData = 187 Or k >= 2
            'Clear out and Buffer 
            serialComm.InBufferCount = 0
            serialComm.OutBufferCount = 0
            Select Case dblElevationRange
                Case "0 - 5.0"
                    serialComm.Output = Chr(&HAB) + "00"
                Case "0 - 10"
                    serialComm.Output = Chr(&HAB) + "00"
                Case "2 - 7"
                    serialComm.Output = Chr(&HAB) + "00"
                Case "2 - 12"
                    serialComm.Output = Chr(&HAB) + "33"
                Case "4 - 9"
                    serialComm.Output = Chr(&HAB) + "33"
                Case "ELEVATION_RANGE_6"
                    serialComm.Output = Chr(&HAB) + "00"
            End Select
            System.Threading.Thread.Sleep(120)
            'Set buffer to empty string   
            results = Nothing
            'Read the buffer
            results = serialComm.Input()
            'if no results, data = 0 
            If results IsNot Nothing Then
                byteArr = StringToBytes(results)
                If byteArr.Length >= 2 Then
                    byteArrData = byteArr(0)
                End If
            End If
            k = k + 1
        Loop

        If byteArrData <> 187 Then
            Return False
        Else
            System.Threading.Thread.Sleep(200)
            k = 0
            ' byteArrData still holds 187 from step one, which is not 182, so step two always runs
            ' at least once.
            Do Until byteArrData = 182 Or k >= 2
                'Clear out and Buffer 
                serialComm.InBufferCount = 0
                serialComm.OutBufferCount = 0
                Select Case dblElevationRange
                    Case "0 - 5.0"
                        serialComm.Output = Chr(&HA6) + "13"
                    Case "0 - 10"
                        serialComm.Output = Chr(&HA6) + "23"
                    Case "2 - 7"
                        serialComm.Output = Chr(&HA6) + "33"
                    Case "2 - 12"
                        serialComm.Output = Chr(&HA6) + "22"
                    Case "4 - 9"
                        serialComm.Output = Chr(&HA6) + "33"
                    Case "ELEVATION_RANGE_6"
                        serialComm.Output = Chr(&HA6) + "23"
                End Select
                System.Threading.Thread.Sleep(120)
                'Set buffer to empty string   
                results = Nothing
                'Read the buffer
                results = serialComm.Input()
                'if no results, data = 0 
                If results IsNot Nothing Then
                    byteArr = StringToBytes(results)
                    If byteArr.Length >= 2 Then
                        byteArrData = byteArr(0)
                    End If
                End If
                k = k + 1
            Loop

            If byteArrData = 182 Then
                Return True
            Else
                Return False
            End If

        End If


    End Function

    ''' <summary>
    ''' Sends three raw characters, 0xAD and then the two arguments as character codes, and expects
    ''' 189. Trim removes a space, so an argument of 32 would be dropped from the message.
    ''' </summary>
    Public Function SetElevationFeedbackAndSpeedType(ByVal intSpeedType As Integer, ByVal intElevationFeedback As Integer) As Boolean
        Dim k As Integer
        Dim byteArr() As Byte
        Dim byteArrData As Integer
        Dim results As String

        System.Threading.Thread.Sleep(120)

        Do Until byteArrData = 189 Or k >= 2
            'Clear out and Buffer 
            serialComm.InBufferCount = 0
            serialComm.OutBufferCount = 0
            serialComm.Output = Trim(Chr(&HAD)) + Trim(Chr(intSpeedType)) + Trim(Chr(intElevationFeedback))
            System.Threading.Thread.Sleep(120)
            'Set buffer to empty string   
            results = Nothing
            'Read the buffer
            results = serialComm.Input()
            'if no results, data = 0 
            If results IsNot Nothing Then
                byteArr = StringToBytes(results)
                If byteArr.Length >= 2 Then
                    byteArrData = byteArr(0)
                End If
            End If

            k = k + 1
        Loop
        If byteArrData = 189 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Sends the status query 0xC0 up to three times. Once a reply of at least two characters
    ''' starts with 208, it returns the low byte of the second character. -1 means no valid reply or
    ''' an error.
    ''' </summary>
    Public Function TestComms() As Integer
        Dim k As Integer
        Dim byteArr() As Byte
        Dim results As String
        Dim byteArrData1, byteArrData2 As Integer

        Try
            System.Threading.Thread.Sleep(120)
            Do Until byteArrData1 = 208 Or k >= 3
                'Clear out and Buffer 
                serialComm.InBufferCount = 0
                serialComm.OutBufferCount = 0
                'Send the TM Status Command to TM    
                serialComm.Output = Trim(Chr(&HC0))
                System.Threading.Thread.Sleep(120)
                'Set buffer to empty string   
                results = Nothing
                'Read the buffer
                results = serialComm.Input()
                'if no results, data = 0. 
                If results IsNot Nothing Then
                    byteArr = StringToBytes(results)
                    ' Four bytes is two characters: the header and the status.
                    If byteArr.Length >= 4 Then
                        byteArrData1 = byteArr(0)
                        byteArrData2 = byteArr(2)
                    End If
                End If
                k = k + 1
            Loop

            If byteArrData1 = 208 Then
                Return byteArrData2
            Else
                Return -1
            End If

        Catch
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Uses the same status query but makes only one attempt, since k reaches 1 after the first
    ''' pass. It returns False when the second reply character is 58 and True otherwise, including
    ''' when there is no reply or an error.
    ''' </summary>
    Public Function CheckMagnet() As Boolean
        Dim k As Integer
        Dim byteArr() As Byte
        Dim results As String
        Dim byteArrData As Integer

        Try
            System.Threading.Thread.Sleep(120)
            Do Until byteArrData = 58 Or k >= 1
                'Clear out and Buffer 
                serialComm.InBufferCount = 0
                serialComm.OutBufferCount = 0
                'Send the TM Status Command to TM    
                serialComm.Output = Trim(Chr(&HC0))
                System.Threading.Thread.Sleep(120)
                'Set buffer to empty string   
                results = Nothing
                'Read the buffer
                results = serialComm.Input()
                'if no results, data = 0. 
                If results IsNot Nothing Then
                    byteArr = StringToBytes(results)
                    If byteArr.Length >= 4 Then
                        byteArrData = byteArr(2)
                    End If
                End If
                k = k + 1
            Loop

            If byteArrData = 58 Then
                Return False
            Else
                Return True
            End If

        Catch
            Return True
        End Try


    End Function

    ''' <summary>
    ''' Sends 0xA2 and expects 178, with up to three attempts. An error is swallowed by the empty
    ''' Catch, and the function then returns the default False.
    ''' </summary>
    Public Function SetDynamicMode() As Boolean
        Dim k As Integer
        Dim byteArr() As Byte
        Dim results As String
        Dim byteArrData As Integer

        Try
            System.Threading.Thread.Sleep(120)
            Do Until byteArrData = 178 Or k >= 3
                'Clear out and Buffer 
                serialComm.InBufferCount = 0
                serialComm.OutBufferCount = 0
                serialComm.Output = Trim(Chr(&HA2))
                System.Threading.Thread.Sleep(120)
                'Set buffer to empty string   
                results = Nothing
                'Read the buffer
                results = serialComm.Input()
                'if no results, data = 0 
                If results IsNot Nothing Then
                    byteArr = StringToBytes(results)
                    If byteArr.Length >= 2 Then
                        byteArrData = byteArr(0)
                    End If
                End If
                k = k + 1
            Loop

            If byteArrData <> 178 Then
                Return False
            Else
                Return True
            End If

        Catch

        End Try
    End Function

    ''' <summary>
    ''' Opens the port if it is closed and sends the status query 0xC0 up to twice, returning True
    ''' when the reply begins with 208. SerialConnect uses it to decide whether the device answers
    ''' on a candidate port.
    ''' </summary>
    Private Function TMCheckStatus() As Boolean
        Dim k As Integer
        Dim byteArr() As Byte
        Dim results As String
        Dim byteArrData As Integer

        Try

            If serialComm.PortOpen = False Then
                serialComm.PortOpen = True
            End If

            System.Threading.Thread.Sleep(120)
            Do Until byteArrData = 208 Or k >= 2
                'Clear out and Buffer 
                serialComm.InBufferCount = 0
                serialComm.OutBufferCount = 0
                'Send the TM Status Command to TM    
                serialComm.Output = Trim(Chr(&HC0))
                System.Threading.Thread.Sleep(120)
                'Set buffer to empty string   
                results = Nothing
                'Read the buffer
                results = serialComm.Input()
                'if no results, data = 0 
                If results IsNot Nothing Then
                    byteArr = StringToBytes(results)
                    If byteArr.Length >= 4 Then
                        byteArrData = byteArr(0)
                    End If
                End If
                k = k + 1
            Loop

            If byteArrData = 208 Then
                Return True
            Else
                Return False
            End If

        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Shows the wait cursor while it tries each serial port name in order, and keeps the first one
    ''' that SerialConnect accepts, leaving that port open. No match returns the text -1, because
    ''' the Integer converts to the String return type.
    ''' </summary>
    Public Function AutoSetCommPort() As String
        Dim found As Boolean = False
        Dim portName As String = String.Empty
        Dim TempCursor As System.Windows.Forms.Cursor
        TempCursor = System.Windows.Forms.Cursor.Current
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try
            ' portName is declared outside the loop, so after Exit For it still holds the name of the
            ' port that answered.
            For Each portName In My.Computer.Ports.SerialPortNames
                ' SerialConnect closes any port still marked connected before opening this one, so
                ' a failed candidate does not hold the control.
                found = SerialConnect(portName)
                If found Then
                    Exit For
                End If
            Next
            If found Then
                AutoSetCommPort = portName
            Else
                AutoSetCommPort = -1
            End If
            System.Windows.Forms.Cursor.Current = TempCursor
        Catch
            ' An error gives the text "False", not "-1".
            isConnected = False
            AutoSetCommPort = False
        End Try
    End Function

    Public Function SetAndOpenCommPort(ByVal strPortNum As String) As Boolean

        Try
            ' The number at the end of the name is the port number, so "COM4" sets port 4. Linux
            ' names its ports by device path and counts them from 0, so "/dev/ttyS0" sets port 1.
            ' A name that ends in no number throws and returns False.
            serialComm.CommPort = CInt(System.Text.RegularExpressions.Regex.Match(strPortNum, "\d+$").Value) + If(strPortNum.StartsWith("/dev/"), 1, 0)
            System.Threading.Thread.Sleep(120)
            ' isConnected becomes True only after the port opens without error; any exception,
            ' including from the port number, returns False.
            serialComm.PortOpen = True
            isConnected = True
            Return True

        Catch
            isConnected = False
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closes a connected port, opens portName and checks that the device answers the status query.
    ''' On success it runs StartTM and then StopTM and returns True whatever those two return. A
    ''' failed check closes the port again, and any exception returns False.
    ''' </summary>
    Private Function SerialConnect(ByVal portName As String) As Boolean
        Try
            If isConnected = True Then
                CloseCommPort()
            End If
            If SetAndOpenCommPort(portName) = True Then
                isConnected = True
                If TMCheckStatus() = True Then
                    StartTM()
                    StopTM()
                    Return True
                Else
                    CloseCommPort()
                    isConnected = False
                    Return False
                End If
            Else
                isConnected = False
                Return False
            End If
        Catch
            isConnected = False
            Return False
        End Try
    End Function

End Class
