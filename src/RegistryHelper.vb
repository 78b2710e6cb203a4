' Reads one integer registry setting, giving 0 when it is missing, not numeric, or the read fails.
Imports Microsoft.Win32

Friend Module RegistryHelper

    Friend Function ReadRegistryValue() As Integer
        Dim value As Integer
        Try
            value = CInt(Val(Registry.GetValue(StringTable.GetString(-2071410210), StringTable.GetString(-2071410266), 0)))
        Catch ex As Exception
            value = 0
        End Try
        Return value
    End Function

End Module
