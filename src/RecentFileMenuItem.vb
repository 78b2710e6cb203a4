' Menu entry for one recently used path. The constructor stores the full path, shows the folder or
' file name as its text, and uses the shell's small icon as its image, or a default icon when the
' path is gone or no icon comes back. GetFullPath reads the path back.
Partial Public NotInheritable Class RecentFileMenuItem
    Inherits ToolStripMenuItem

#Region "Variables"

    Private p_startcheck As Boolean = False
    Private p_morecheck As Boolean = False
    Private p_ItemText As String
    Private p_Path As String

#End Region

#Region "Functions"

    Public Sub New(ByVal ItemContent As String)
        f_Path_Item(ItemContent)
        If IO.Directory.Exists(ItemContent) = True Then
            ' Trailing separators are trimmed first, so "C:\Docs\" shows as "Docs" rather than an
            ' empty name.
            f_NameItem(IO.Path.GetFileName(ItemContent.TrimEnd(IO.Path.DirectorySeparatorChar, IO.Path.AltDirectorySeparatorChar)))
        ElseIf IO.File.Exists(ItemContent) = True Then
            f_NameItem(IO.Path.GetFileName(ItemContent))
        End If
        ' A path that is neither folder nor file leaves the name unset.
        Me.Text = f_NameItem()
        Dim m_Ico_Item As Icon = Nothing
        If IO.Directory.Exists(f_Path_Item) = True OrElse IO.File.Exists(f_Path_Item) = True Then m_Ico_Item = IconFromFilePath(f_Path_Item, True)
        If IsNothing(m_Ico_Item) = False Then
            Me.Image = m_Ico_Item.ToBitmap
            m_Ico_Item.Dispose()
        Else
            Me.Image = AppResources.DefaultIcon
        End If
    End Sub

    ''' <summary>
    ''' The path the item stands for.
    ''' </summary>
    Private Sub f_Path_Item(ByVal value As String)
        p_Path = value
    End Sub

    Private Function f_Path_Item() As String
        Return p_Path
    End Function

    Public Function GetFullPath() As String
        Return p_Path
    End Function

    ''' <summary>
    ''' The text shown for the item.
    ''' </summary>
    Private Sub f_NameItem(ByVal value As String)
        p_ItemText = value
    End Sub

    Private Function f_NameItem() As String
        Return p_ItemText
    End Function

#End Region


End Class
