' Stand-in for the Windows Script Host object model (IWshRuntimeLibrary), a COM library that is not
' available under Mono. It holds only the members the program calls: WshShell.CreateShortcut and
' the shortcut's TargetPath, Arguments, WorkingDirectory and Save. Shortcuts are real shell link
' (.lnk) files in the MS-SHLLINK format, so links written on Windows can be read and links written
' here can be opened on Windows.
Namespace Global.IWshRuntimeLibrary

    ''' <summary>
    ''' The shell object. Only shortcut creation is provided.
    ''' </summary>
    Friend Interface WshShell
        Function CreateShortcut(ByVal PathLink As String) As Object
    End Interface

    Friend Class WshShellClass
        Implements WshShell

        ''' <summary>
        ''' An existing link file is loaded; otherwise the shortcut starts empty and Save creates the
        ''' file. Nothing is written until Save is called.
        ''' </summary>
        Public Function CreateShortcut(ByVal PathLink As String) As Object Implements WshShell.CreateShortcut
            Return New WshShortcut(PathLink)
        End Function

    End Class

    ''' <summary>
    ''' A shell link: the target it points at, the target's arguments and its working directory.
    ''' </summary>
    Friend Class WshShortcut

#Region " Shell Link Format "

        Private Const HeaderSize As Integer = &H4C
        Private Shared ReadOnly LinkClsid As New Guid("00021401-0000-0000-C000-000000000046")

        ' Link flags (MS-SHLLINK 2.1.1).
        Private Const HasLinkTargetIDList As Integer = &H1
        Private Const HasLinkInfo As Integer = &H2
        Private Const HasName As Integer = &H4
        Private Const HasRelativePath As Integer = &H8
        Private Const HasWorkingDir As Integer = &H10
        Private Const HasArguments As Integer = &H20
        Private Const HasIconLocation As Integer = &H40
        Private Const IsUnicode As Integer = &H80

        ' Link info flags (2.3) and the extra data block that holds an environment-variable target (2.5.4).
        Private Const VolumeIDAndLocalBasePath As Integer = &H1
        Private Const CommonNetworkRelativeLinkAndPathSuffix As Integer = &H2
        Private Const EnvironmentVariableDataBlock As Integer = &HA0000001

#End Region

#Region " Properties "

        Private ReadOnly _fullName As String

        Public Property TargetPath As String = String.Empty
        Public Property Arguments As String = String.Empty
        Public Property WorkingDirectory As String = String.Empty

#End Region

