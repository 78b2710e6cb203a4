Imports Coolbarz

''' <summary>
''' Each test that touches files works under a TempFolder that the Using block disposes at the end,
''' so no saved settings carry over from one test to the next.
''' </summary>
Public Class SettingsStoreTests

    <Fact>
    Public Sub SavedValuesAndDefaultsComeBackOnReload()
        Using folder As New TempFolder
            Dim store As New SettingsStore(folder.File("settings.xml"))
            ' Load on a path with no file yet still returns True and creates the file, which the
            ' next assertion checks.
            Assert.True(store.Load())
            Assert.True(File.Exists(folder.File("settings.xml")))
            ' Names are matched without regard to case, so the Add of "WIDTH" below is refused and
            ' the value and default stay 5.
            Assert.True(store.Add("Width", 5))
            Assert.False(store.Add("WIDTH", 9))
            ' SetValue changes only the current value to 7, while the default stays 5; the reload
            ' below tells the two apart.
            Assert.True(store.SetValue("Width", 7))
            Assert.True(store.IsDirty())
            ' Calling GetSettings with False must leave the store dirty, as the assertion after it
            ' checks.
            store.GetSettings(False)
            Assert.True(store.IsDirty())
            ' Save with an empty string writes to the path given to the constructor, because the
            ' second store reads 7 back from that same path.
            Assert.True(store.Save(String.Empty))

            Dim reread As New SettingsStore(folder.File("settings.xml"))
            Assert.True(reread.Load())
            ' The lower-case lookup finds the value that was saved under "Width".
            Assert.Equal(7, reread.GetValue("width"))
            Assert.Equal(5, reread.GetDefaultValue("Width"))
            ' Reset brings the current value back to the default, so 7 becomes 5.
            Assert.True(reread.Reset("Width"))
            Assert.Equal(5, reread.GetValue("Width"))
        End Using
    End Sub

    <Fact>
    Public Sub ValuesKeepTheirTypes()
        Using folder As New TempFolder
            Dim store As New SettingsStore(folder.File("types.xml"))
            store.Load()
            store.Add("colour", Color.Red)
            store.Add("flag", True)
            ' The Double 0.025 must survive the write and read exactly, because the check below is
            ' plain equality.
            store.Add("step", 0.025)
            store.Add("side", Coolbar.DockPosition.Right)
            store.Save(String.Empty)
            Dim reread As New SettingsStore(folder.File("types.xml"))
            reread.Load()
            Assert.Equal(Color.Red, reread.GetValue("colour"))
            Assert.Equal(True, reread.GetValue("flag"))
            Assert.Equal(0.025, reread.GetValue("step"))
            Assert.Equal(Coolbar.DockPosition.Right, reread.GetValue("side"))
        End Using
    End Sub

    <Fact>
    Public Sub LockedStoreChangesNothing()
        Using folder As New TempFolder
            Dim store As New SettingsStore(folder.File("locked.xml"))
            store.Load()
            store.Add("kept", 1)
            store.Save(String.Empty)
            ' The file text is kept so the calls made after the lock can be shown to leave the
            ' file byte for byte the same.
            Dim before As String = File.ReadAllText(folder.File("locked.xml"))
            ' Once the store is locked, Add, SetValue and Save each return False and write
            ' nothing.
            store.SetWritable(False)
            Assert.False(store.Add("new", 2))
            Assert.False(store.SetValue("kept", 3))
            Assert.False(store.Save(String.Empty))
            Assert.Equal(before, File.ReadAllText(folder.File("locked.xml")))
        End Using
    End Sub

    <Fact>
    Public Sub EmptyFileIsReported()
        ' The answerer collects the text of each dialog shown while it lives, so the test can
        ' check that a zero-length file gives exactly one message.
        Using folder As New TempFolder, answerer As New DialogAnswerer
            File.WriteAllText(folder.File("empty.xml"), String.Empty)
            Dim store As New SettingsStore(folder.File("empty.xml"))
            Assert.True(store.Load())
            Assert.Single(answerer.Texts)
            ' Besides loading with True, the empty file is written again with content.
            Assert.True(New FileInfo(folder.File("empty.xml")).Length > 0)
        End Using
    End Sub

    <Fact>
    Public Sub GlobalStoreHasEveryDefault()
        ' The application-wide store is used without Load, so it must already hold its defaults;
        ' its keys and the separator are read from StringTable by number.
        Dim store As SettingsStore = Coolbarz.My.MyProject.Application.SettingsStore
        Dim sep As String = StringTable.GetString(-2071420360)
        ' RemoveEmptyEntries keeps doubled or trailing separators from adding to the count of four
        ' parts.
        Dim offsets As String() = store.GetValue(StringTable.GetString(-2071413629)).ToString().Split(sep.ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(4, offsets.Length)
        Assert.Equal(1048576, store.GetValue(StringTable.GetString(-2071414514)))
        ' The key is a prefix followed by the dock position's name, so this is the default style
        ' for the bar docked at the bottom.
        Assert.Equal(CoolbarButton.ButtonStyles.LargeIcon, store.GetValue(StringTable.GetString(-2071418325) & Coolbar.DockPosition.Bottom.ToString()))
    End Sub

End Class

Public Class ShortcutTests

    <Fact>
    Public Sub FolderFileAndMissingPath()
        Using folder As New TempFolder
            ' For a folder, Target is the path itself, Text is its last name segment, and
            ' WorkingDirectory stays empty.
            Dim fromFolder As New XmlShortcut(folder.Path)
            Assert.Equal(folder.Path, fromFolder.Target)
            Assert.Equal(IO.Path.GetFileName(folder.Path), fromFolder.Text)
            ' Path.GetFileName returns an empty string for a path ending in a separator, so the
            ' constructor has to drop the trailing separator to get the same Text.
            Assert.Equal(fromFolder.Text, New XmlShortcut(folder.Path & IO.Path.DirectorySeparatorChar).Text)
            Assert.Equal(String.Empty, fromFolder.WorkingDirectory)

            File.WriteAllText(folder.File("notes.txt"), "x")
            ' For a file, Text drops the extension, so "notes.txt" becomes "notes", and
            ' WorkingDirectory is the containing folder.
            Dim fromFile As New XmlShortcut(folder.File("notes.txt"))
            Assert.Equal("notes", fromFile.Text)
            Assert.Equal(folder.Path, fromFile.WorkingDirectory)

            ' A path that does not exist still gives a Target and a Text; "gone" has no extension,
            ' so Text is the whole name.
            Dim missing As New XmlShortcut(folder.File("gone"))
            Assert.Equal(folder.File("gone"), missing.Target)
            Assert.Equal("gone", missing.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EqualsComparesFieldsAndNeverMatchesSeparators()
        Dim first As New XmlShortcut With {.Text = "a", .Target = "/bin/ls"}
        Dim same As New XmlShortcut With {.Text = "a", .Target = "/bin/ls"}
        Dim other As New XmlShortcut With {.Text = "a", .Target = "/bin/ls", .Arguments = "-l"}
        Dim separator As New XmlShortcut With {.Text = "-"}
        Assert.True(first.Equals(same))
        Assert.False(first.Equals(other))
        ' A "-" shortcut is a separator, and Equals returns False even against itself, so
        ' separators never count as duplicates.
        Assert.False(separator.Equals(separator))
    End Sub

    <Fact>
    Public Sub ShortcutStoreRoundTrip()
        Using folder As New TempFolder
            Dim store As New ShortcutStore(folder.File("bar.xml"))
            Assert.True(store.Load())
            Dim first As New XmlShortcut With {.Text = "a", .Target = "/bin/ls", .Arguments = "-l"}
            Dim separator As New XmlShortcut With {.Text = "-"}
            store.Add(first)
            store.Add(separator)
            store.Add(New XmlShortcut With {.Text = "b", .Target = "/tmp"})
            ' Contains goes by field equality, so a fresh instance with the same fields is found,
            ' while the separator added above is not.
            Assert.True(store.Contains(New XmlShortcut With {.Text = "a", .Target = "/bin/ls", .Arguments = "-l"}))
            Assert.False(store.Contains(separator))
            ' Remove still takes the separator out, even though Contains reported it as absent.
            Assert.True(store.Remove(separator))
            Assert.True(store.Save(String.Empty))

            Dim reread As New ShortcutStore(folder.File("bar.xml"))
            Assert.True(reread.Load())
            Dim links As List(Of XmlShortcut) = reread.GetShortcuts(False)
            ' With the separator gone, two entries remain in the order they were added: "a", then
            ' "b".
            Assert.Equal(2, links.Count)
            Assert.True(links(0).Equals(first))
            Assert.Equal("/tmp", links(1).Target)
        End Using
    End Sub

End Class

Public Class ListViewItemComparerTests

    Private Shared Function Sorted(ByVal order As SortOrder, ParamArray texts As String()) As String()
        ' A leading "*" marks an item to draw in blue; the star is trimmed from the text, so "*z"
        ' becomes a blue "z".
        Dim items As List(Of ListViewItem) = texts.Select(Function(t) New ListViewItem(t.TrimStart("*"c)) With {.ForeColor = If(t.StartsWith("*"), Color.Blue, Color.Black)}).ToList()
        Dim comparer As New ListViewItemComparer(0, order)
        Dim array As Object() = items.Cast(Of Object)().ToArray()
        ' The non-generic Array.Sort(Array, IComparer) overload is used, which is why the items
        ' are put into an Object array first.
        System.Array.Sort(array, comparer)
        Return array.Select(Function(o) CType(o, ListViewItem).Text).ToArray()
    End Function

    <Fact>
    Public Sub BlueFirstThenNumbersThenText()
        ' Ascending: the blue item comes first whatever its text, then whole numbers by value (9
        ' before 10), then texts with a leading number by that number (2abc before 12abc), then
        ' plain text.
        Assert.Equal({"z", "9", "10", "2abc", "12abc", "a", "b"}, Sorted(SortOrder.Ascending, "a", "10", "12abc", "*z", "9", "b", "2abc"))
        ' Descending reverses every group except the blue item, which stays first.
        Assert.Equal({"z", "b", "a", "12abc", "2abc", "10", "9"}, Sorted(SortOrder.Descending, "a", "10", "12abc", "*z", "9", "b", "2abc"))
    End Sub

End Class

Public Class LogTests

    <Fact>
    Public Sub FullLogRollsOverOrIsCleared()
        Using folder As New TempFolder
            ' The log settings are shared by the whole program, so the path is saved here and
            ' restored in Finally.
            Dim saved As String = AppSettings.LogFilePath
            Try
                AppSettings.LogFilePath = folder.File("app.log")
                AppSettings.MaxLogBytes = 100
                AppSettings.LogInfoEntries = False
                ' With info entries off, an Information entry writes nothing, so the log file is
                ' not even created.
                AppSettings.Log("hidden", True, AppSettings.LogLevel.Information)
                Assert.False(File.Exists(folder.File("app.log")))
                ' 150 characters is more than the 100-byte limit, so the next entry finds the log
                ' full.
                AppSettings.Log(New String("x"c, 150), True, AppSettings.LogLevel.Error)

                AppSettings.RollLogByDate = True
                ' With roll-over by date on, the full log is moved to a second file and app.log
                ' starts again without the "xxx" line.
                AppSettings.Log("after roll-over", True, AppSettings.LogLevel.Error)
                Assert.Equal(2, Directory.GetFiles(folder.Path).Length)
                Assert.DoesNotContain("xxx", File.ReadAllText(folder.File("app.log")))

                AppSettings.Log(New String("y"c, 150), True, AppSettings.LogLevel.Critical)
                AppSettings.RollLogByDate = False
                ' With roll-over off, the full log is cleared in place, so there are still two
                ' files and app.log holds only the new line.
                AppSettings.Log("after clearing", True, AppSettings.LogLevel.Error)
                Assert.Equal(2, Directory.GetFiles(folder.Path).Length)
                Dim text As String = File.ReadAllText(folder.File("app.log"))
                Assert.DoesNotContain("yyy", text)
                Assert.Contains("after clearing", text)
            Finally
                AppSettings.LogFilePath = saved
                AppSettings.MaxLogBytes = 1048576
                AppSettings.RollLogByDate = True
            End Try
        End Using
    End Sub

End Class
