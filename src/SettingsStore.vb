' Holds a list of named XmlSetting entries in memory and persists it as XML through XmlSerializer,
' at a file path chosen when the store is built. Load makes sure the file exists and is non-empty,
' using Save to write the current list when it is missing or empty, then replaces the list with
' the file's contents. The two flags are shared by every member: _locked makes most members do
' nothing and return False, Nothing or an empty value, and _modified records unsaved changes.
' Mutators set _modified and a successful Load or Save clears it. Names are matched
' case-insensitively by lowering both sides.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

#Region " File Class "

Public NotInheritable Class SettingsStore

#Region " Object Scope Variables "

    Private _settings As List(Of XmlSetting)
    Private _path As String
    ''' <summary>
    ''' Set by SetWritable(False) or by a failed Load; while True, Load, Save, Add, Remove and the
    ''' lookups all bail out early, so nothing reaches the file until SetWritable(True).
    ''' </summary>
    Private _locked As Boolean
    ''' <summary>
    ''' True when the in-memory list may differ from the file; cleared only by a successful Load, a
    ''' successful Save or SetDirty(False).
    ''' </summary>
    Private _modified As Boolean

#End Region

#Region " Constructors "

    Public Sub New(Optional ByVal FilePath As String = "")
        _settings = New List(Of XmlSetting)
        _locked = False
        _modified = False
        ' With no path given, the default is
        ' ApplicationData\CompanyName\ProductName\ProductName.xml under the current user's folder.
        If FilePath = String.Empty Then FilePath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\" & _
               Application.CompanyName & "\" & Application.ProductName & "\" & Application.ProductName & ".xml"

        _path = FilePath
    End Sub

#End Region

#Region " Class Public Functions "

#Region " Get Section "

    Public Function Count() As Integer
        Return _settings.Count
    End Function

    Public Function GetFilePath() As String
        Return _path
    End Function

    Public Function IsWritable() As Boolean
        Return Not _locked
    End Function

    Public Sub SetWritable(ByVal Status As Boolean)
        Try
            _locked = Not Status


        Catch ex As Exception


        End Try

    End Sub

    Public Function IsDirty() As Boolean
        Return _modified
    End Function

    Public Sub SetDirty(ByVal Status As Boolean)
        _modified = Status
    End Sub

    ''' <summary>
    ''' Returns the live list held by the store, so callers can edit entries directly; pass True
    ''' when they will, so the change is not lost on the next dirty check.
    ''' </summary>
    Public Function GetSettings(ByVal markDirty As Boolean) As List(Of XmlSetting)
        If markDirty Then _modified = True
        Return _settings
    End Function

#End Region

#Region " Load Methods "

    Public Function Load() As Boolean

        If _locked Then Return False

        Try
            ' A missing file is created by saving the current list, which is empty on a fresh
            ' store, so the deserialize below has something to read.
            If Not File.Exists(_path) Then
                If Save(String.Empty) = False Then
                    _locked = True
                    Return False
                End If
            ElseIf New FileInfo(_path).Length = 0 Then
                MsgBox("File data is corrupt and needs reset." & vbCrLf & "Reset: " & _path & ".", MsgBoxStyle.Exclamation, Nothing)
                If Save(String.Empty) = False Then
                    _locked = True
                    Return False
                End If
            End If
        Catch ex As Exception
            ' Failures of the existence check are only reported; the read loop below still runs
            ' and reports its own error.
            MsgBox("Error checking settings file." & vbCrLf & ex.Message, MsgBoxStyle.Critical, Nothing)
        End Try


        Dim errCounter As Integer = 0


        ' Each pass makes one read attempt; it ends by returning True on success or by Exit While
        ' on a final failure, which returns the Boolean default False.
        While True

            Try
                Using FS As New StreamReader(_path)
                    Dim xSerial As XmlSerializer = New XmlSerializer(_settings.GetType)
                    Dim readerSettings As New XmlReaderSettings()
                    ' DTDs are skipped and no resolver is set, so the reader fetches nothing
                    ' outside the file.
                    readerSettings.DtdProcessing = DtdProcessing.Ignore
                    readerSettings.XmlResolver = Nothing
                    ' The whole list is replaced, so entries added before Load are discarded.
                    _settings = CType(xSerial.Deserialize(XmlReader.Create(FS, readerSettings)), List(Of XmlSetting))
                End Using
                _modified = False
                Return True
            Catch ex As Exception
                ' When Err.Number is 76 the read is retried after a one-second pause, with
                ' DoEvents keeping the UI responsive; errCounter reaching 30 stops it, giving 30
                ' attempts at most.
                If (Err.Number = 76) Then
                    errCounter = errCounter + 1
                    If errCounter < 30 Then
                        System.Threading.Thread.Sleep(1000)
                        Application.DoEvents()
                        Continue While
                    End If
                End If

                MsgBox("Error loading settings file... recreating file." & vbCrLf & ex.Message, MsgBoxStyle.Critical, Nothing)
                ' Any other error, or running out of retries, locks the store so later calls
                ' cannot overwrite the file with the in-memory list.
                _locked = True
                Exit While
            End Try

        End While

    End Function