#Region " Constructors "

        ''' <summary>
        ''' A file that exists but is no shell link raises InvalidDataException.
        ''' </summary>
        Friend Sub New(ByVal PathLink As String)
            _fullName = PathLink
            If IO.File.Exists(PathLink) Then Load()
        End Sub

#End Region

#Region " Methods "

        ''' <summary>
        ''' Writes the link with the target as the local base path of its link info (ANSI and
        ''' Unicode), and the working directory and arguments as Unicode string data.
        ''' </summary>
        Public Sub Save()
            Dim flags As Integer = IsUnicode
            If TargetPath <> String.Empty Then flags = flags Or HasLinkInfo
            If WorkingDirectory <> String.Empty Then flags = flags Or HasWorkingDir
            If Arguments <> String.Empty Then flags = flags Or HasArguments
            Using writer As New IO.BinaryWriter(IO.File.Create(_fullName))
                writer.Write(HeaderSize)
                writer.Write(LinkClsid.ToByteArray())
                writer.Write(flags)
                ' File attributes, three file times, file size and icon index stay zero.
                writer.Write(New Byte(35) {})
                writer.Write(1) ' Show command: normal window.
                ' Hot key and the reserved fields stay zero.
                writer.Write(New Byte(11) {})
                If (flags And HasLinkInfo) <> 0 Then writer.Write(BuildLinkInfo(TargetPath))
                For Each value As String In New String() {WorkingDirectory, Arguments}
                    If value <> String.Empty Then
                        writer.Write(CUShort(value.Length))
                        writer.Write(System.Text.Encoding.Unicode.GetBytes(value))
                    End If
                Next
                writer.Write(0) ' Terminal extra data block.
            End Using
        End Sub

        ''' <summary>
        ''' Link info for a local path: a fixed-drive volume id without serial number or label,
        ''' then the path in the system code page, an empty suffix, and both again in Unicode.
        ''' </summary>
        Private Shared Function BuildLinkInfo(ByVal path As String) As Byte()
            Dim ansiPath As Byte() = System.Text.Encoding.Default.GetBytes(path & vbNullChar)
            Dim widePath As Byte() = System.Text.Encoding.Unicode.GetBytes(path & vbNullChar)
            Const infoHeaderSize As Integer = &H24, volumeIdSize As Integer = 17
            Dim basePathOffset As Integer = infoHeaderSize + volumeIdSize
            Dim suffixOffset As Integer = basePathOffset + ansiPath.Length
            Dim wideBasePathOffset As Integer = suffixOffset + 1
            Dim wideSuffixOffset As Integer = wideBasePathOffset + widePath.Length
            Using stream As New IO.MemoryStream, writer As New IO.BinaryWriter(stream)
                For Each value As Integer In New Integer() {wideSuffixOffset + 2, infoHeaderSize, VolumeIDAndLocalBasePath,
                                                            infoHeaderSize, basePathOffset, 0, suffixOffset, wideBasePathOffset, wideSuffixOffset,
                                                            volumeIdSize, 3, 0, &H10}
                    writer.Write(value)
                Next
                writer.Write(CByte(0)) ' Empty volume label.
                writer.Write(ansiPath)
                writer.Write(CByte(0)) ' Empty common path suffix.
                writer.Write(widePath)
                writer.Write(CUShort(0)) ' Empty Unicode common path suffix.
                writer.Flush()
                Return stream.ToArray()
            End Using
        End Function

        ''' <summary>
        ''' Reads the target from the link info (local base path, or network share name, joined with
        ''' the common path suffix); failing that from the environment-variable block, then from
        ''' the relative path. A target held only in the item id list is not read.
        ''' </summary>
        Private Sub Load()
            Dim relativePath As String = String.Empty
            Using reader As New IO.BinaryReader(IO.File.OpenRead(_fullName))
                If reader.ReadInt32() <> HeaderSize OrElse New Guid(reader.ReadBytes(16)) <> LinkClsid Then
                    Throw New IO.InvalidDataException()
                End If
                Dim flags As Integer = reader.ReadInt32()
                reader.BaseStream.Position = HeaderSize
                If (flags And HasLinkTargetIDList) <> 0 Then
                    Dim idListSize As Integer = reader.ReadUInt16()
                    reader.BaseStream.Position += idListSize
                End If
                If (flags And HasLinkInfo) <> 0 Then
                    Dim infoSize As Integer = reader.ReadInt32()
                    reader.BaseStream.Position -= 4
                    TargetPath = ReadLinkInfoTarget(reader.ReadBytes(infoSize))
                End If
                Dim unicode As Boolean = (flags And IsUnicode) <> 0
                If (flags And HasName) <> 0 Then ReadStringData(reader, unicode)
                If (flags And HasRelativePath) <> 0 Then relativePath = ReadStringData(reader, unicode)
                If (flags And HasWorkingDir) <> 0 Then WorkingDirectory = ReadStringData(reader, unicode)
                If (flags And HasArguments) <> 0 Then Arguments = ReadStringData(reader, unicode)
                If (flags And HasIconLocation) <> 0 Then ReadStringData(reader, unicode)
                Do While TargetPath = String.Empty AndAlso reader.BaseStream.Length - reader.BaseStream.Position >= 8
                    Dim blockStart As Long = reader.BaseStream.Position
                    Dim blockSize As Integer = reader.ReadInt32()
                    If blockSize < 8 Then Exit Do
                    If reader.ReadInt32() = EnvironmentVariableDataBlock Then
                        reader.BaseStream.Position += 260 ' The ANSI copy; the Unicode one follows.
                        TargetPath = Environment.ExpandEnvironmentVariables(ReadZ(reader.ReadBytes(520), 0, True))
                    End If
                    reader.BaseStream.Position = blockStart + blockSize
                Loop
            End Using
            If TargetPath = String.Empty AndAlso relativePath <> String.Empty Then
                TargetPath = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(IO.Path.GetFullPath(_fullName)), relativePath))
            End If
        End Sub

        ''' <summary>
        ''' The Unicode copies of the strings are used when the link info header holds their
        ''' offsets (header size 0x24 or more, offset not zero).
        ''' </summary>
        Private Shared Function ReadLinkInfoTarget(ByVal info As Byte()) As String
            Dim infoHeaderSize As Integer = BitConverter.ToInt32(info, 4)
            Dim infoFlags As Integer = BitConverter.ToInt32(info, 8)
            Dim wide As Boolean = infoHeaderSize >= &H24
            Dim suffix As String = If(wide AndAlso BitConverter.ToInt32(info, 32) <> 0,
                                      ReadZ(info, BitConverter.ToInt32(info, 32), True),
                                      ReadZ(info, BitConverter.ToInt32(info, 24), False))
            If (infoFlags And VolumeIDAndLocalBasePath) <> 0 Then
                If wide AndAlso BitConverter.ToInt32(info, 28) <> 0 Then Return ReadZ(info, BitConverter.ToInt32(info, 28), True) & suffix
                Return ReadZ(info, BitConverter.ToInt32(info, 16), False) & suffix
            ElseIf (infoFlags And CommonNetworkRelativeLinkAndPathSuffix) <> 0 Then
                Dim network As Integer = BitConverter.ToInt32(info, 20)
                Dim netNameOffset As Integer = BitConverter.ToInt32(info, network + 8)
                Dim netName As String = If(netNameOffset > &H14,
                                           ReadZ(info, network + BitConverter.ToInt32(info, network + 20), True),
                                           ReadZ(info, network + netNameOffset, False))
                If suffix = String.Empty Then Return netName
                Return netName.TrimEnd("\"c) & "\" & suffix
            End If
            Return String.Empty
        End Function

        ''' <summary>
        ''' A counted string of the string data section: a 16-bit character count, then the
        ''' characters in UTF-16 or in the system code page.
        ''' </summary>
        Private Shared Function ReadStringData(ByVal reader As IO.BinaryReader, ByVal unicode As Boolean) As String
            Dim count As Integer = reader.ReadUInt16()
            If unicode Then Return System.Text.Encoding.Unicode.GetString(reader.ReadBytes(count * 2))
            Return System.Text.Encoding.Default.GetString(reader.ReadBytes(count))
        End Function

        ''' <summary>
        ''' A null-terminated string at the given offset, in UTF-16 or in the system code page.
        ''' </summary>
        Private Shared Function ReadZ(ByVal data As Byte(), ByVal offset As Integer, ByVal unicode As Boolean) As String
            Dim [end] As Integer = offset
            If unicode Then
                Do While [end] + 1 < data.Length AndAlso (data([end]) <> 0 OrElse data([end] + 1) <> 0)
                    [end] += 2
                Loop
                Return System.Text.Encoding.Unicode.GetString(data, offset, [end] - offset)
            End If
            Do While [end] < data.Length AndAlso data([end]) <> 0
                [end] += 1
            Loop
            Return System.Text.Encoding.Default.GetString(data, offset, [end] - offset)
        End Function

#End Region

    End Class

End Namespace
