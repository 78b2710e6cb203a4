''' <summary>
''' Checks that loading the program's main form, shared through the Program collection fixture,
''' leaves four bars whose settings and layout files exist, one bar on each dock side, a tray icon
''' and a running desktop timer.
''' </summary>
<Collection("Program")>
Public Class StartTests

    Private ReadOnly _main As frmMain

    Public Sub New(ByVal program As ProgramFixture)
        _main = program.Main
    End Sub

    <Fact>
    Public Sub LoadCreatesFourBarsFromTheirFiles()
        Assert.Equal(4, _main.Coolbars.Count(Function(bar) bar IsNot Nothing AndAlso File.Exists(bar._settings.GetFilePath()) AndAlso File.Exists(bar._layout.GetFilePath())))
        ' Both sequences are sorted, so the bars may come in any order, but each of the four sides
        ' must appear exactly once.
        Assert.Equal({Coolbar.DockPosition.Left, Coolbar.DockPosition.Top, Coolbar.DockPosition.Right, Coolbar.DockPosition.Bottom}.OrderBy(Function(side) side), _main.Coolbars.Select(Function(bar) bar._dockPosition).OrderBy(Function(side) side))
        Assert.NotNull(_main.TrayIcon.Icon)
        Assert.True(_main.tmrDesktopActive.Enabled)
    End Sub

End Class
