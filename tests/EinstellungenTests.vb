Imports System.Drawing
Imports System.Reflection

''' <summary>
''' Drives the Settings and Info windows and the stored settings through their controls, then checks
''' the effect on the Einstellungen values and on the other open windows. Every test runs inside
''' AufUI, and all but the last begin with ProgrammStarten.
''' </summary>
Public Class EinstellungenTests

    ''' <summary>
    ''' Shortcut to the Settings window held by Fenster, so the assertions inside InSettings read
    ''' the same instance that the Form1 menu opens.
    ''' </summary>
    Private Shared ReadOnly Property S As Settings
        Get
            Return Fenster.Settings
        End Get
    End Property

    Private Shared Sub InSettings(ByVal Aktion As Action)
        ' Opens Settings the way a user does, through the Settings item of Form1's menu, and hands
        ' Aktion to ImDialog to run while that window is shown. The window is looked up through
        ' the function, so the current Fenster.Settings is used.
        ImDialog(Function() Fenster.Settings, Sub() Fenster.Form1.TS_Settings.PerformClick(), Aktion)
    End Sub

    ''' <summary>
    ''' Raises a protected event method of a control (OnDoubleClick, OnMouseClick, ...) as a user would.
    ''' </summary>
    Private Shared Sub Ausloesen(ByVal Ziel As Control, ByVal Methode As String, ByVal Argument As EventArgs)
        ' GetMethod is called on Control with NonPublic and Instance because the On... methods are
        ' protected. Invoke passes Argument as the only parameter, so Methode must name a method
        ' that takes a single EventArgs-typed argument.
        GetType(Control).GetMethod(Methode, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ziel, {Argument})
    End Sub

    <Fact>
    Public Sub Spielpfad_fehlt_bis_openxcom_gewaehlt_ist()
        AufUI(Sub()
                  ProgrammStarten()
                  ' The exe path points into a fresh, empty folder, so the game path counts as
                  ' missing when Settings opens.
                  Einstellungen.Path_OpenXCom = Path.Combine(NeuerOrdner(), "openxcom.exe")
                  Dim Exe As String = Path.Combine(Stubs, "game", "openxcom.exe")
                  InSettings(Sub()
                                 ' While the path is missing, the timer runs and the XCOM1
                                 ' language box explains in its tooltip why it cannot be used yet.
                                 Assert.True(S.Timer1.Enabled)
                                 Assert.Equal("You must first specify the path of 'openxcom.exe'.", S.ToolTip1.GetToolTip(S.ComboBox_XCOM1Language))
                                 ' Closing is refused while the path is missing.
                                 Dim Gesehen = Meldungen(Sub() S.Close())
                                 Assert.Equal("'openxcom.exe'-Path required: Please select the file 'openxcom.exe'.", Assert.Single(Gesehen))
                                 Assert.True(S.Visible)

                                 ' The file chooser is answered with the stub openxcom.exe;
                                 ' Meldungen feeds Eingaben to the dialog in place of a user.
                                 Meldungen(Sub() S.Button_openxcom.PerformClick(), Eingaben:={Exe})
                                 ' A valid path stops the timer and clears the tooltip.
                                 Assert.False(S.Timer1.Enabled)
                                 Assert.True(String.IsNullOrEmpty(S.ToolTip1.GetToolTip(S.ComboBox_XCOM1Language)))
                                 Assert.Equal(Exe, Einstellungen.Path_OpenXCom)
                                 Dim Spiel As String = Path.GetDirectoryName(Exe)
                                 ' All three game language folders are derived from the exe's
                                 ' folder: standard/xcom1/Language, standard/xcom2/Language and
                                 ' common/Language.
                                 Assert.Equal({Path.Combine(Spiel, "standard", "xcom1", "Language"), Path.Combine(Spiel, "standard", "xcom2", "Language"), Path.Combine(Spiel, "common", "Language")},
                                              {Einstellungen.Path_GameLanguage_XCOM1, Einstellungen.Path_GameLanguage_XCOM2, Einstellungen.Path_GameLanguage_Settings})
                                 ' Once the language folders are found, the XCOM2 box preselects
                                 ' en-US.
                                 Assert.Equal("en-US", S.ComboBox_XCOM2Language.SelectedItem)
                             End Sub)
                  ' After the dialog returns, the window is hidden, so closing is allowed once the
                  ' path is set.
                  Assert.False(S.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub GUI_Sprache_wirkt_sofort_auch_im_Enhanced_Fenster_und_fehlt_sie_bleibt_das_Fenster()
        AufUI(Sub()
                  ProgrammStarten()
                  ' Only two keys are given. Every other text of the German set keeps its English
                  ' value, because GUISpracheEinlesen starts from a fresh English set.
                  File.WriteAllLines(Path.Combine(Einstellungen.Path_GuiLanguage, "Deutsch.lng"), {"Open=Öffnen", "Crafts=Flugzeuge"})
                  ' No .lng file exists for this language, so closing must be refused until a real
                  ' one is chosen.
                  Einstellungen.Gui_Language = "Klingonisch"
                  InSettings(Sub()
                                 Dim Gesehen = Meldungen(Sub() S.Close())
                                 Assert.Equal("Select GUI-Language: Please select your preferred a GUI-language.", Assert.Single(Gesehen))
                                 ' Picking a language applies it at once: Form1 and the Enhanced
                                 ' window both show the German texts before Settings closes.
                                 S.ComboBox_GuiLanguage.SelectedItem = "Deutsch"
                                 Assert.Equal("Öffnen", Fenster.Form1.TS_Open.Text)
                                 Assert.Equal("Flugzeuge", Fenster.Enhanced.TabPage_crafts.Text)
                                 ' Switching back restores English, so later assertions see the
                                 ' default texts.
                                 S.ComboBox_GuiLanguage.SelectedItem = "English"
                             End Sub)
                  ' The choice stays in Einstellungen after the dialog closes.
                  Assert.Equal("English", Einstellungen.Gui_Language)
                  Assert.Equal("Open", Fenster.Form1.TS_Open.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub Spielsprache_liest_die_Namen_des_Spielstands_neu()
        AufUI(Sub()
                  ProgrammStarten()
                  Dim Spiel As String = NeuerOrdner()
                  ' Copies the whole stub game tree into a new folder, keeping its relative paths,
                  ' so the extra language files written below do not touch the shared stubs.
                  For Each Datei As String In Directory.GetFiles(Path.Combine(Stubs, "game"), "*", SearchOption.AllDirectories)
                      Dim Ziel As String = Spiel & Datei.Substring(Path.Combine(Stubs, "game").Length)
                      Directory.CreateDirectory(Path.GetDirectoryName(Ziel))
                      File.Copy(Datei, Ziel)
                  Next
                  ' One key goes into the xcom1 language file and one into the common file; both
                  ' must be read for the translation.
                  File.WriteAllText(Path.Combine(Spiel, "standard", "xcom1", "Language", "de-DE.yml"), "de-DE:" & vbLf & "  STR_SKYRANGER: ""Himmelsläufer""" & vbLf)
                  File.WriteAllText(Path.Combine(Spiel, "common", "Language", "de-DE.yml"), "de-DE:" & vbLf & "  STR_GEOSCAPE: ""Geoskop""" & vbLf)
                  Einstellungen.Path_OpenXCom = Path.Combine(Spiel, "openxcom.exe")
                  Einstellungen.Path_GameLanguage_XCOM1 = Path.Combine(Spiel, "standard", "xcom1", "Language")
                  Einstellungen.Path_GameLanguage_Settings = Path.Combine(Spiel, "common", "Language")
                  ' A save is loaded so that changing the language has names of its entries to
                  ' read anew.
                  Laden("xcom1.sav")
                  InSettings(Sub() S.ComboBox_XCOM1Language.SelectedItem = "de-DE")
                  Assert.Equal("de-DE", Einstellungen.Game_Language_XCOM1)
                  ' Übersetzung takes STR_SKYRANGER from the game's own file and STR_GEOSCAPE from
                  ' the common one.
                  Assert.Equal({"Himmelsläufer", "Geoskop"}, {Fenster.Form1.Übersetzung("STR_SKYRANGER"), Fenster.Form1.Übersetzung("STR_GEOSCAPE")})
              End Sub)
    End Sub

    <Fact>
    Public Sub Hintergrundbild_per_Doppelklick_und_App_Icon_fuer_alle_Fenster()
        AufUI(Sub()
                  ProgrammStarten()
                  Dim Bild As String = Path.Combine(NeuerOrdner(), "bild.png")
                  ' A 2 by 2 bitmap is enough to give a loadable image file.
                  Call New Bitmap(2, 2).Save(Bild)
                  InSettings(Sub()
                                 ' Double-clicking the picture box opens a file chooser, answered
                                 ' here with Bild; the path is stored and shown at once.
                                 Meldungen(Sub() Ausloesen(S.PictureBox_XCOM1, "OnDoubleClick", EventArgs.Empty), Eingaben:={Bild})
                                 Assert.Equal(Bild, Einstellungen.Path_Image_XCOM1)
                                 Assert.Equal(Bild, S.PictureBox_XCOM1.ImageLocation)

                                 ' Choosing icon 5 raises no message and stores the index.
                                 Assert.Empty(Meldungen(Sub() S.ComboBox_Icon.SelectedIndex = 5))
                                 Assert.Equal(5, Einstellungen.AppIcon)
                                 ' Assert.Same checks that all four windows get the very Icon
                                 ' object that Settings uses, not just an equal picture.
                                 Assert.All({Fenster.Form1.Icon, Fenster.Enhanced.Icon, Fenster.Info.Icon, Fenster.Splash.Icon}, Sub(I) Assert.Same(S.Icon, I))
                                 ' Random takes one of the icons.
                                 Dim Vorher As Icon = S.Icon
                                 S.ComboBox_Icon.SelectedIndex = 0
                                 Assert.Equal(0, Einstellungen.AppIcon)
                                 ' Index 0 loads an icon anew, so Form1 gets a different object
                                 ' than before, yet still the same one Settings holds.
                                 Assert.NotSame(Vorher, Fenster.Form1.Icon)
                                 Assert.Same(S.Icon, Fenster.Form1.Icon)
                             End Sub)
              End Sub)
    End Sub

    <Fact>
    Public Sub Anzeigename_Backup_Meldungen_und_Musik()
        AufUI(Sub()
                  ProgrammStarten()
                  InSettings(Sub()
                                 ' The radio buttons write the stored values Manuell and Nicht,
                                 ' not their captions.
                                 S.RB_Manuell.Checked = True
                                 Assert.Equal("Manuell", Einstellungen.ChangeDisplayedName)
                                 S.RB_NichtAendern.Checked = True
                                 Assert.Equal("Nicht", Einstellungen.ChangeDisplayedName)

                                 ' Switching the backup off asks first; No keeps it.
                                 Dim Klick As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)
                                 ' The click goes through OnMouseClick, where the question is
                                 ' asked; answering No leaves CreateBackup on.
                                 Dim Gesehen = Meldungen(Sub() Ausloesen(S.CheckBox_CreateBackup, "OnMouseClick", Klick), DialogResult.No)
                                 Assert.Equal("Confirm!: Do you really want to deactivate creating a backup?" & vbNewLine & "This is explicitly not recommended!", Assert.Single(Gesehen))
                                 Assert.True(Einstellungen.CreateBackup)
                                 ' Answering Yes switches both the setting and the box off.
                                 Meldungen(Sub() Ausloesen(S.CheckBox_CreateBackup, "OnMouseClick", Klick), DialogResult.Yes)
                                 Assert.False(Einstellungen.CreateBackup Or S.CheckBox_CreateBackup.Checked)
                                 ' Switching the backup back on asks nothing and raises no
                                 ' message.
                                 Assert.Empty(Meldungen(Sub() Ausloesen(S.CheckBox_CreateBackup, "OnMouseClick", Klick)))
                                 Assert.True(Einstellungen.CreateBackup)

                                 S.CheckBox_OverwriteBackup.Checked = False
                                 S.CheckBox_SupressMessageBoxes.Checked = True
                                 Assert.Equal({False, True}, {Einstellungen.OverwriteBackup, Einstellungen.SupressMessageBoxes})

                                 ' Each click on the music box toggles PlayMusic, from off to on
                                 ' and back to off.
                                 Ausloesen(S.CheckBox_BackgroundMusic, "OnClick", EventArgs.Empty)
                                 Assert.True(Einstellungen.PlayMusic)
                                 Ausloesen(S.CheckBox_BackgroundMusic, "OnClick", EventArgs.Empty)
                                 Assert.False(Einstellungen.PlayMusic)
                             End Sub)
              End Sub)
    End Sub

    <Fact>
    Public Sub Ein_neues_Settings_Fenster_zeigt_die_gespeicherten_Entscheidungen()
        AufUI(Sub()
                  ProgrammStarten()
                  Einstellungen.ChangeDisplayedName = "Nicht"
                  Einstellungen.OverwriteBackup = False
                  ' Creating the window must not overwrite the stored values; only on Show does it
                  ' copy them into its controls.
                  Using Neu As New Settings
                      Assert.Equal("Nicht", Einstellungen.ChangeDisplayedName)
                      Assert.False(Einstellungen.OverwriteBackup)
                      Neu.Show()
                      ' Nicht maps back to RB_NichtAendern, and the Automatisch button stays
                      ' unchecked.
                      Assert.True(Neu.RB_NichtAendern.Checked)
                      Assert.False(Neu.RB_Automatisch.Checked Or Neu.CheckBox_OverwriteBackup.Checked)
                      Neu.Hide()
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub Info_zeigt_Version_Bilder_und_das_Zitat_in_der_GUI_Sprache()
        AufUI(Sub()
                  ProgrammStarten()
                  Dim I = Fenster.Info
                  ' Info is shown modally, and ImDialog runs the assertions while it is open.
                  ImDialog(Function() I, Sub() I.ShowDialog(), Sub()
                                                                   Assert.Equal("Version 1.0.0", I.Label_version.Text)
                                                                   Assert.NotNull(I.PictureBox1.Image)
                                                                   ' With the default English GUI, only the English
                                                                   ' quote label is visible.
                                                                   Assert.True(I.Label_dr_johnson_english.Visible)
                                                                   Assert.False(I.Label_dr_johnson_deutsch.Visible)
                                                               End Sub)
                  Dim Bild As String = Path.Combine(NeuerOrdner(), "bild.png")
                  Call New Bitmap(2, 2).Save(Bild)
                  ' The picture path and German are set between the two showings, to check that
                  ' Info reads them each time it opens.
                  Einstellungen.Path_Image_XCOM2 = Bild
                  Einstellungen.Gui_Language = "Deutsch"
                  ImDialog(Function() I, Sub() I.ShowDialog(), Sub()
                                                                   Assert.Equal(Bild, I.PictureBox2.ImageLocation)
                                                                   Assert.True(I.Label_dr_johnson_deutsch.Visible)
                                                                   Assert.False(I.Label_dr_johnson_english.Visible)
                                                               End Sub)
              End Sub)
    End Sub

    <Fact>
    Public Sub Nie_gesetzte_Einstellungen_kommen_nach_dem_Speichern_mit_ihrem_Wert_zurueck()
        AufUI(Sub()
                  ' A data folder of its own, so that no value of an earlier run is read.
                  Environment.SetEnvironmentVariable("XDG_DATA_HOME", NeuerOrdner())
                  ' A MySettings is created directly, without ProgrammStarten, so only the stored
                  ' file can supply values.
                  Dim Neu As New OPENXCOM_Trainer.My.MySettings
                  Neu.Path_Savefile = Path.Combine(NeuerOrdner(), "kilo.sav")
                  Neu.Save()
                  Dim Wieder As New OPENXCOM_Trainer.My.MySettings
                  ' A second instance reads the saved file back. Values that were never set come
                  ' back with their defaults: Automatisch for ChangeDisplayedName and True for
                  ' CreateBackup.
                  Assert.Equal(Neu.Path_Savefile, Wieder.Path_Savefile)
                  Assert.Equal("Automatisch", Wieder.ChangeDisplayedName)
                  Assert.True(Wieder.CreateBackup)
              End Sub)
    End Sub
End Class
