''' <summary>
''' Checks for an expected response from the external KL2DLL32 library using a two-step challenge.
''' KFUNC_32 is the only caller of the library function and stores each 32-bit reply as two 16-bit
''' halves in KeyPartOne and KeyPartTwo. CheckKey and ROL16 transform those halves between calls,
''' and every call overwrites that shared state.
''' </summary>
Friend Module KeyGuard
    Public KeyPartOne As Integer
    Public KeyPartTwo As Integer

    Public Declare Function KFunc16 Lib "KL2DLL32.DLL" Alias "_KFUNC@16" (ByVal p0 As Integer, ByVal p1 As Integer, ByVal p2 As Integer, ByVal p3 As Integer) As Integer
    Public Declare Function Keybd4 Lib "KL2DLL32.DLL" Alias "_KEYBD@4" (ByVal p0 As Integer) As Integer

    Public UseDebugHook As Boolean = False

    Public Function CheckKey() As Boolean
        ' The first call seeds KeyPartOne and KeyPartTwo, and the values derived below must be
        ' read before the rotations change them.
        KFUNC_32(1, &H478A, &H55A3, &H3324)

        Dim num6 As Integer
        Dim num11 As Integer
        Dim num7 As Integer
        Dim num5 As Integer
        Dim num13 As Integer

        num6 = KeyPartTwo And 7

        num5 = KeyPartOne And 15
        num13 = KeyPartOne Xor KeyPartTwo
        ROL16(KeyPartOne, num6)

        ' Uses KeyPartOne after its rotation but KeyPartTwo before its own, so swapping these
        ' steps changes the second request.
        num7 = KeyPartOne Xor &H824 Xor KeyPartTwo
        ROL16(KeyPartTwo, num5)

        num11 = KeyPartTwo
        KFUNC_32(num7, num11, num13, 0)
        ' Negative halves are moved into 0..65535 so they compare with the unsigned expected pair.
        If (KeyPartOne < 0) Then KeyPartOne += &H10000
        If KeyPartTwo < 0 Then KeyPartTwo += &H10000

        If KeyPartOne <> &H9929 Or KeyPartTwo <> &H5F0E Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub KFUNC_32(ByVal p0 As Integer, ByVal p1 As Integer, ByVal p2 As Integer, ByVal p3 As Integer)
        Dim num6 As Integer
        Dim num11 As Integer
        Dim num12 As Integer
        Dim num7 As Integer
        Dim num5 As Integer
        Dim num13 As Integer

        ' Each negative argument becomes its unsigned 16-bit form, so -1 is sent as 65535.
        num6 = p0
        If num6 < 0 Then
            num6 = num6 + &H10000
        End If
        num11 = p1
        If num11 < 0 Then
            num11 = num11 + &H10000
        End If
        num12 = p2
        If num12 < 0 Then
            num12 = num12 + &H10000
        End If
        num7 = p3
        If num7 < 0 Then
            num7 = num7 + &H10000
        End If
        If (UseDebugHook = True) Then
            Keybd4(0)
        End If
        num5 = KFunc16(num6, num11, num12, num7)
        ' The low half is kept signed in -32768..32767; a reply of 98304 gives 32768, stored as
        ' -32768, with a high half of 1.
        num13 = num5 Mod &H10000
        If num13 > &H7FFF Then
            num13 = num13 - &H10000
        End If
        If num13 < -32768 Then
            num13 = num13 + &H10000
        End If
        KeyPartOne = num13
        KeyPartTwo = CInt(Int(num5 / &H10000))
    End Sub

    ''' <summary>
    ''' Rotates a signed 16-bit value left p1 times, moving bit 15 into bit 0 on each step, so
    ''' -32768 (0x8000) becomes 1 after one step.
    ''' </summary>
    Private Sub ROL16(ByRef p0 As Integer, ByVal p1 As Integer)
        Dim num1 As Integer
        Dim num10 As Integer
        Dim num8 As Integer
        Dim num9 As Integer
        num8 = p0
        Dim num2 As Integer = p1
        For num1 = 1 To num2
            num9 = (num8 And &HFFFF8000)
            If num9 = -32768 Then
                num9 = 1
            Else
                num9 = 0
            End If
            num8 = num8 * 2
            If num8 < -32768 Then
                num8 = num8 + &H10000
            End If
            If num8 > &H7FFF Then
                num8 = num8 - &H10000
            End If
            num8 = (num8 And &HFFFFFFFF) + num9
        Next
        If (num8 > &H7FFF) Then
            num8 = num8 - &H10000
        End If
        num10 = num8
        p0 = num10
    End Sub

    Public Sub ResetState()
        KFUNC_32(-1, 0, 0, 0)
    End Sub

End Module
