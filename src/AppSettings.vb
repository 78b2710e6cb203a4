''' <summary>
''' Process-wide defaults shared by every caller; nothing here loads or saves them.
''' </summary>
Friend Module AppSettings

    Friend SaveWindowState As Boolean = True
    Friend ShowTooltips As Boolean = False
    ''' <summary>
    ''' Built once, when the module is first used, under the roaming ApplicationData folder.
    ''' </summary>
    Friend AppDataFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & StringTable.GetString(-2071414690) & Application.CompanyName & StringTable.GetString(-2071414690) & Application.ProductName & StringTable.GetString(-2071414690) & Application.ProductName & StringTable.GetString(-2071406602)
    Friend IsDirty As Boolean = False
    ''' <summary>
    ''' 1048576 bytes = 1024 × 1024, one MiB.
    ''' </summary>
    Friend MaxCacheBytes As Integer = 1048576
    Friend ShowStatusBar As Boolean = True
    Friend UseDarkMode As Boolean = False
    Friend AutoUpdate As Boolean = False
    Friend ConfirmDelete As Boolean = False
    Friend ConfirmExit As Boolean = False
    ''' <summary>
    ''' These three have no initializer, so they start at 0.
    ''' </summary>
    Friend ZoomLevel As Double
    Friend ScrollSpeed As Double
    Friend OpacityLevel As Double
    Friend IsCompact As Boolean = False
    Friend ShowLineNumbers As Boolean = False
    Friend ShowHiddenFiles As Boolean = False
    Friend CheckUpdatesOnStart As Boolean = True
    Friend MinimizeToTray As Boolean = False
    Friend StartMinimized As Boolean = False

End Module
