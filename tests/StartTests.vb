''' <summary>
''' Tests the program start and the splash window's helpers for languages and file checks, together
''' with the language selection dialog, backups before saving and the CustomUpDown control's limits.
''' ProgrammStarten applies the chosen language to Form1's and Enhanced's texts and row headers, and
''' language files are plain key=value lines. Settings changed through Einstellungen affect the
''' calls that follow within the same test.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_wendet_Sprache_an_benennt_Zeilen_und_schliesst_Splash()
        AufUI(Sub()
                  ' A fresh main window, as at the program's start.
                  Fenster.Form1.Dispose()
                  ' AddressOf passes the start routine as the action, so any message raised during
                  ' start is caught. A normal start must raise none.
                  Dim Gesehen = Meldungen(AddressOf ProgrammStarten)
                  Dim F = Fenster.Form1
                  Assert.Empty(Gesehen)
                  Assert.Equal("Open", F.TS_Open.Text)
                  Assert.Equal("Apply", F.Button_cheaten.Text)
                  ' Row headers come from the language as well: row 1 in the main grid and row 3
                  ' in the Enhanced grid.
                  Assert.Equal("FUNDS", F.DataGrid_general.Rows(1).HeaderCell.Value)
                  Assert.Equal("WARNING BY THE COUNCIL", Fenster.Enhanced.DataGrid_general.Rows(3).HeaderCell.Value)
                  Assert.False(Fenster.Splash.Visible)
                  Assert.False(F.TS_Save.Enabled Or F.TS_SaveAs.Enabled Or F.TS_Undo.Enabled Or F.TS_EnhancedMode.Enabled Or F.Button_cheaten.Enabled)
                  ' One entry for Random and one for each icon resource.
                  Assert.Equal(23, Fenster.Settings.ComboBox_Icon.Items.Count)
                  Assert.NotNull(F.Icon)
              End Sub)
    End Sub

    <Fact>
    Public Sub Sprachdatei_wird_geschrieben_und_mit_geaenderter_Zeile_gelesen()
        AufUI(Sub()
                  ProgrammStarten()
                  Dim Ordner As String = NeuerOrdner()
                  Einstellungen.Path_GuiLanguage = Ordner
                  ' The English file is written into Path_GuiLanguage, one key=value line per
                  ' text.
                  Assert.True(Fenster.Splash.CreateLanguageFile())
                  Dim Zeilen As List(Of String) = File.ReadAllLines(Path.Combine(Ordner, "English.lng")).ToList
                  Assert.Contains("Open=Open", Zeilen)
                  Assert.Contains("NoChanges=There are no changes to save.", Zeilen)

                  ' The changed key must be read, and the unknown key KeinFeld must not stop
                  ' reading. A removed key keeps its English text, as the Save assertion shows.
                  Zeilen(Zeilen.IndexOf("Open=Open")) = "Open=Öffnen"
                  Zeilen.Add("KeinFeld=nichts")
                  Zeilen.Remove("Save=Save")
                  File.WriteAllLines(Path.Combine(Ordner, "Deutsch.lng"), Zeilen)
                  Einstellungen.Gui_Language = "Deutsch"
                  Fenster.Splash.GUISpracheEinlesen()
                  Assert.Equal("Öffnen", Fenster.Form1.Sprache.Open)
                  Assert.Equal("Save", Fenster.Form1.Sprache.Save)
              End Sub)
    End Sub

    <Fact>
    Public Sub File_Exists_prueft_jede_Art_und_meldet_eine_unbekannte()
        AufUI(Sub()
                  ProgrammStarten()
                  Dim S = Fenster.Splash
                  ' Each kind checks a different file. OPENXCOMPATH ignores the second argument
                  ' and checks the stored openxcom path instead.
                  Assert.True(S.File_Exists("GUILANGUAGE", "English"))
                  Assert.False(S.File_Exists("GUILANGUAGE", "Klingonisch"))
                  Assert.True(S.File_Exists("GAMELANGUAGE_XCOM1", "en-US"))
                  Assert.True(S.File_Exists("GAMELANGUAGE_XCOM2", "en-US"))
                  Assert.False(S.File_Exists("GAMELANGUAGE_XCOM2", "de-DE"))
                  Assert.True(S.File_Exists("OPENXCOMPATH", ""))
                  Einstellungen.Path_OpenXCom = Path.Combine(NeuerOrdner(), "openxcom.exe")
                  Assert.False(S.File_Exists("OPENXCOMPATH", ""))

                  Dim Ergebnis As Boolean = True
                  Dim Gesehen = Meldungen(Sub() Ergebnis = S.File_Exists("IRGENDWAS", "x"))
                  Assert.False(Ergebnis)
                  ' An unknown kind returns False and reports itself with the kind's name. With
                  ' SupressMessageBoxes set, the same call shows nothing.
                  Assert.Equal("Unexpected Error: Please send this data To the developer:" & vbNewLine & "Splash - File_Exists; Art: IRGENDWAS", Assert.Single(Gesehen))
                  Einstellungen.SupressMessageBoxes = True
                  Assert.Empty(Meldungen(Sub() S.File_Exists("IRGENDWAS", "x")))
              End Sub)
    End Sub

    <Fact>
    Public Sub Sel_Lang_uebernimmt_die_gewaehlte_Sprache()
        AufUI(Sub()
                  ProgrammStarten()
                  ' The new file holds only one key, and the dialog still lists it by its name
                  ' without the extension.
                  File.WriteAllLines(Path.Combine(Einstellungen.Path_GuiLanguage, "Deutsch.lng"), {"Open=Öffnen"})
                  Dim Auswahl = Fenster.Sel_Lang
                  Auswahl.Show()
                  ' The list is sorted before comparing, because the combo box's order is not
                  ' fixed by the test.
                  Assert.Equal({"Deutsch", "English"}, Auswahl.ComboBox1.Items.Cast(Of String).OrderBy(Function(N) N))
                  ' Choosing an entry applies it at once, relabels the main window and hides the
                  ' dialog.
                  Auswahl.ComboBox1.SelectedItem = "Deutsch"
                  Assert.Equal("Deutsch", Einstellungen.Gui_Language)
                  Assert.Equal("Öffnen", Fenster.Form1.TS_Open.Text)
                  Assert.False(Auswahl.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub BackupErstellen_kopiert_ueberschreibt_und_fragt()
        AufUI(Sub()
                  ProgrammStarten()
                  Dim F = Fenster.Form1
                  Dim Datei As String = Spielstand("xcom1.sav")
                  Dim Text As String = ""
                  ' BackupErstellen returns whether saving may go on and writes its message into
                  ' Text.
                  Assert.True(F.BackupErstellen(Text))
                  Assert.Equal(File.ReadAllText(Datei), File.ReadAllText(Datei & ".bak"))
                  Assert.Equal("Backup successfully created." & vbNewLine, Text)

                  ' An existing backup: overwritten without a question, then after Yes; No keeps it.
                  File.WriteAllText(Datei & ".bak", "alt")
                  ' With overwriting allowed, an existing backup is replaced without a question.
                  Assert.Empty(Meldungen(Sub() Assert.True(F.BackupErstellen(Text))))
                  Assert.NotEqual("alt", File.ReadAllText(Datei & ".bak"))
                  Einstellungen.OverwriteBackup = False
                  File.WriteAllText(Datei & ".bak", "alt")
                  ' The DialogResult argument answers the question. No keeps the old backup, yet
                  ' the call still returns True.
                  Dim Gesehen = Meldungen(Sub() Assert.True(F.BackupErstellen(Text)), DialogResult.No)
                  Assert.Equal("Confirm!: There is already a backup file, do you want to overwrite it?", Assert.Single(Gesehen))
                  Assert.Equal("alt", File.ReadAllText(Datei & ".bak"))
                  Meldungen(Sub() Assert.True(F.BackupErstellen(Text)), DialogResult.Yes)
                  Assert.NotEqual("alt", File.ReadAllText(Datei & ".bak"))

                  ' A failed copy: Yes goes on without a backup, No cancels saving.
                  Einstellungen.Path_Savefile = Path.Combine(NeuerOrdner(), "fehlt.sav")
                  ' The failed copy asks once, and answering Yes returns True without a backup.
                  ' With No, the second message is the cancel notice and the call returns False.
                  Assert.Single(Meldungen(Sub() Assert.True(F.BackupErstellen(Text)), DialogResult.Yes))
                  Gesehen = Meldungen(Sub() Assert.False(F.BackupErstellen(Text)), DialogResult.No)
                  Assert.Equal("Canceled by user: The saving process was aborted by the user.", Gesehen(1))
              End Sub)
    End Sub

    <Fact>
    Public Sub CustomUpDown_Rad_und_Rechtsklick_bleiben_in_den_Grenzen()
        AufUI(Sub()
                  Dim Feld As New CustomUpDown With {.Maximum = 100, .Value = 50, .MouseWheelIncrement = 30, .RightclickIncrement = 10}
                  ' OnMouseWheel is protected, so it is called through reflection. A delta of 120
                  ' is one notch.
                  Dim Rad = GetType(CustomUpDown).GetMethod("OnMouseWheel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                  Rad.Invoke(Feld, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120)})
                  ' One notch adds 30, taking 50 to 80. The next notch would reach 110, so it
                  ' stops at the maximum of 100.
                  Assert.Equal(80D, Feld.Value)
                  Rad.Invoke(Feld, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120)})
                  Assert.Equal(100D, Feld.Value)
                  Feld.CreateControl()
                  ' The up-down buttons are the child control that is not the text box, and
                  ' CreateControl is needed first so that the children and their handles exist.
                  Dim Knöpfe As Control = Feld.Controls.Cast(Of Control).First(Function(C) Not TypeOf C Is TextBox)
                  ' The message is a right-button-down (0x204), with the y coordinate in the high
                  ' word of lParam. Height − 1 lands in the lowest row, on the down arrow.
                  Dim Klick As Message = Message.Create(Knöpfe.Handle, &H204, IntPtr.Zero, New IntPtr((Knöpfe.Height - 1) << 16))
                  ' True means the control handled the click itself. The value drops by 10, from
                  ' 100 to 90.
                  Assert.True(Feld.PreFilterMessage(Klick))
                  Assert.Equal(90D, Feld.Value)
              End Sub)
    End Sub
End Class
