''' <summary>
''' On load it fills the combo box with the base names of the .lng files found in the configured
''' language folder, ending the application if Splash.CreateLanguageFile returns False or no such
''' file exists. Choosing an entry stores it as the GUI language setting, has Splash reload the
''' language, has Form1 apply it, then closes this form.
''' </summary>
Public Class Sel_Lang

    Private Sub Sel_Lang_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Combobox1_füllen()
    End Sub

    Private Sub Combobox1_füllen()
        If Splash.CreateLanguageFile = False Then End

        Dim DirInfo As New IO.DirectoryInfo(My.Settings.Path_GuiLanguage)
        Dim FileInfo As IO.FileInfo
        ComboBox1.Items.Clear()
        For Each FileInfo In DirInfo.GetFiles()
            If IO.Path.GetExtension(FileInfo.ToString).ToLower = ".lng" Then
                ComboBox1.Items.Add(IO.Path.GetFileNameWithoutExtension(FileInfo.ToString))
            End If
        Next
        If ComboBox1.Items.Count = 0 Then
            MessageBox.Show(Form1.Sprache.NoLanguageFiles, Form1.Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        My.Settings.Gui_Language = ComboBox1.SelectedItem.ToString
        Splash.GUISpracheEinlesen()
        Form1.SpracheAnwenden()
        Me.Close()


    End Sub
End Class
