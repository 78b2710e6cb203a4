Imports System.ComponentModel

#Region "XmlSetting"
''' <summary>
''' Class with Setting information
''' </summary>
''' <remarks></remarks>
<Serializable()> Public NotInheritable Class XmlSetting

    ''' <summary>
    ''' The tag names set by XmlElement fix the saved XML. Renaming a field is harmless, but
    ''' changing a tag stops older files from loading. The fields are Public because
    ''' XmlSerializer only writes public fields and properties.
    ''' </summary>
    <System.Xml.Serialization.XmlElement("Name")> _
    Public Name As String

    <System.Xml.Serialization.XmlElement("Value")> _
    Public _ValueString As String

    <System.Xml.Serialization.XmlElement("DefaultValue")> _
    Public _DefaultValueString As String

    <System.Xml.Serialization.XmlElement("Type")> _
    Public _TypeString As String

    ''' <summary>
    ''' Default Constructor.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="name">Name of the Setting</param>
    ''' <param name="value">Value of the Setting.</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal name As String, ByVal value As Object)
        Me.Name = name
        ' SetValue also records _TypeString, which GetValue and GetValueType need to parse the
        ' strings back.
        SetValue(value)
        ' The default is copied from the stored string, so a new setting starts with value
        ' equal to default. If SetValue refused the type, both stay Nothing.
        _DefaultValueString = _ValueString
    End Sub

    ''' <summary>
    ''' Gets the Value of the Setting.
    ''' </summary>
    ''' <returns>Returns an Object.</returns>
    ''' <remarks>If the value cannot be loaded, the default value is restored and returned.</remarks>
    Public Function GetValue() As Object
        Try
            ' A failure here covers both an unparsable value and an unresolvable type.
            Return TypeDescriptor.GetConverter(Me.GetValueType()).ConvertFromString(Me._ValueString)
        Catch ex As Exception
            Dim message As String
            message = StringTable.GetString(-2071410176)
            MsgBox(message + ex.Message, MsgBoxStyle.Critical, Name)
            ' The bad value is overwritten so it is not tried again, and the reset is kept if
            ' the setting is saved later.
            _ValueString = _DefaultValueString
            ' This call is outside the Try. If the type itself cannot be resolved, or the
            ' default does not parse either, the exception reaches the caller.
            Return TypeDescriptor.GetConverter(Me.GetValueType()).ConvertFromString(_ValueString)
        End Try
    End Function

    ''' <summary>
    ''' Sets the Value of the Setting.
    ''' </summary>
    ''' <param name="value">Object. A Type that cannot be converted to String is reported and not stored.</param>
    ''' <remarks></remarks>
    Public Sub SetValue(ByVal value As Object)
        Dim twc As ComponentModel.TypeConverter
        ' value must not be Nothing, since GetType is called on it and nothing here catches
        ' the exception.
        twc = TypeDescriptor.GetConverter(value.GetType())

        ' The check is for converting from String because reading back uses ConvertFromString.
        ' A type that can only be written out is refused.
        If twc.CanConvertFrom(GetType(String)) Then
            _ValueString = twc.ConvertToString(value)
            ' The assembly-qualified name lets Type.GetType resolve types from any loaded
            ' assembly, not just the core library.
            _TypeString = value.GetType.AssemblyQualifiedName
        Else
            MsgBox(StringTable.GetString(-2071410140) + value.GetType.ToString, MsgBoxStyle.Critical, Name)
        End If
    End Sub

    ''' <summary>
    ''' Gets the DefaultValue of the Setting.
    ''' </summary>
    ''' <returns>Returns an Object.</returns>
    ''' <remarks>If the default value cannot be loaded, an empty String is returned.</remarks>
    Public Function GetDefaultValue() As Object
        Try
            Return TypeDescriptor.GetConverter(Me.GetValueType()).ConvertFromString(Me._DefaultValueString)
        Catch ex As Exception
            Dim message As String
            message = StringTable.GetString(-2071410176)
            MsgBox(message + ex.Message, MsgBoxStyle.Critical, Name)
            ' On failure the caller gets a String, not the setting's type.
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Sets the DefaultValue of the Setting.
    ''' </summary>
    ''' <param name="value">Object. A Type that cannot be converted to String is reported and not stored.</param>
    ''' <remarks></remarks>
    Public Sub SetDefaultValue(ByVal value As Object)
        Dim twc As ComponentModel.TypeConverter
        twc = TypeDescriptor.GetConverter(value.GetType())
        Dim typeName As String
        typeName = value.GetType.AssemblyQualifiedName
        If typeName <> GetValueType().AssemblyQualifiedName Then
        End If

        If twc.CanConvertFrom(GetType(String)) Then
            _DefaultValueString = twc.ConvertToString(value)
            ' Setting the default also replaces _TypeString, so from then on the current value
            ' is parsed as the default's type.
            _TypeString = value.GetType.AssemblyQualifiedName
        Else
            MsgBox(StringTable.GetString(-2071409695) + value.GetType.ToString, MsgBoxStyle.Critical, Name)
        End If
    End Sub

    ''' <summary>
    ''' Gets the Type of the Setting
    ''' </summary>
    ''' <returns>Returns a System.Type</returns>
    ''' <remarks>Type is saved together with value and declared as Xml Element</remarks>
    Public Function GetValueType() As System.Type
        ' Passing True makes an unresolvable or empty _TypeString throw rather than return
        ' Nothing.
        Return System.Type.GetType(_TypeString, True)
    End Function

    ''' <summary>
    ''' Sets the value of the Setting to the Default Value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ResetValue()
        ' Only the string is copied. _TypeString is unchanged.
        _ValueString = _DefaultValueString
    End Sub
End Class
#End Region

#Region "XmlShortcut"
''' <summary>
''' Class with Shortcut information
''' </summary>
''' <remarks></remarks>
<Serializable()> Public NotInheritable Class XmlShortcut

    ''' <summary>
    ''' The worker is Friend, so XmlSerializer does not write it. Deserialized instances still
    ''' get one because the serializer calls the parameterless constructor.
    ''' </summary>
    Friend WithEvents workerLaunchApp As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' The User-visible text of the Shortcut
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlElement("Text")> _
    Public Text As String

    ''' <summary>
    ''' Shortcut on the Disk the Shortcut points to (if one exists).
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlElement("Shortcut")> _
    Public Shortcut As String

    ''' <summary>
    ''' Target of the Shortcut
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlElement("Target")> _
    Public Target As String

    ''' <summary>
    ''' Arguments for the Shortcut
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlElement("Arguments")> _
    Public Arguments As String

    ''' <summary>
    ''' WorkingDirectory for the Shortcut
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlElement("WorkingDirectory")> _
    Public WorkingDirectory As String

    ''' <summary>
    ''' Whether Shortcut should be launched via Shell, if it points to a Shortcut
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlElement("LaunchShellShortcut")> _
    Public LaunchShellShortcut As Boolean


    ''' <summary>
    ''' Default Constructor
    ''' </summary>
    Public Sub New()
        workerLaunchApp = New ComponentModel.BackgroundWorker
        Text = String.Empty
        Shortcut = String.Empty
        Target = String.Empty
        Arguments = String.Empty
        WorkingDirectory = String.Empty
        LaunchShellShortcut = False
    End Sub

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="FullPath">Full path to the shortcut.</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal FullPath As String, Optional ByVal LaunchShell As Boolean = False)
        ' This runs the default constructor first, so the worker exists and every string field
        ' is empty before the path is examined.
        Me.New()
        Try
            With Me
                .Target = FullPath
                If System.IO.Directory.Exists(FullPath) Then
                    'Looking at a folder or drive. Use the last part of the path for the text.
                    .Text = System.IO.Path.GetFileName(.Target.TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar))
                    If .Text = String.Empty Then .Text = FullPath
                    ' Special formatting if user is adding a drive.
                    Try
                        If .Text.Contains(StringTable.GetString(-2071398880)) AndAlso .Text.Length = 3 Then
                            'User is adding a drive. Trying to add the label.
                            Dim di As New System.IO.DriveInfo(FullPath)
                            ' Any DriveInfo failure is swallowed below, which leaves the plain
                            ' path text.
                            .Text = IIf(di.VolumeLabel.Trim <> String.Empty, di.VolumeLabel, StringTable.GetString(-2071409007)) & StringTable.GetString(-2071412790) & Left(Text, 2) & StringTable.GetString(-2071408987)
                        End If
                    Catch ex As Exception
                    End Try

                ElseIf System.IO.File.Exists(FullPath) Then
                    'Looking at a file. Get Description property for the Text, if possible.
                    Try
                        Dim fvi As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(FullPath)
                        ' FileDescription can be Nothing or blank. Either way Text ends up
                        ' empty and the file name is used instead.
                        .Text = fvi.FileDescription.Trim
                    Catch
                    End Try
                    If .Text = String.Empty Then
                        .Text = System.IO.Path.GetFileNameWithoutExtension(.Target)
                    End If
                    ' This working directory holds for plain files. For links it is replaced
                    ' by the link's own working directory.
                    .WorkingDirectory = My.Computer.FileSystem.GetParentPath(.Target)

                    'Use WshShell to set the Shortcut instance properties based on the targeted shortcut
                    If .Target.ToLower.EndsWith(StringTable.GetString(-2071416912)) Then

                        'Keep the pointed link
                        .Shortcut = .Target
                        .Text = System.IO.Path.GetFileNameWithoutExtension(.Shortcut)
                        .LaunchShellShortcut = LaunchShell

                        'Initialize the right target, working directory and arguments from the link
                        Dim shell As IWshRuntimeLibrary.WshShell = New IWshRuntimeLibrary.WshShellClass
                        ' CreateShortcut on an existing link loads its properties. Nothing is
                        ' saved, so the file on disk is not changed.
                        Dim tempWshShortcut As IWshRuntimeLibrary.WshShortcut = CType(shell.CreateShortcut(FullPath), IWshRuntimeLibrary.WshShortcut)
                        ' From here on Target is the link's target and no longer FullPath.
                        ' Shortcut keeps the link path for shell launching.
                        .Target = tempWshShortcut.TargetPath
                        .WorkingDirectory = tempWshShortcut.WorkingDirectory
                        .Arguments = tempWshShortcut.Arguments
                    End If
                Else
                    ' This branch handles a path that is neither an existing folder nor an
                    ' existing file.
                    .Text = System.IO.Path.GetFileName(FullPath.TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar))
                    If .Text = String.Empty Then .Text = FullPath

                    ' Special formatting if user is adding a drive.
                    Try
                        If .Text.Length = 3 Then
                            'User is adding a drive. Trying to add the label.
                            Dim di As New System.IO.DriveInfo(FullPath)
                            ' The IsReady check avoids reading VolumeLabel on a drive without
                            ' media, which would throw.
                            If di.IsReady Then
                                .Text = IIf(di.VolumeLabel.Trim <> String.Empty, di.VolumeLabel, StringTable.GetString(-2071409007)) & StringTable.GetString(-2071412790) & Left(Text, 2) & StringTable.GetString(-2071408987)
                            Else
                                .Text = StringTable.GetString(-2071408979) & Left(Text, 2) & StringTable.GetString(-2071408987)
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End With
        Catch ex As Exception
            ' After a failure the instance keeps whatever fields were filled before it.
            ' Me.ToString gives the type name here.
            MsgBox(StringTable.GetString(-2071408961) + Me.ToString + StringTable.GetString(-2071413344) & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Overrides the Equals method for this Class Type to compare certain properties of an XmlShortcut.
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        If TypeOf obj Is XmlShortcut Then
            With CType(obj, XmlShortcut)
                ' All six fields must match exactly; the string comparison is case-sensitive.
                If .Text = Me.Text AndAlso .Shortcut = Me.Shortcut AndAlso .Target = Me.Target AndAlso .Arguments = Me.Arguments AndAlso .WorkingDirectory = Me.WorkingDirectory AndAlso .LaunchShellShortcut = Me.LaunchShellShortcut Then
                    ' Shortcuts whose Shortcut, Target and WorkingDirectory are all empty
                    ' never compare equal, not even to themselves.
                    If (.Shortcut <> String.Empty OrElse .Target <> String.Empty) OrElse .WorkingDirectory <> String.Empty Then Return True
                End If
                Return False
            End With
        End If
        ' For any object that is not an XmlShortcut this is reference equality, so the result
        ' is False.
        Return MyBase.Equals(obj)
    End Function

    ''' <summary>
    ''' Launches the Shortcut via Shell for the Component.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub StartLaunch()
        ' A call made while a launch is still running is dropped, not queued.
        If Not workerLaunchApp.IsBusy Then
            workerLaunchApp.RunWorkerAsync()
        End If
    End Sub

    'Core background code to launch the shortcut
    Private Sub worker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles workerLaunchApp.DoWork
        ' This runs on a thread-pool thread. All errors are reported here, so
        ' RunWorkerCompleted never receives one.
        Try
            With Me
                If .Shortcut = String.Empty AndAlso (.Target = String.Empty) Then Return
                If System.IO.Directory.Exists(.Target) Then
                    ' The path is wrapped only if it is not already wrapped at either end and
                    ' contains one of the two strings.
                    If Not Me.Target.StartsWith(StringTable.GetString(-2071416167)) AndAlso Not Me.Target.EndsWith(StringTable.GetString(-2071416167)) AndAlso (Me.Target.Contains(StringTable.GetString(-2071398442)) OrElse Me.Target.Contains(StringTable.GetString(-2071420360))) Then
                        Using p As Process = Process.Start(StringTable.GetString(-2071409060), StringTable.GetString(-2071416167) & Me.Target & StringTable.GetString(-2071416167))
                        End Using
                    Else
                        Using p As Process = Process.Start(StringTable.GetString(-2071409060), Me.Target)
                        End Using
                    End If
                Else
                    If (IO.File.Exists(.Target) OrElse IO.File.Exists(.Shortcut)) Then
                        ' The shell route requires the flag, the link extension and an
                        ' existing link file. Otherwise the resolved Target is started.
                        If (.LaunchShellShortcut AndAlso .Shortcut.ToLower.EndsWith(StringTable.GetString(-2071416912)) AndAlso IO.File.Exists(.Shortcut)) Then
                            'Let the shell resolve the link
                            Try
                                ' Using disposes only the Process handle; the started program
                                ' keeps running. Process.Start may return Nothing, which Using
                                ' accepts.
                                Using p As Process = Process.Start(.Shortcut)
                                End Using
                            Catch ex As Exception
                                MsgBox(StringTable.GetString(-2071409043) + Me.Text + StringTable.GetString(-2071409146), MsgBoxStyle.Critical)
                            End Try
                        ElseIf (IO.File.Exists(.Target)) Then
                            'Pass off all the complexity with running an app to .Net
                            Dim start As New ProcessStartInfo(.Target, .Arguments)
                            ' Environment variables stored in the link's working directory are
                            ' expanded before use.
                            start.WorkingDirectory = Environment.ExpandEnvironmentVariables(.WorkingDirectory)
                            ' Shell execution lets Target be a document that opens in its
                            ' associated program.
                            start.UseShellExecute = True
                            Using p As Process = Process.Start(start)
                            End Using
                        End If
                    Else
                        MsgBox(StringTable.GetString(-2071409093) + Me.Target, MsgBoxStyle.Exclamation)
                    End If
                End If
            End With
        Catch ex As Exception
            ' Err.Number gives the VB error number mapped from the caught exception.
            MsgBox(StringTable.GetString(-2071408684) & Err.Number & StringTable.GetString(-2071408665) & Me.Text & StringTable.GetString(-2071413344) & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles workerLaunchApp.RunWorkerCompleted
    End Sub
End Class
#End Region
