' Declares a COM-imported drive collection class whose members have empty bodies, so the runtime's
' COM interop carries each call to the underlying COM object. One enumerator serves both
' IEnumerable and IDriveCollection, which lets For Each walk the drives.
Imports Coolbarz
Namespace Global.IWshRuntimeLibrary
    ''' <summary>
    ''' ClassInterfaceType.None exposes no generated class interface, so callers reach members only
    ''' through the implemented interfaces.
    ''' </summary>
    <System.Runtime.InteropServices.ComImport()> _
    <System.Runtime.InteropServices.Guid("C7C3F5B2-88A3-11D0-ABCB-00A0C90FFFC0")> _
    <System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)> _
    Friend Class DrivesClass
        Implements Drives, System.Collections.IEnumerable, IDriveCollection

        ''' <summary>
        ''' DispId -4 is the standard COM new-enumerator identifier, which late-bound callers use to
        ''' enumerate.
        ''' </summary>
        <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
        <System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FRestricted Or System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)> _
        <System.Runtime.InteropServices.DispId(-4)> _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator, IDriveCollection.GetEnumerator
        End Function

        ''' <summary>
        ''' Count is dispatch member 1, and its getter repeats that identifier.
        ''' </summary>
        <System.Runtime.InteropServices.DispId(1)> _
        Public Overridable ReadOnly Property Count() As Integer Implements IDriveCollection.Count
            <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)> _
            <System.Runtime.InteropServices.DispId(1)> _
            Get
            End Get
        End Property
    End Class
End Namespace
