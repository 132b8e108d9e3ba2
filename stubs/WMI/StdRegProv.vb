' Stand-in for the WMI registry provider (StdRegProv, reached through GetObject("winmgmts:...")):
' binary registry values read and written through this machine's registry (Microsoft.Win32.Registry).
' Mono's GetObject does not resolve "winmgmts:" monikers, so the program's call does not reach it.

Namespace WbemScripting

    Public Class StdRegProv
        ' Return 0 on success, 2 when the key or value is missing (uValue is then Null).
        Public Function GetBinaryValue(ByVal hDefKey As Integer, ByVal sSubKeyName As String, ByVal sValueName As String, ByRef uValue As Object) As Integer
            uValue = DBNull.Value
            Using Key As Microsoft.Win32.RegistryKey = Hive(hDefKey).OpenSubKey(sSubKeyName)
                If Key Is Nothing Then Return 2
                Dim V() As Byte = TryCast(Key.GetValue(sValueName), Byte())
                If V Is Nothing Then Return 2
                uValue = Array.ConvertAll(V, Function(B) CObj(B))
            End Using
            Return 0
        End Function

        Public Function SetBinaryValue(ByVal hDefKey As Integer, ByVal sSubKeyName As String, ByVal sValueName As String, ByVal uValue As Object) As Integer
            Using Key As Microsoft.Win32.RegistryKey = Hive(hDefKey).CreateSubKey(sSubKeyName)
                Dim V(UBound(uValue)) As Byte
                For I As Integer = 0 To UBound(uValue)
                    V(I) = CByte(uValue(I))
                Next
                Key.SetValue(sValueName, V, Microsoft.Win32.RegistryValueKind.Binary)
            End Using
            Return 0
        End Function

        Private Shared Function Hive(ByVal hDefKey As Integer) As Microsoft.Win32.RegistryKey
            Select Case hDefKey
                Case &H80000000 : Return Microsoft.Win32.Registry.ClassesRoot
                Case &H80000001 : Return Microsoft.Win32.Registry.CurrentUser
                Case &H80000002 : Return Microsoft.Win32.Registry.LocalMachine
                Case &H80000003 : Return Microsoft.Win32.Registry.Users
                Case Else : Throw New ArgumentOutOfRangeException("hDefKey")
            End Select
        End Function
    End Class

End Namespace
