' A settings window that copies the saved My.Settings values into its controls and writes user
' changes back through the controls' event handlers. Settings_Load fills every control while
' form_load is True, so the guarded change handlers ignore those programmatic changes. The GUI
' language list is always filled. The two game language lists are filled only once
' My.Settings.Path_OpenXCom names an existing file. Until then, tooltips and a blinking Timer1
' steer the user to Button_openxcom, whose handler fills those lists. Closing is refused until the
' path and all three languages are set, and choosing Cancel in those prompts ends the application.
' Icons come from the embedded resources and are applied to this form and four others.
Imports System.IO
Imports System.Reflection
Imports System.Resources

Public Class Settings
    ''' <summary>
    ''' True while Settings_Load pushes saved values into controls; every handler that tests it
    ''' returns early, so those assignments are neither saved again nor trigger language reloads. It
    ''' starts True, so events raised before Load are skipped too.
    ''' </summary>
    Private form_load As Boolean = True

    'LOAD---------------------------------------------------------------------
    Private Sub Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set again on every load because the previous load left it False at its end.
        form_load = True
        CheckBox_CreateBackup.Checked = My.Settings.CreateBackup
        CheckBox_SupressMessageBoxes.Checked = My.Settings.SupressMessageBoxes
        CheckBox_OverwriteBackup.Checked = My.Settings.OverwriteBackup
        CheckBox_BackgroundMusic.Checked = My.Settings.PlayMusic
        ' The designer's checked boxes no longer overwrite the saved choices while the window is
        ' made; the window shows them instead.
        RB_NichtAendern.Checked = My.Settings.ChangeDisplayedName = "Nicht"
        RB_Automatisch.Checked = My.Settings.ChangeDisplayedName = "Automatisch"
        ' Each button is checked only when the saved string matches its text exactly, e.g.
        ' "Automatisch" checks only RB_Automatisch; a value matching none of the three leaves all
        ' of them unchecked.
        RB_Manuell.Checked = My.Settings.ChangeDisplayedName = "Manuell"

        ' Leaves exactly one empty row; FormClosing writes to cell (0, 0), which needs this row to
        ' exist.
        datagridview_openxcom.Rows.Clear()
        datagridview_openxcom.Rows.Add()

        ' If Splash.CreateLanguageFile returns False, End terminates the whole application before
        ' any list is filled.
        If Splash.CreateLanguageFile = False Then
            End
        End If

        ' The GUI list (Which = 0) is independent of the OpenXCom path. Lists 1 and 2 read folders
        ' tied to the game, so they are filled further down only when the executable exists.
        Sprachauswahl_füllen(0)
        Sprachauswahl_prüfen(0)

        ' With no OpenXCom file, the game language boxes stay empty, the tooltips explain why, and
        ' Timer1 blinks the path button until Button_click finds a valid path.
        If File.Exists(My.Settings.Path_OpenXCom) = False Then
            TooltipsSetzen()
            Timer1.Start()
        Else
            Form1.PFADE_ANZEIGEN()
            TooltipsLöschen()

            Sprachauswahl_füllen(1)
            Sprachauswahl_prüfen(1)
            Sprachauswahl_füllen(2)
            Sprachauswahl_prüfen(2)
        End If

        HintergundbilderSetzen()

        ' Cleared only after every control is set, so SelectedIndexChanged events raised by
        ' Sprachauswahl_prüfen above are ignored.
        form_load = False
    End Sub

    'TOOLTIPS---------------------------------------------------------------
    Private Sub TooltipsSetzen()
        ' All four game-language controls show the same hint text from Form1.Sprache.
        ToolTip1.SetToolTip(Label_GameLanguage_XCOM1, Form1.Sprache.FirstSetOPENXCOMPath)
        ToolTip1.SetToolTip(ComboBox_XCOM1Language, Form1.Sprache.FirstSetOPENXCOMPath)
        ToolTip1.SetToolTip(Label_GameLanguage_XCOM2, Form1.Sprache.FirstSetOPENXCOMPath)
        ToolTip1.SetToolTip(ComboBox_XCOM2Language, Form1.Sprache.FirstSetOPENXCOMPath)
    End Sub
    Private Sub TooltipsLöschen()
        ToolTip1.SetToolTip(Label_GameLanguage_XCOM1, Nothing)
        ToolTip1.SetToolTip(ComboBox_XCOM1Language, Nothing)
        ToolTip1.SetToolTip(Label_GameLanguage_XCOM2, Nothing)
        ToolTip1.SetToolTip(ComboBox_XCOM2Language, Nothing)
    End Sub

    'HINTERGRUNDBILDER-------------------------------------------------------
    Private Sub HintergundbilderSetzen()
        ' A stored image path is used only if the file still exists; otherwise the embedded
        ' screenshot resource is shown, and the stored path is left unchanged.
        If My.Computer.FileSystem.FileExists(My.Settings.Path_Image_XCOM1) Then
            PictureBox_XCOM1.ImageLocation = My.Settings.Path_Image_XCOM1
        Else
            PictureBox_XCOM1.Image = My.Resources.Pic_XCOM1_SCREENSHOT
        End If

        If My.Computer.FileSystem.FileExists(My.Settings.Path_Image_XCOM2) Then
            PictureBox_XCOM2.ImageLocation = My.Settings.Path_Image_XCOM2
        Else
            PictureBox_XCOM2.Image = My.Resources.Pic_XCOM2_SCREENSHOT
        End If

        If My.Computer.FileSystem.FileExists(My.Settings.Path_Image_VersionUnknown) Then
            PictureBox_Unknown.ImageLocation = My.Settings.Path_Image_VersionUnknown
        Else
            PictureBox_Unknown.Image = My.Resources.UnknownVersion
        End If
    End Sub

    'SPRACHAUSWAHL PRÜFEN UND FÜLLEN-----------------------------------------
    Private Sub Sprachauswahl_füllen(ByVal Which As Integer)
        ' Which picks the list: 0 is GUI, 1 is XCOM 1, 2 is XCOM 2, and any other value does
        ' nothing. Items are file names without extension, e.g. "German.lng" becomes "German".
        ' Each list is cleared first, so repeated calls don't duplicate entries.
        Select Case Which
            Case 0 'GUI
                Dim NewDirectory As New DirectoryInfo(My.Settings.Path_GuiLanguage)
                ComboBox_GuiLanguage.Items.Clear()

                For Each File As FileInfo In NewDirectory.GetFiles()
                    ' The extension is lower-cased before comparing, so "DE.LNG" is listed as
                    ' well.
                    If Path.GetExtension(File.ToString).ToLower = ".lng" Then
                        ComboBox_GuiLanguage.Items.Add(Path.GetFileNameWithoutExtension(File.ToString))
                    End If
                Next File


            Case 1 'XCOM 1

                ComboBox_XCOM1Language.Items.Clear()
                Dim NewDirectory As New DirectoryInfo(My.Settings.Path_GameLanguage_XCOM1)
                For Each File As FileInfo In NewDirectory.GetFiles()
                    If Path.GetExtension(File.ToString).ToLower = ".yml" Then
                        Dim info As FileInfo = New FileInfo(Path.Combine(My.Settings.Path_GameLanguage_XCOM1, File.ToString))
                        ' Only XCOM 1 files larger than 20 bytes are offered, e.g. a 15-byte file
                        ' is skipped; the XCOM 2 branch uses 12 bytes instead.
                        If info.Length > 20 Then
                            ComboBox_XCOM1Language.Items.Add(Path.GetFileNameWithoutExtension(File.ToString))
                        End If
                    End If
                Next File

            Case 2 'XCOM 2
                ComboBox_XCOM2Language.Items.Clear()
                Dim NewDirectory As New DirectoryInfo(My.Settings.Path_GameLanguage_XCOM2)
                For Each File As FileInfo In NewDirectory.GetFiles()
                    If Path.GetExtension(File.ToString).ToLower = ".yml" Then
                        Dim info As FileInfo = New FileInfo(Path.Combine(My.Settings.Path_GameLanguage_XCOM2, File.ToString))
                        If info.Length > 12 Then
                            ComboBox_XCOM2Language.Items.Add(Path.GetFileNameWithoutExtension(File.ToString))
                        End If
                    End If
                Next File
        End Select
    End Sub
    ''' <summary>
    ''' Selects the saved language when Splash.File_Exists confirms it. Otherwise it clears both the
    ''' setting and the selection, leaving SelectedIndex at -1 so that FormClosing demands a choice.
    ''' Form1's path display is refreshed in every case.
    ''' </summary>
    Private Sub Sprachauswahl_prüfen(ByVal Which As Integer)
        Select Case Which
            Case 0
                If Splash.File_Exists("GUILANGUAGE", My.Settings.Gui_Language) = True Then
                    ComboBox_GuiLanguage.SelectedItem = My.Settings.Gui_Language
                Else
                    My.Settings.Gui_Language = ""
                    ComboBox_GuiLanguage.SelectedItem = Nothing
                End If
            Case 1
                If Splash.File_Exists("GAMELANGUAGE_XCOM1", My.Settings.Game_Language_XCOM1) = True Then
                    ComboBox_XCOM1Language.SelectedItem = My.Settings.Game_Language_XCOM1
                Else
                    My.Settings.Game_Language_XCOM1 = ""
                    ComboBox_XCOM1Language.SelectedItem = Nothing
                End If

            Case 2
                If Splash.File_Exists("GAMELANGUAGE_XCOM2", My.Settings.Game_Language_XCOM2) = True Then
                    ComboBox_XCOM2Language.SelectedItem = My.Settings.Game_Language_XCOM2
                Else
                    My.Settings.Game_Language_XCOM2 = ""
                    ComboBox_XCOM2Language.SelectedItem = Nothing
                End If

        End Select
        Form1.PFADE_ANZEIGEN()
    End Sub

    'BUTTON_OPENXCOM---------------------------------------------------------
    Private Sub Button_click(sender As Object, e As EventArgs) Handles Button_openxcom.Click
        ' Form1.Pfade_setzen_manuell lets the path change, and existence is checked again
        ' afterwards. Unlike during load, form_load is False here, so selecting the saved game
        ' languages fires the XCOM change handlers.
        Form1.Pfade_setzen_manuell()

        If File.Exists(My.Settings.Path_OpenXCom) Then
            Timer1.Stop()
            ' The same dark gray the timer uses as its off colour, so the blinking stops on the
            ' normal look.
            Button_openxcom.BackColor = Color.FromArgb(64, 64, 64)
            TooltipsLöschen()

            Sprachauswahl_füllen(1)
            Sprachauswahl_prüfen(1)
            Sprachauswahl_füllen(2)
            Sprachauswahl_prüfen(2)
        Else
            TooltipsSetzen()
        End If
    End Sub

    'COMBOBOX_GUILANGUAGE------------------------------------------------------------
    Private Sub ComboBox_GuiLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_GuiLanguage.SelectedIndexChanged
        ' Order matters: the setting is stored first, Splash then rereads the GUI strings, Form1
        ' applies them, and the savegame info is redrawn in the new language.
        If form_load Then Exit Sub
        If Splash.File_Exists("GUILANGUAGE", ComboBox_GuiLanguage.SelectedItem.ToString) = True Then
            My.Settings.Gui_Language = ComboBox_GuiLanguage.SelectedItem.ToString

            Splash.GUISpracheEinlesen()

            Form1.SpracheAnwenden()

            Form1.INFOS_SPIELSTAND_ANZEIGEN()
        End If
    End Sub

    'COMBOBOX_ICON----------------------------------------------------------
    Public Sub Combobox_Icon_füllen()
        ' Item 0 is the random entry, so resource icons start at index 1 and an AppIcon of 0 means
        ' random in IconsSetzen.
        ComboBox_Icon.Items.Clear()

        ComboBox_Icon.Items.Add(Form1.Sprache.Random)

        Dim resources As ResourceManager = My.Resources.ResourceManager
        ' Opens the embedded .resources stream named after the ResourceManager's BaseName. Every
        ' entry whose value is an Icon is listed, in the stream's order.
        Using reader As New ResourceReader(Assembly.GetExecutingAssembly.GetManifestResourceStream(resources.BaseName & ".resources"))
            Dim RD As IDictionaryEnumerator = reader.GetEnumerator
            While RD.MoveNext
                ' Only resources that are icons are listed.
                If TypeOf RD.Value Is Icon Then
                    ComboBox_Icon.Items.Add(RD.Key.ToString)
                End If
            End While
            reader.Close()
        End Using

        ' Restores the saved index. This runs with form_load in whatever state the caller left it,
        ' and the change handler stores and applies the icon only when it is False.
        ComboBox_Icon.SelectedIndex = My.Settings.AppIcon
    End Sub

    Private Sub ComboBox_XCOMLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_XCOM1Language.SelectedIndexChanged
        If form_load Then Exit Sub
        ' The choice is stored only if Splash.File_Exists confirms it. Game text is reread only
        ' when a savefile has already been loaded.
        If Splash.File_Exists("GAMELANGUAGE_XCOM1", ComboBox_XCOM1Language.SelectedItem.ToString) = True Then
            My.Settings.Game_Language_XCOM1 = ComboBox_XCOM1Language.SelectedItem.ToString

            If Form1.Savefile_eingelesen = True Then
                Form1.GameLanguage_einlesen()
            End If
        End If
    End Sub
    Private Sub ComboBox_XCOM2Language_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_XCOM2Language.SelectedIndexChanged
        If form_load Then Exit Sub
        ' Same as the XCOM 1 handler, but using the XCOM 2 setting and the XCOM 2 file check.
        If Splash.File_Exists("GAMELANGUAGE_XCOM2", ComboBox_XCOM2Language.SelectedItem.ToString) = True Then
            My.Settings.Game_Language_XCOM2 = ComboBox_XCOM2Language.SelectedItem.ToString

            If Form1.Savefile_eingelesen = True Then
                Form1.GameLanguage_einlesen()
            End If
        End If
    End Sub

    'FORMCLOSING
    Private Sub Settings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Checks run in order: OpenXCom path, GUI, XCOM 1, XCOM 2. Only the first missing item is
        ' reported per close attempt because of the Exit Sub. OK keeps the window open through
        ' e.Cancel, and Cancel ends the application.
        If Splash.File_Exists("OPENXCOMPATH", String.Empty) = False Then
            ' The path cell is blanked so the grid doesn't show a path that failed the check.
            datagridview_openxcom.Item(0, 0).Value = ""
            Dim result = MessageBox.Show(Form1.Sprache.SelectOpenXCOMexe, Form1.Sprache.OXCOMPathNeeded, MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            If result = DialogResult.OK Then
                e.Cancel = True
            Else
                End
            End If
            Exit Sub
        End If

        If ComboBox_GuiLanguage.SelectedIndex = -1 Then
            Dim result = MessageBox.Show(Form1.Sprache.SelectGUILanguage, Form1.Sprache.CaptionSelectGUILanguage, MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            If result = DialogResult.OK Then
                e.Cancel = True
            Else
                End
            End If
            Exit Sub
        End If
        If ComboBox_XCOM1Language.SelectedIndex = -1 Then
            Dim result = MessageBox.Show(Form1.Sprache.SelectXCOM1Language, Form1.Sprache.CaptionSelectXCOM1Language, MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            If result = DialogResult.OK Then
                e.Cancel = True
            Else
                End
            End If

            Exit Sub
        End If
        If ComboBox_XCOM2Language.SelectedIndex = -1 Then
            Dim result = MessageBox.Show(Form1.Sprache.SelectXCOM2Language, Form1.Sprache.CaptionSelectXCOM2Language, MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            If result = DialogResult.OK Then
                e.Cancel = True
            Else
                End
            End If

            Exit Sub
        End If

        ' Reached only when every check passed; Form1's path display is refreshed and the window
        ' closes.
        Form1.PFADE_ANZEIGEN()
    End Sub

    'PICTUREBOX_CLICK-------------------------------------------------------

    Private Sub PictureBox_XCOM1_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox_XCOM1.DoubleClick
        ' A dialog cancel keeps the old image and path. On OK the new path is stored and loaded at
        ' once.
        If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            My.Settings.Path_Image_XCOM1 = OpenFileDialog1.FileName
            PictureBox_XCOM1.ImageLocation = My.Settings.Path_Image_XCOM1
        End If
    End Sub

    Private Sub PictureBox_XCOM2_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox_XCOM2.DoubleClick
        If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            My.Settings.Path_Image_XCOM2 = OpenFileDialog1.FileName
            PictureBox_XCOM2.ImageLocation = My.Settings.Path_Image_XCOM2
        End If
    End Sub

    Private Sub PictureBox_Unknown_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox_Unknown.DoubleClick
        If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            My.Settings.Path_Image_VersionUnknown = OpenFileDialog1.FileName
            PictureBox_Unknown.ImageLocation = My.Settings.Path_Image_VersionUnknown
        End If
    End Sub

    'TIMER
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick swaps red and dark gray, so the button blinks at Timer1's interval until
        ' Button_click stops the timer.
        If Button_openxcom.BackColor = Color.Red Then
            Button_openxcom.BackColor = Color.FromArgb(64, 64, 64)

        Else
            Button_openxcom.BackColor = Color.Red

        End If
    End Sub
    Private Sub ComboBox_Icon_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Icon.SelectedIndexChanged
        If form_load Then Exit Sub
        ' The index is stored as is, so 0 keeps the random behaviour.
        My.Settings.AppIcon = ComboBox_Icon.SelectedIndex
        IconsSetzen()
    End Sub

    Public Sub IconsSetzen()
        ' Next(22) returns 0 to 21, and adding 1 gives 1 to 22, which skips the random entry at
        ' index 0. A nonzero AppIcon replaces this, e.g. AppIcon 3 uses item 3.
        Dim zufallsgenerator As New Random
        Dim IconId As Integer = 0
        IconId = zufallsgenerator.Next(22) + 1

        If My.Settings.AppIcon <> 0 Then
            IconId = My.Settings.AppIcon
        End If

        Dim Key As String = Nothing
        Try
            ' The icon keys come from ComboBox_Icon, so Combobox_Icon_füllen must have run first.
            ' An index past the list, e.g. random 22 with fewer than 22 icons, throws here; that
            ' shows IconError and leaves every icon unchanged.
            Key = ComboBox_Icon.Items.Item(IconId).ToString
        Catch ex As Exception
            MessageBox.Show(Form1.Sprache.IconError, Form1.Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Dim resources As ResourceManager = My.Resources.ResourceManager
        Using reader As New ResourceReader(Assembly.GetExecutingAssembly.GetManifestResourceStream(resources.BaseName & ".resources"))
            Dim RD As IDictionaryEnumerator = reader.GetEnumerator
            ' Scans the resources for the first entry whose key equals the chosen item text. It
            ' applies that icon to this form, Form1, Info, Splash and Enhanced, then stops.
            While RD.MoveNext
                If RD.Key.ToString = Key Then
                    Me.Icon = DirectCast(RD.Value, Icon)

                    Form1.Icon = Me.Icon
                    Info.Icon = Me.Icon
                    Splash.Icon = Me.Icon
                    Enhanced.Icon = Me.Icon
                    Exit While
                End If
            End While
            reader.Close()
        End Using
    End Sub

    'CHECKBOX CREATE BACKUP
    Private Sub CheckBox_CreateBackup_MouseClick(sender As Object, e As MouseEventArgs) Handles CheckBox_CreateBackup.MouseClick
        ' Only mouse clicks reach this handler. Turning backup off needs a Yes in the
        ' confirmation, and No leaves both the box and the setting as they were; turning it on
        ' needs no confirmation.
        If CheckBox_CreateBackup.Checked = True Then
            Dim result = MessageBox.Show(Form1.Sprache.DeactivatBackup & vbNewLine & Form1.Sprache.NotRecommended, Form1.Sprache.CaptionConfirm, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = System.Windows.Forms.DialogResult.Yes Then
                CheckBox_CreateBackup.Checked = False
                My.Settings.CreateBackup = False
            Else
                Exit Sub
            End If
        Else
            CheckBox_CreateBackup.Checked = True
            My.Settings.CreateBackup = True
        End If
    End Sub

    'RADIO CHANGE DISPLAYED NAME
    Private Sub RB_NichtAendern_CheckedChanged(sender As Object, e As EventArgs) Handles RB_NichtAendern.CheckedChanged
        ' Each radio handler writes the fixed string that Settings_Load compares against to select
        ' the button.
        If form_load Then Exit Sub
        My.Settings.ChangeDisplayedName = "Nicht"
    End Sub
    Private Sub RB_Automatisch_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Automatisch.CheckedChanged
        If form_load Then Exit Sub
        My.Settings.ChangeDisplayedName = "Automatisch"
    End Sub
    Private Sub RB_Manuell_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Manuell.CheckedChanged
        If form_load Then Exit Sub
        My.Settings.ChangeDisplayedName = "Manuell"
    End Sub

    'CHECKBOXES
    Private Sub CheckBox_SupressMessageBoxes_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_SupressMessageBoxes.CheckedChanged
        ' Not guarded by form_load, so the assignment in Settings_Load also runs this and writes
        ' the same value back.
        My.Settings.SupressMessageBoxes = CheckBox_SupressMessageBoxes.Checked
    End Sub

    Private Sub CheckBox_OverriteBackup_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_OverwriteBackup.CheckedChanged
        If form_load Then Exit Sub
        My.Settings.OverwriteBackup = CheckBox_OverwriteBackup.Checked
    End Sub

    'CHECKBOX BACKGROUNDMUSIC OFF/ON--------------------------------------
    Private Sub CheckBox_BackgroundMusic_Click(sender As Object, e As EventArgs) Handles CheckBox_BackgroundMusic.Click
        ' The setting is stored before Form1.PlayMusic is called.
        My.Settings.PlayMusic = CheckBox_BackgroundMusic.Checked
        Form1.PlayMusic()
    End Sub

End Class
