Option Strict On
Imports Microsoft.Win32
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Sub New()
        MyBase.New()

        InitializeComponent()

        ' Track displayed settings
        AddHandler SystemEvents.DisplaySettingsChanged, AddressOf Me.RefreshLayout
    End Sub

    ' The overridden Dispose method is used to clean up the
    ' compnents.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' False means the call comes from the finalizer, so managed components are left alone.
            If disposing Then
                If Not (_components Is Nothing) Then
                    _components.Dispose()
                End If
            End If
        Finally
            ' Kept in Finally so the base form is disposed even if a component's Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' Hook into event for screen resolution changed
    Private Sub RefreshLayout(ByVal sender As Object, ByVal e As EventArgs)
        'forces the screen to reload our bounds
        Me.ResetCoolbars()
        If AppSettings.DebugMode Then
            Me.UpdateDisplayInfoLabels()
        End If
        ' Restarted after the bars are reset, whatever DebugMode is.
        tmrDisplayChanged().Enabled = True
    End Sub

#Region " Windows Form Designer Code "
    ''' <summary>
    ''' Upper bound 3, so this holds four bars, indices 0 through 3.
    ''' </summary>
    Friend Coolbars(3) As Coolbar
    Private _fadeInAmount As Double = 0.025
    Private _fadeOutAmount As Double = 0.025
#End Region
End Class
