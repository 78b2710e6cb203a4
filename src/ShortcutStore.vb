Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

#Region " File Class "

''' <summary>
''' Holds a bar's shortcuts and persists them as XML, as SettingsStore does for settings. While
''' locked, every operation returns False or Nothing and leaves the list and the file untouched,
''' except GetShortcuts, which always hands out the list.
''' </summary>
Public NotInheritable Class ShortcutStore

#Region " Object Scope Variables "

    Private _shortcuts As List(Of XmlShortcut)
    Private _path As String
    Private _locked As Boolean

#End Region

#Region " Constructors "

    ''' <summary>
    ''' The file is not read here; call Load.
    ''' </summary>
    Public Sub New(ByVal FilePath As String)
        _shortcuts = New List(Of XmlShortcut)
        _locked = False
        _path = FilePath
    End Sub

#End Region

#Region " Class Public Functions "

    Public Function GetFilePath() As String
        Return _path
    End Function

    ''' <summary>
    ''' The live list.
    ''' </summary>
    Public Function GetShortcuts(ByVal markDirty As Boolean) As List(Of XmlShortcut)
        Return _shortcuts
    End Function

    ''' <summary>
    ''' A missing or zero-length file is created from the current list, and True is returned;
    ''' False when the file could not be read or written, which also locks the store.
    ''' </summary>
    Public Function Load() As Boolean

        If _locked Then Return False

        Try
            If Not File.Exists(_path) OrElse New FileInfo(_path).Length = 0 Then
                If Save(String.Empty) = False Then
                    _locked = True
                    Return False
                End If
            End If
        Catch ex As Exception
            MsgBox("Error checking shortcuts file." & vbCrLf & ex.Message, MsgBoxStyle.Critical, Nothing)
        End Try

        Dim errCounter As Integer = 0

        While True

            Try
                Using FS As New StreamReader(_path)
                    Dim xSerial As XmlSerializer = New XmlSerializer(_shortcuts.GetType)
                    Dim readerSettings As New XmlReaderSettings()
                    readerSettings.DtdProcessing = DtdProcessing.Ignore
                    readerSettings.XmlResolver = Nothing
                    _shortcuts = CType(xSerial.Deserialize(XmlReader.Create(FS, readerSettings)), List(Of XmlShortcut))
                End Using
                Return True
            Catch ex As Exception
                ' As in SettingsStore, only Err.Number 76 is retried, once a second.
                If (Err.Number = 76) Then
                    errCounter = errCounter + 1
                    If errCounter < 30 Then
                        System.Threading.Thread.Sleep(1000)
                        Application.DoEvents()
                        Continue While
                    End If
                End If

                MsgBox("Error loading shortcuts file." & vbCrLf & ex.Message, MsgBoxStyle.Critical, Nothing)
                _locked = True
                Return False
            End Try

        End While

    End Function

    ''' <summary>
    ''' An empty FilePath means the store's own path.
    ''' </summary>
    Public Function Save(ByVal FilePath As String) As Boolean
        If _locked Then Return False
        If FilePath = String.Empty Then FilePath = _path

        Try
            If Not Directory.Exists(Path.GetDirectoryName(FilePath)) Then
                Directory.CreateDirectory(Path.GetDirectoryName(FilePath))
            End If

            Using fs As New StreamWriter(FilePath, False)
                Dim xSerial As XmlSerializer = New XmlSerializer(_shortcuts.GetType)
                xSerial.Serialize(fs, _shortcuts)
            End Using
            Return True

        Catch ex As Exception
            MsgBox("Error Saving Shortcuts File." & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends the shortcut; callers test Contains first where a duplicate matters.
    ''' </summary>
    Public Function Add(ByVal link As XmlShortcut) As Boolean
        If _locked Then Return False
        _shortcuts.Add(link)
        Return True
    End Function

    ''' <summary>
    ''' Removes the same object, or else the first shortcut equal to it.
    ''' </summary>
    Public Function Remove(ByVal link As XmlShortcut) As Boolean
        If _locked Then Return False
        Dim index As Integer = _shortcuts.FindIndex(Function(item) ReferenceEquals(item, link))
        If index < 0 Then index = _shortcuts.FindIndex(Function(item) item.Equals(link))
        If index < 0 Then Return False
        _shortcuts.RemoveAt(index)
        Return True
    End Function

    Public Function Contains(ByVal link As XmlShortcut) As Boolean
        If _locked Then Return False
        Return _shortcuts.Exists(Function(item) item.Equals(link))
    End Function

#End Region

End Class

#End Region