#End Region

#Region " Save Methods "

    Public Function Save(ByVal FilePath As String) As Boolean
        If _locked Then Return False
        ' An empty argument means the store's own path; saving to another path still clears
        ' _modified.
        If FilePath = String.Empty Then FilePath = _path

        Try

            If Not Directory.Exists(Path.GetDirectoryName(FilePath)) Then
                Directory.CreateDirectory(Path.GetDirectoryName(FilePath))
            End If

            ' False opens the file for overwrite, so the file holds exactly the serialized list.
            Using fs As New StreamWriter(FilePath, False)
                Dim xSerial As XmlSerializer = New XmlSerializer(_settings.[GetType])
                xSerial.Serialize(fs, _settings)
            End Using
            _modified = False
            Return True

        Catch ex As Exception
            MsgBox("Error Saving Settings File." & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

#End Region

#Region " Add Methods "

    ''' <summary>
    ''' Returns False without adding when the store is locked or the name is taken, compared
    ''' case-insensitively, so "Width" blocks "width".
    ''' </summary>
    Public Function Add(ByVal strName As String, ByVal value As Object) As Boolean

        If _locked Then Return False
        If Contains(strName) Then Return False

        Try
            Dim cannotConvert As Boolean
            Dim tc As TypeConverter
            tc = TypeDescriptor.GetConverter(value.GetType())
            ' Types whose TypeConverter cannot convert from String are rejected; an Integer passes
            ' because its converter accepts strings.
            cannotConvert = Not tc.CanConvertFrom(GetType(String))
            If cannotConvert Then Throw New Exception("Checking Creating Settings Type - No Conversion Path Exists" & vbCrLf & value.GetType().ToString())
            _settings.Add(New XmlSetting(strName, value))
            AppSettings.Log("Creating Settings Path - " & strName & " as type " & value.ToString(), True, AppSettings.LogLevel.Info)
            _modified = True
            Return True
        Catch ex As Exception
            MsgBox("Error Adding Setting To List" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

        Return False
    End Function

#End Region

#Region " Remove Methods "

    Public Function Remove(ByVal strName As String) As Boolean

        If _locked Then Return False

        Try
            ' Only the first matching entry is removed.
            For Each Setting As XmlSetting In _settings
                If Setting.Name.ToLower() = strName.ToLower() Then
                    ' Returning straight after removing avoids continuing a For Each over a list
                    ' that has just changed, which would throw.
                    _settings.Remove(Setting)
                    _modified = True
                    AppSettings.Log("Removing Setting - " & strName, True, AppSettings.LogLevel.Info)
                    Return True
                End If
            Next
        Catch ex As Exception
            MsgBox("Error Removing Setting From List" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

        Return False
    End Function

#End Region

#Region " Contains Methods "

    Public Function Contains(ByVal strName As String) As Boolean

        ' A locked store reports every name as absent.
        If _locked Then Return False

        Try
            For Each Setting As XmlSetting In _settings
                If Setting.Name.ToLower().Equals(strName.ToLower()) Then Return True
            Next
        Catch ex As Exception
            MsgBox("Error Checking Setting Exists" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

        Return False
    End Function

#End Region

#Region " GetValue Methods "

    Public Function GetValue(ByVal strName As String) As Object
        If _locked Then Return Nothing

        Try
            For Each Setting As XmlSetting In _settings
                If Setting.Name.ToLower() = strName.ToLower() Then Return Setting.GetValue()
            Next

            ' A missing name is reported through the catch below, and the caller then gets
            ' String.Empty, whereas a locked store returns Nothing.
            Throw New Exception("Setting '" & strName & "' Does Not Exists")
        Catch ex As Exception
            MsgBox("Error reading Setting Value." & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

        Return String.Empty
    End Function

#End Region

#Region " GetDefaultValue Methods "

    Public Function GetDefaultValue(ByVal strName As String) As Object
        If _locked Then Return Nothing

        Try
            For Each Setting As XmlSetting In _settings
                ' Unlike GetValue, a missing name returns String.Empty without any message.
                If Setting.Name.ToLower() = strName.ToLower() Then Return Setting.GetDefaultValue()
            Next
        Catch ex As Exception
            MsgBox("Error reading Setting Value." & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

        Return String.Empty
    End Function

#End Region

#Region " GetSetting Methods "

    Public Function GetSetting(ByVal strName As String) As XmlSetting
        If _locked Then Return Nothing

        Try
            For Each Setting As XmlSetting In _settings
                If Setting.Name.ToLower() = strName.ToLower() Then
                    ' The caller may change the returned object, so the store is marked dirty even
                    ' if nothing changes.
                    _modified = True
                    Return Setting
                End If
            Next
        Catch ex As Exception
            MsgBox("Error reading Setting Object." & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

        Return Nothing
    End Function

#End Region

#Region " SetValue Methods "

    Public Function SetValue(ByVal strName As String, ByVal newValue As Object) As Boolean

        If _locked Then Return False


        Try
            For Each Setting As XmlSetting In _settings
                If Setting.Name.ToLower() = strName.ToLower() Then
                    ' An equal value is not written and gives False, the same result as a missing
                    ' name, so False does not tell the caller which happened.
                    Dim hasChanged As Boolean = Not Setting.GetValue().Equals(newValue)
                    If hasChanged Then
                        Setting.SetValue(newValue)
                        _modified = True
                        AppSettings.Log("Rewriting Setting - " & strName & " as type " & newValue.ToString(), True, AppSettings.LogLevel.Info)
                        Return True
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox("Error overwriting setting." & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
        Return False
    End Function


#End Region

#Region " SetDefaultValue Methods "

    Public Function SetDefaultValue(ByVal strName As String, ByVal newValue As Object) As Boolean


        If _locked Then Return False

        Try
            For Each Setting As XmlSetting In _settings
                If Setting.Name.ToLower().Equals(strName.ToLower()) Then
                    ' Same rule as SetValue: an unchanged default gives False and leaves _modified
                    ' as it was.
                    Dim hasChanged As Boolean = Not Setting.GetDefaultValue().Equals(newValue)
                    If hasChanged Then
                        Setting.SetDefaultValue(newValue)
                        _modified = True
                        AppSettings.Log("Rewriting Setting Default Value - " & strName & " as type " & newValue.ToString(), True, AppSettings.LogLevel.Info)
                        Return True
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox("Error overwriting default setting." & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

        Return False
    End Function

#End Region

#Region " Reset Methods "

    Public Function Reset(ByVal strName As String) As Boolean

        If _locked Then Return False


        ' No Try here, so exceptions from the comparison or the log call reach the caller.
        For Each Setting As XmlSetting In _settings
            If Setting.Name.ToLower() = strName.ToLower() Then
                ' Returns True only when the value actually differed from the default before being
                ' reset.
                Dim hasChanged As Boolean = Not Setting.GetValue().Equals(Setting.GetDefaultValue())
                If hasChanged Then
                    Setting.SetValue(Setting.GetDefaultValue())
                    _modified = True
                    AppSettings.Log("Resetting Setting To Default Value - " & strName & " as type " & Setting.GetValue().ToString(), True, AppSettings.LogLevel.Info)
                    Return True
                End If
            End If
        Next

        Return False
    End Function


#End Region

#Region " SyncDefaults Method "

    Public Function SyncDefaults() As Boolean
        If _locked Then Return False

        ' Every entry whose value differs from its default is reset, not only the first.
        For Each Setting As XmlSetting In _settings
            If Not Setting.GetValue().Equals(Setting.GetDefaultValue()) Then
                Setting.SetValue(Setting.GetDefaultValue())
                _modified = True
            End If
        Next
        ' Returns the dirty flag, so it is True if an earlier change was still unsaved, even when
        ' no entry needed resetting.
        Return _modified
    End Function

#End Region

#End Region

End Class

#End Region
