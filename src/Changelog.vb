''' <summary>
''' Shows Changelog.txt, shipped beside the program, read-only.
''' </summary>
Public Class Changelog
    Private Sub Changelog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox_Changelog.Text = IO.File.ReadAllText(IO.Path.Combine(My.Application.Info.DirectoryPath, "Changelog.txt"))
        TextBox_Changelog.Select(0, 0)
    End Sub
End Class
