Namespace My

    Partial Friend Class MyApplication

        Private _settings As SettingsStore
        Friend _startTime As DateTime = Now
        Friend _startupEndTime As DateTime

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = True
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        ''' <summary>
        ''' The one global settings store, created, loaded and given every key's default on first
        ''' use. Its file follows the bar files' rule: UseProfileFolder forces the profile folder,
        ''' UseProgramFolder the program folder; otherwise the program-folder file is used only if it
        ''' exists.
        ''' </summary>
        Friend ReadOnly Property SettingsStore As Global.Coolbarz.SettingsStore
            Get
                If _settings Is Nothing Then
                    Dim profilePath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Global.System.Windows.Forms.Application.CompanyName, Global.System.Windows.Forms.Application.ProductName, Global.System.Windows.Forms.Application.ProductName & StringTable.GetString(-2071414682))
                    Dim programPath As String = IO.Path.Combine(Me.Info.DirectoryPath, Global.System.Windows.Forms.Application.ProductName & StringTable.GetString(-2071414682))
                    If AppSettings.UseProfileFolder OrElse (Not AppSettings.UseProgramFolder AndAlso Not IO.File.Exists(programPath)) Then
                        _settings = New Global.Coolbarz.SettingsStore(profilePath)
                    Else
                        _settings = New Global.Coolbarz.SettingsStore(programPath)
                    End If
                    _settings.Load()
                    AddDefaultSettings()
                End If
                Return _settings
            End Get
        End Property

        ''' <summary>
        ''' Adds every global key with its default; keys already there keep their values. The
        ''' per-side lists hold one value per edge in DockPosition order, joined with the separator
        ''' that LoadBars splits on; the side sets hold edge names.
        ''' </summary>
        Friend Sub AddDefaultSettings()
            Dim sep As String = StringTable.GetString(-2071420360)
            For Each key As Integer In New Integer() {-2071414780, -2071414677, -2071414461, -2071414437, -2071414358, -2071413946, -2071413925, -2071414377, -2071414413, -2071414486}
                _settings.Add(StringTable.GetString(key), False)
            Next
            For Each key As Integer In New Integer() {-2071414766, -2071414335, -2071414306, -2071413679, -2071413651, -2071414512}
                _settings.Add(StringTable.GetString(key), True)
            Next
            _settings.Add(StringTable.GetString(-2071414514), 1048576)
            _settings.Add(StringTable.GetString(-2071413638), 10)
            _settings.Add(StringTable.GetString(-2071413706), 10)
            _settings.Add(StringTable.GetString(-2071413742), 0.025)
            _settings.Add(StringTable.GetString(-2071413299), 0.025)
            _settings.Add(StringTable.GetString(-2071413280), 1.0)
            _settings.Add(StringTable.GetString(-2071414278), 100)
            _settings.Add(StringTable.GetString(-2071414740), String.Empty)
            _settings.Add(StringTable.GetString(-2071414293), 1)
            For Each key As Integer In New Integer() {-2071413767, -2071413867, -2071414075, -2071414172, -2071414215, -2071413794}
                _settings.Add(StringTable.GetString(key), String.Empty)
            Next
            _settings.Add(StringTable.GetString(-2071413629), String.Join(sep, {"180", "180", "180", "180"}))
            For Each key As Integer In New Integer() {-2071413592, -2071413551, -2071413517}
                _settings.Add(StringTable.GetString(key), String.Join(sep, {"0", "0", "0", "0"}))
            Next
            For Each side As Global.Coolbarz.Coolbar.DockPosition In [Enum].GetValues(GetType(Global.Coolbarz.Coolbar.DockPosition))
                _settings.Add(StringTable.GetString(-2071418325) & side.ToString(), Global.Coolbarz.CoolbarButton.ButtonStyles.LargeIcon)
            Next
        End Sub

        ''' <summary>
        ''' How long the start took, from the process start to the end of the main form's load.
        ''' </summary>
        Friend ReadOnly Property StartupDuration As TimeSpan
            Get
                Return _startupEndTime - _startTime
            End Get
        End Property

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Coolbarz.frmMain
        End Sub

    End Class

End Namespace
