Imports Microsoft.Win32

Friend Module RegistryHelper

    Friend Function ReadRegistryValue() As Integer
        Dim Test As Integer
        Try
            ' A missing value, non-numeric text or any exception all end as 0.
            Test = CInt(Val(Registry.GetValue(StringTable.GetString(-2071410210), StringTable.GetString(-2071410266), 0)))
        Catch ex As Exception
            Test = 0
        End Try
        Return Test
    End Function

End Module
