' A toolbar button subclass that shows a shortcut's icon and text, sizes itself to its content,
' and forwards mouse and key input to the Coolbar that is its grandparent. ApplyStyle picks the
' image from the link's shortcut file, then its target file or folder, then a bundled image. It
' also sets alignment, size caps and font for one of four styles. MeasureWidth and GetMaximumWidth
' together give a width capped by the grandparent's MaxButtonWidth. A BackgroundWorker can load
' the icon off the UI thread: DoWork stores it in workerIcon and the completion handler turns it
' into the button image.
Imports System.ComponentModel
Imports System.IO

Partial Public NotInheritable Class CoolbarButton
    Inherits Button

    ''' <summary>
    ''' Shared registry of every constructed button, held as WeakReference so the list does not keep
    ''' buttons alive; additions are made under a lock on the list itself.
    ''' </summary>
    Private Shared allButtons As New ArrayList
    Friend Link As XmlShortcut
    Private maximumWidth As Integer = 180
    ''' <summary>
    ''' WithEvents means assigning this field wires the DoWork and RunWorkerCompleted handlers
    ''' below; DoWork expects the button itself as its argument.
    ''' </summary>
    Friend WithEvents WorkerGetIcon As BackgroundWorker
    ''' <summary>
    ''' Set by ApplyStyle when the link has neither a shortcut nor a target path; it makes the text
    ''' bold and leaves TextAlign unchanged.
    ''' </summary>
    Private noImage As Boolean = False
    Private buttonIcon As Icon = Nothing
    ''' <summary>
    ''' Written by the worker's DoWork and read by its completion handler; if it is still Nothing
    ''' there, the completion falls back to the bundled image.
    ''' </summary>
    Private workerIcon As Icon = Nothing
    ''' <summary>
    ''' Read by the worker to choose the icon size, small for SmallIcon and SmallIconText and large
    ''' otherwise.
    ''' </summary>
    Private style As ButtonStyles

    Friend Enum ButtonStyles
        SmallIcon
        SmallIconText
        LargeIcon
        LargeIconText
    End Enum

    Sub New()
        SyncLock allButtons
            allButtons.Add(New WeakReference(Me))
        End SyncLock
        ' The worker must exist before the button can load icons in the background. KeyDown is
        ' wired here by AddHandler rather than by a Handles clause.
        initBackgroundWorker()
        AddHandler Me.KeyDown, AddressOf toolStripButton_KeyDown
    End Sub

    Private Sub initBackgroundWorker()
        WorkerGetIcon = New BackgroundWorker

        Me.SuspendLayout()
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' Width is a fixed 44 pixels, plus the image width and 14 more when there is an image, plus
    ''' the measured text width, capped at GetMaximumWidth. Example: a 16-pixel image and 50-pixel
    ''' text give 44+16+14+50 = 124, under the default cap of 180; with 150-pixel text the sum of
    ''' 224 is cut to 180.
    ''' </summary>
    Public Shared Function MeasureWidth(ByRef button As CoolbarButton) As Integer
        Dim temp As Integer
        Dim graphicsObject As Graphics

        ' Reading Handle creates the window handle if it does not yet exist, so measuring works
        ' before the button is shown.
        graphicsObject = Graphics.FromHwnd(button.Handle())

        Try
            temp = 44
            If Not IsNothing(button.Image) Then
                temp += button.Image.Width + 14
            End If

            With graphicsObject.MeasureString(button.Text, button.Font)
                Dim strSize As Integer

                ' CType rounds the Single sum to the nearest Integer rather than truncating it.
                strSize = CType(.Width + temp, Integer)
                If strSize < button.GetMaximumWidth() Then
                    MeasureWidth = strSize
                Else
                    MeasureWidth = button.GetMaximumWidth()
                End If
            End With
        Catch Ex As Exception
        Finally
            ' The Graphics is disposed whether or not measuring throws.
            graphicsObject.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' The icon stored by ApplyStyle, kept apart from the displayed Image.
    ''' </summary>
    Public Function GetIcon() As Icon
        Return buttonIcon
    End Function

    Public Sub SetIcon(ByVal value As Icon)
        buttonIcon = value
    End Sub

    Public Function GetMeasuredWidth() As Integer
        Return MeasureWidth(Me)
    End Function

    ''' <summary>
    ''' Assumes the grandparent is a Coolbar and caches its MaxButtonWidth. Without a parent or
    ''' grandparent it returns the last cached value, 180 at first. A failed cast returns 0.
    ''' </summary>
    Public Function GetMaximumWidth() As Integer
        Try
            If IsNothing(Me.Parent) Then
            ElseIf IsNothing(Me.Parent.Parent) Then
            Else
                Dim parentCoolbar As Coolbar

                parentCoolbar = CType(Me.Parent.Parent, Coolbar)
                If parentCoolbar.MaxButtonWidth <> maximumWidth Then
                    maximumWidth = parentCoolbar.MaxButtonWidth
                End If
                Return maximumWidth
            End If

            Return maximumWidth
        Catch Ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Sets the cached cap, but GetMaximumWidth replaces it with the Coolbar's MaxButtonWidth
    ''' whenever a grandparent exists.
    ''' </summary>
    Public Sub SetMaximumWidth(ByVal value As Integer)
        maximumWidth = value
    End Sub

    Public Function GetNoImage() As Boolean
        Return noImage
    End Function

    Friend Sub ApplyStyle(ByVal value As ButtonStyles)
        ' Layout is suspended while many size and alignment properties change, then resumed once
        ' at the end. That resume sits after the Try, so it runs even when styling fails. Link
        ' must be set before calling, because it is read outside any Try.
        Me.SuspendLayout()

        Me.AutoSize = True
        Me.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.Margin = New Padding(0)
        Me.Padding = New Padding(0, 0, 2, 2)

        ' Both paths empty marks the button as having no image; a path clears the mark.
        If Me.Link.Shortcut = String.Empty And Me.Link.Target = String.Empty Then
            noImage = True
            Me.Image = Nothing
        Else
            noImage = False
            ' The shortcut file wins over the target, and the target may be a file or a directory.
            ' The displayed image uses the small icon for the two small styles, while the stored
            ' icon always asks for the same variant that the small styles get.
            If File.Exists(Me.Link.Shortcut) Then
                Me.Image = ShellNativeMethods.GetIcon(Me.Link.Shortcut, value = ButtonStyles.SmallIcon _
                                 Or value = ButtonStyles.SmallIconText).ToBitmap()
                Me.SetIcon(CType(ShellNativeMethods.GetIcon(Me.Link.Shortcut, True).Clone(), Icon))
            ElseIf File.Exists(Me.Link.Target) Or Directory.Exists(Me.Link.Target) Then
                Me.Image = ShellNativeMethods.GetIcon(Me.Link.Target, value = ButtonStyles.SmallIcon Or _
                                                       value = ButtonStyles.SmallIconText).ToBitmap()
                Me.SetIcon(CType(ShellNativeMethods.GetIcon(Me.Link.Target, True).Clone(), Icon))
            Else
                If value = ButtonStyles.SmallIcon Or value = ButtonStyles.SmallIconText Then
                    Me.Image = AppResources.CoolbarzMini()
                Else
                    Me.Image = AppResources.CoolbarzLarge()
                End If

                ' The stored icon is built from the mini image even for large styles. It is a copy,
                ' so the handle it is made from is destroyed at once.
                Dim iconHandle As IntPtr = AppResources.CoolbarzMini().GetHicon()
                Me.SetIcon(CType(Icon.FromHandle(iconHandle).Clone(), Icon))
                ShellNativeMethods.DestroyIcon(iconHandle)
            End If
        End If
        ' Errors while styling are logged with the full exception and shown in a message box
        ' rather than rethrown.
        Try
            Select Case value
                Case ButtonStyles.SmallIcon
                    Me.Text = String.Empty
                    If AppSettings.AlignImageTopLeft Then
                        Me.ImageAlign = ContentAlignment.TopLeft
                    Else
                        Me.ImageAlign = ContentAlignment.MiddleCenter
                    End If

                    Me.TextImageRelation = TextImageRelation.Overlay

                    ' Icon-only styles clear any minimum size so the button can shrink to the
                    ' image; the text styles leave MinimumSize as it is.
                    If Me.MinimumSize.Width <> 0 Or Me.MinimumSize.Height <> 0 Then
                        Me.MinimumSize = New Size(0, 0)
                    End If

                    ' Height is capped at 24 for small styles and 40 for large ones, and width at
                    ' GetMaximumWidth.
                    Me.MaximumSize = New Size(Me.GetMaximumWidth(), 24)

                Case ButtonStyles.SmallIconText
                    ' The displayed text is the link's text with one string table entry replaced
                    ' by another.
                    Me.Text = Me.Link.Text.Replace(StringTable.GetString(-2071419968), StringTable.GetString(-2071419960))
                    If Me.GetNoImage() = False Then
                        Me.TextAlign = ContentAlignment.MiddleLeft
                    End If

                    Me.ImageAlign = ContentAlignment.TopLeft
                    Me.TextImageRelation = TextImageRelation.ImageBeforeText

                    Me.MaximumSize = New Size(Me.GetMaximumWidth(), 24)

                Case ButtonStyles.LargeIcon
                    Me.Text = String.Empty

                    If AppSettings.AlignImageTopLeft Then
                        Me.ImageAlign = ContentAlignment.TopLeft
                    Else
                        Me.ImageAlign = ContentAlignment.MiddleCenter
                    End If

                    Me.TextImageRelation = TextImageRelation.Overlay

                    If Me.MinimumSize.Width <> 0 Or Me.MinimumSize.Height <> 0 Then
                        Me.MinimumSize = New Size(0, 0)
                    End If

                    Me.MaximumSize = New Size(Me.GetMaximumWidth(), 40)

                Case ButtonStyles.LargeIconText
                    Me.Text = Me.Link.Text.Replace(StringTable.GetString(-2071419968), StringTable.GetString(-2071419960))
                    If Me.GetNoImage() = False Then
                        Me.TextAlign = ContentAlignment.MiddleLeft
                    End If

                    Me.ImageAlign = ContentAlignment.TopLeft
                    Me.TextImageRelation = TextImageRelation.ImageBeforeText

                    Me.MaximumSize = New Size(Me.GetMaximumWidth(), 40)
            End Select

            ' A new Font is derived from the current one, so only the style changes; buttons
            ' without an image appear bold.
            If Me.GetNoImage = True Then
                Me.Font = New Font(Me.Font, FontStyle.Bold)
            Else
                Me.Font = New Font(Me.Font, FontStyle.Regular)
            End If
        Catch Ex As Exception
            Dim strError As String = StringTable.GetString(-2071419937) + Ex.Message

            AppSettings.Log(StringTable.GetString(-2071419937) + Ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(strError, MsgBoxStyle.Critical)
        End Try

        Me.ResumeLayout(True)

    End Sub

    ''' <summary>
    ''' Clicks do nothing while the parent Coolbar's arrange-items menu item is checked. Otherwise
    ''' tmrDoubleClick acts as a gate: the launch happens only when the timer is off. Turning the
    ''' timer on means a further click while it stays enabled launches nothing here.
    ''' </summary>
    Private Sub toolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyClass.Click

        Try
            If CType(Me.Parent.Parent, Coolbar)._arrangeItemsMenuItem.Checked = True Then
                Exit Sub
            End If

            If My.Forms.frmMain.tmrDoubleClick.Enabled = False Then
                My.Forms.frmMain.tmrDoubleClick.Enabled = True
                Me.Link.StartLaunch()
            End If
        Catch Ex As Exception
            Dim strError As String = StringTable.GetString(-2071419905) + Ex.Message

            AppSettings.Log(StringTable.GetString(-2071419905) + Ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(strError, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub toolStripButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyClass.MouseDown
        Static parentBar As Coolbar = Nothing

        ' The Static variable is reassigned on every call, so it always holds the current
        ' grandparent. If the grandparent is not a Coolbar the cast throws, and nothing here
        ' catches it.
        parentBar = CType(Me.Parent.Parent, Coolbar)
        parentBar.ActiveControl = Me
    End Sub

    ''' <summary>
    ''' Hovering hands activation to the Coolbar's HandleActivate with the original sender and
    ''' arguments.
    ''' </summary>
    Private Sub toolStripButton_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyClass.MouseEnter
        Static parentBar As Coolbar = Nothing

        parentBar = CType(Me.Parent.Parent, Coolbar)
        parentBar.HandleActivate(sender, e)

    End Sub

    ''' <summary>
    ''' Keys go to the toolbar's HandleKeyDown, where Delete removes this button.
    ''' </summary>
    Private Sub toolStripButton_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Static parentBar As Coolbar = Nothing
        parentBar = CType(Me.Parent.Parent, Coolbar)
        parentBar.HandleKeyDown(sender, e)
    End Sub

    ''' <summary>
    ''' Mouse moves are passed to the toolbar's HandleButtonMouseMove, not to a move handler.
    ''' </summary>
    Private Sub toolStripButton_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyClass.MouseMove
        Static parentBar As Coolbar = Nothing
        parentBar = CType(Me.Parent.Parent, Coolbar)
        parentBar.HandleButtonMouseMove(sender, e)
    End Sub

    ''' <summary>
    ''' Runs on a worker thread. The button passed as the argument supplies the link, while the size
    ''' comes from this instance's style field. The icon goes to workerIcon rather than to the
    ''' control.
    ''' </summary>
    Private Sub worker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles WorkerGetIcon.DoWork

        Try
            Dim args As CoolbarButton

            args = CType(e.Argument, CoolbarButton)

            If File.Exists(args.Link.Shortcut) Then
                workerIcon = ShellNativeMethods.GetIcon(args.Link.Shortcut, style = ButtonStyles.SmallIcon _
                                           Or style = ButtonStyles.SmallIconText)
            ElseIf File.Exists(args.Link.Target) Or Directory.Exists(args.Link.Target) Then
                workerIcon = ShellNativeMethods.GetIcon(args.Link.Target, style = ButtonStyles.SmallIcon _
                                           Or style = ButtonStyles.SmallIconText)
            Else
                ' With neither path present, workerIcon keeps whatever value it already had.
                Exit Sub
            End If
        Catch Ex As Exception
            Dim strError As String = StringTable.GetString(-2071419984) + Ex.Message

            AppSettings.Log(strError + StringTable.GetString(-2071413321) + Ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(strError, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' BackgroundWorker raises this on the thread that started it when that thread has a Windows
    ''' Forms synchronization context, where Image can be set. It first logs the link's text,
    ''' shortcut and target joined by a separator string.
    ''' </summary>
    Private Sub worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles WorkerGetIcon.RunWorkerCompleted

        Try
            AppSettings.Log(Me.Link.Text + _
                            StringTable.GetString(-2071413321) + Me.Link.Shortcut + _
                            StringTable.GetString(-2071413321) + Me.Link.Target, _
                            False, AppSettings.LogLevel.Info)

            ' Without a loaded icon, falls back to the bundled mini or large image, following the
            ' same size rule as ApplyStyle.
            If Not IsNothing(workerIcon) Then
                Me.Image = workerIcon.ToBitmap()
            Else
                If style = ButtonStyles.SmallIcon Or style = ButtonStyles.SmallIconText Then
                    Me.Image = AppResources.CoolbarzMini()
                Else
                    Me.Image = AppResources.CoolbarzLarge()
                End If
            End If

        Catch Ex As Exception
            Dim strError As String = StringTable.GetString(-2071420069) + Ex.Message

            AppSettings.Log(strError + StringTable.GetString(-2071413321) + Ex.ToString, True, AppSettings.LogLevel.Error)
            MsgBox(strError, MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
