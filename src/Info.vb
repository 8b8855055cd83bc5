''' <summary>
''' Sets up an information window when it loads. It copies Form1.Programmversion into a label and
''' centres that label horizontally, minus 10 pixels: a width of 400 with a 100 label gives Left
''' 140. It loads both pictures from their settings paths when those files exist, otherwise from
''' embedded screenshots. It shows the German label only when Gui_Language is "Deutsch", otherwise
''' the English one.
''' </summary>
Public Class Info
    Private Sub Info_Load(sender As Object, e As EventArgs) Handles Me.Load
        Label_version.Text = Form1.Programmversion

        Label_version.Left = CInt((Me.Width - Label_version.Width) / 2) - 10

        HintergundbilderSetzen()

        If My.Settings.Gui_Language = "Deutsch" Then
            Label_dr_johnson_deutsch.Visible = True
            Label_dr_johnson_english.Visible = False
        Else
            Label_dr_johnson_deutsch.Visible = False
            Label_dr_johnson_english.Visible = True
        End If
    End Sub
    Private Sub HintergundbilderSetzen()
        If My.Computer.FileSystem.FileExists(My.Settings.Path_Image_XCOM1) = True Then
            PictureBox1.ImageLocation = My.Settings.Path_Image_XCOM1
        Else
            PictureBox1.Image = My.Resources.Pic_XCOM1_SCREENSHOT
        End If

        If My.Computer.FileSystem.FileExists(My.Settings.Path_Image_XCOM2) = True Then
            PictureBox2.ImageLocation = My.Settings.Path_Image_XCOM2
        Else
            PictureBox2.Image = My.Resources.Pic_XCOM2_SCREENSHOT
        End If
    End Sub

End Class
