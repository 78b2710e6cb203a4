''' <summary>
''' Answers the program's message boxes while a test runs: a WinForms timer on the test's thread
''' ticks inside the box's modal loop, keeps the box's message (Mono's box draws it itself, so it is
''' read from the box's own field) and closes it. The answers are given in turn; the last one
''' answers every later box.
''' </summary>
Public NotInheritable Class DialogAnswerer
    Implements IDisposable

    Private WithEvents _timer As New Timer With {.Interval = 50}
    Private ReadOnly _answers As Queue(Of DialogResult)
    Public ReadOnly Texts As New List(Of String)

    Public Sub New(ParamArray answers() As DialogResult)
        _answers = New Queue(Of DialogResult)(answers)
        _timer.Start()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If form.Modal AndAlso form.GetType().Name.Contains("MessageBox") AndAlso form.DialogResult = DialogResult.None Then
                Texts.Add(CStr(form.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form)))
                form.DialogResult = If(_answers.Count > 1, _answers.Dequeue(), If(_answers.Count = 1, _answers.Peek(), DialogResult.OK))
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub

End Class

''' <summary>
''' A fresh folder under the temporary folder, removed afterwards.
''' </summary>
Public NotInheritable Class TempFolder
    Implements IDisposable

    Public ReadOnly Path As String = IO.Path.Combine(IO.Path.GetTempPath(), "coolbarz-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Path)
    End Sub

    Public Function File(ByVal name As String) As String
        Return IO.Path.Combine(Path, name)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(Path, True)
        Catch
        End Try
    End Sub

End Class

''' <summary>
''' The program's own main form, loaded once as the program loads it, shared by the tests that need
''' the settings window and its bars.
''' </summary>
Public NotInheritable Class ProgramFixture

    Public ReadOnly Main As frmMain

    Public Sub New()
        Main = Coolbarz.My.MyProject.Forms.frmMain
        Main.Show()
        Application.DoEvents()
    End Sub

End Class

<CollectionDefinition("Program")>
Public NotInheritable Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class
