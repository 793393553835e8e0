' Stand-in for the NGSRegistry registry helper (clsNGSRegistry). Only the members the program
' calls, kept in Microsoft.Win32.Registry, so My.Computer.Registry reads the same values.
Imports Microsoft.Win32

Namespace NGSRegistry

    Public Class clsNGSRegistry

        Public Enum ERegistryPossibleRoots
            HKEY_CURRENT_USER
            HKEY_LOCAL_MACHINE
        End Enum

        Private Shared Function RootKey(root As ERegistryPossibleRoots) As RegistryKey
            If root = ERegistryPossibleRoots.HKEY_LOCAL_MACHINE Then Return Registry.LocalMachine
            Return Registry.CurrentUser
        End Function

        Public Function DoesKeyExist(root As ERegistryPossibleRoots, key As String) As Boolean
            Using k As RegistryKey = RootKey(root).OpenSubKey(key)
                Return k IsNot Nothing
            End Using
        End Function

        Public Sub CreateKey(root As ERegistryPossibleRoots, key As String)
            RootKey(root).CreateSubKey(key).Close()
        End Sub

        ''' <summary>Creates the key if needed. Integers are stored as DWORD, other values as their text.</summary>
        Public Sub CreateValue(root As ERegistryPossibleRoots, key As String, valueName As String, value As Object)
            Using k As RegistryKey = RootKey(root).CreateSubKey(key)
                If TypeOf value Is Integer Then
                    k.SetValue(valueName, value, RegistryValueKind.DWord)
                Else
                    k.SetValue(valueName, value.ToString(), RegistryValueKind.String)
                End If
            End Using
        End Sub

        ''' <summary>Returns defaultValue when the key or the value is missing.</summary>
        Public Function QueryValue(root As ERegistryPossibleRoots, key As String, valueName As String, defaultValue As String) As Object
            Using k As RegistryKey = RootKey(root).OpenSubKey(key)
                If k Is Nothing Then Return defaultValue
                Return k.GetValue(valueName, defaultValue)
            End Using
        End Function

        Public Sub DeleteKey(root As ERegistryPossibleRoots, key As String, recursive As Boolean)
            If recursive Then
                RootKey(root).DeleteSubKeyTree(key, False)
            Else
                RootKey(root).DeleteSubKey(key, False)
            End If
        End Sub

    End Class

End Namespace
