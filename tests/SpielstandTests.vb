''' <summary>
''' Tests opening, showing, saving and undoing save files for both game versions, along with how
''' errors in them are reported. Laden opens a sample save and returns its path. The checks then
''' read Form1's parsed model Spielstand, its general grid and the Enhanced window's parallel model
''' and edited line list DateiinhaltSavefileEditedEnhanced. Saving and undo work from that line
''' list, so tests edit it directly to make a change.
''' </summary>
Public Class SpielstandTests

    <Fact>
    Public Sub Oeffnen_xcom1_liest_Werte_zeigt_Details_und_kopiert_Zeilen()
        AufUI(Sub()
                  ProgrammStarten()
                  Dim Datei As String = ""
                  ' Laden returns the opened file's path, and a valid save must raise no message
                  ' at all.
                  Assert.Empty(Meldungen(Sub() Datei = Laden("xcom1.sav")))
                  Dim F = Fenster.Form1
                  Dim S = F.Spielstand
                  Assert.True(F.Savefile_eingelesen)
                  Assert.Equal(1, S.int_XCOM_Version)
                  Assert.Equal("Sample campaign", S.Name_Save_Inner_String)
                  Assert.Equal(4237000, S.Geld_zur_Verfügung)
                  Assert.Equal({"Alpha Base", "Beta Base"}, S.basis.Select(Function(B) B.Name))
                  Dim Alpha = S.basis(0)
                  Assert.Equal({"John Doe", "Mary Major"}, Alpha.Soldaten.Select(Function(So) So.Name))
                  Assert.Equal(65, Alpha.Soldaten(0).Currentstats.firing)
                  Assert.Equal("STR_SKYRANGER", Alpha.Soldaten(0).Craft)
                  ' The rearming flags stay as the strings "true" and "false", not Booleans.
                  Assert.Equal({"true", "false"}, Alpha.Schiffe(1).craftweapons.Select(Function(W) W.rearming))
                  Assert.Equal(2, Alpha.Schiffe(0).craftitems.Length)
                  Assert.Equal("STR_TANK_CANNON", Alpha.Schiffe(0).craftvehicle(0).Type)
                  ' The soldier transfer has an empty ItemID and carries its soldier in Soldat,
                  ' while personnel transfers use their kind as the ID.
                  Assert.Equal({"STR_RIFLE", "", "engineers"}, Alpha.Transfers.Select(Function(T) T.ItemID))
                  Assert.Equal("Jane Roe", Alpha.Transfers(1).Soldat.Name)

                  ' The DataGridView indexer takes the column first, so these are rows 0 to 3 of
                  ' the first column; row 1 holds the funds.
                  Assert.Equal("Geoscape: 3. Apr 1999, 07:05", F.DataGrid_general(0, 0).Value)
                  Assert.Equal("4237000", F.DataGrid_general(0, 1).Value)
                  ' The file's "difficulty: 2" is shown as the third level, so the display numbers
                  ' levels from 1.
                  Assert.Equal("3. Veteran", F.DataGrid_general(0, 2).Value)
                  Assert.Equal("No", F.DataGrid_general(0, 3).Value)
                  Assert.Equal("4237000", Fenster.Enhanced.DataGrid_general(0, 1).Value)
                  Assert.True(F.TS_Save.Enabled And F.TS_SaveAs.Enabled And F.TS_Undo.Enabled And F.TS_EnhancedMode.Enabled And F.Button_cheaten.Enabled)
                  ' The option stays disabled after loading this Geoscape save.
                  Assert.False(F.CheckBox_Option_KillAllAliens.Enabled)

                  ' The edited copy is the file, with a rearming line put in for the weapon that has none
                  ' and the empty line after the file's last line break.
                  Dim Zeilen As List(Of String) = File.ReadAllLines(Datei).ToList
                  Zeilen.Add("")
                  ' The inserted line goes right after the weapon's type line. IndexOf needs the
                  ' exact indentation to match.
                  Zeilen.Insert(Zeilen.IndexOf("          - type: STR_CANNON_UC") + 1, "            rearming: false")
                  Assert.Equal(Zeilen, Fenster.Enhanced.DateiinhaltSavefileEditedEnhanced)
                  ' Both models must agree on the second soldier's rank.
                  Assert.Equal(Alpha.Soldaten(1).int_Rank, Fenster.Enhanced.SpielstandEnhanced.basis(0).Soldaten(1).int_Rank)
              End Sub)
    End Sub

    <Fact>
    Public Sub Oeffnen_xcom2_nimmt_die_Texte_der_zweiten_Version()
        AufUI(Sub()
                  ProgrammStarten()
                  Assert.Empty(Meldungen(Sub() Laden("xcom2.sav")))
                  Dim F = Fenster.Form1
                  Assert.Equal(2, F.Spielstand.int_XCOM_Version)
                  ' Version-2 saves switch the texts to the second game's wording.
                  Assert.Equal("Set all aquanautstats to", F.CheckBox_Option_Soldaten_trainieren.Text)
                  Assert.Equal("Aquanauts", Fenster.Enhanced.TabPage_Soldiers.Text)
                  Assert.Equal("Geoscape: 20. Feb 2040, 13:45 [IRONMAN]", F.DataGrid_general(0, 0).Value)
                  Assert.Equal("1. Beginner", F.DataGrid_general(0, 2).Value)
                  Assert.Equal("Yes", F.DataGrid_general(0, 3).Value)
              End Sub)
    End Sub

    <Fact>
    Public Sub Unbekannte_Version_und_fehlende_Datei_werden_gemeldet()
        AufUI(Sub()
                  ProgrammStarten()
                  Dim F = Fenster.Form1
                  Dim Gesehen = Meldungen(Sub() Laden("unknown.sav"))
                  ' Assert.Single fails unless exactly one message was shown, and it returns that
                  ' message.
                  Assert.Equal("Error: Can't determine XCOM version.", Assert.Single(Gesehen))
                  Assert.False(F.Savefile_eingelesen)
                  Assert.False(F.TS_Save.Enabled Or F.TS_SaveAs.Enabled Or F.TS_Undo.Enabled Or F.TS_EnhancedMode.Enabled Or F.Button_cheaten.Enabled)

                  Einstellungen.Path_Savefile = Path.Combine(NeuerOrdner(), "fehlt.sav")
                  Gesehen = Meldungen(Sub() F.Savefile_laden())
                  Assert.Equal("Error: File does not exist.", Assert.Single(Gesehen))
                  ' A missing file clears the stored path, which is why Reopen becomes disabled.
                  Assert.Equal("", Einstellungen.Path_Savefile)
                  Assert.False(F.TS_ReOpen.Enabled)
              End Sub)
    End Sub

    <Fact>
    Public Sub Speichern_schreibt_mit_Backup_und_meldet_fehlende_Aenderungen()
        AufUI(Sub()
                  ProgrammStarten()
                  Dim Datei As String = Laden("xcom1.sav")
                  Dim F = Fenster.Form1
                  ' Saving with nothing changed only informs the user and writes no backup.
                  Dim Gesehen = Meldungen(Sub() F.TS_Save.PerformClick())
                  Assert.Equal("Information: There are no changes to save.", Assert.Single(Gesehen))
                  Assert.False(File.Exists(Datei & ".bak"))

                  Dim Original As String = File.ReadAllText(Datei)
                  Dim Zeilen = Fenster.Enhanced.DateiinhaltSavefileEditedEnhanced
                  ' Editing the line list in place counts as a change for the next save.
                  Zeilen(Zeilen.IndexOf("difficulty: 2")) = "difficulty: 4"
                  Gesehen = Meldungen(Sub() F.TS_Save.PerformClick())
                  ' The message joins BackupErstellen's text, "Backup successfully created." plus
                  ' a line break, with the save result.
                  Assert.Equal("Save: Backup successfully created." & vbNewLine & "Save was successfully.", Assert.Single(Gesehen))
                  ' The backup holds the file exactly as it was before saving.
                  Assert.Equal(Original, File.ReadAllText(Datei & ".bak"))
                  Assert.Contains("difficulty: 4", File.ReadAllLines(Datei))
                  Assert.Equal(Zeilen, File.ReadAllLines(Datei))
              End Sub)
    End Sub

    <Fact>
    Public Sub Rueckgaengig_verwirft_jede_ungespeicherte_Aenderung()
        AufUI(Sub()
                  ProgrammStarten()
                  Laden("xcom1.sav")
                  Dim F = Fenster.Form1
                  ' ToList takes a separate snapshot, because the Enhanced list itself is edited
                  ' below.
                  Dim Vorher As List(Of String) = Fenster.Enhanced.DateiinhaltSavefileEditedEnhanced.ToList
                  Fenster.Enhanced.DateiinhaltSavefileEditedEnhanced(0) = "name: Anders"
                  Fenster.Enhanced.SpielstandEnhanced.Geld_zur_Verfügung = 1
                  Dim Gesehen = Meldungen(Sub() F.TS_Undo.PerformClick())
                  Assert.Equal("Information: Original condition was restored." & vbNewLine & "You can now save the contents of the original savegamefile.", Assert.Single(Gesehen))
                  ' Undo restores both the line list and the parsed model, so the funds return to
                  ' the loaded 4237000.
                  Assert.Equal(Vorher, Fenster.Enhanced.DateiinhaltSavefileEditedEnhanced)
                  Assert.Equal(4237000, Fenster.Enhanced.SpielstandEnhanced.Geld_zur_Verfügung)
              End Sub)
    End Sub

    <Fact>
    Public Sub Enhanced_Modus_oeffnet_zweimal_mit_dem_Baum_der_Basen()
        AufUI(Sub()
                  ProgrammStarten()
                  Laden("xcom1.sav")
                  Dim F = Fenster.Form1
                  ' Two passes check that the Enhanced window can be opened again after it closes.
                  ' The main window is hidden while Enhanced is open and shown again afterwards.
                  For Durchgang As Integer = 1 To 2
                      Dim Knoten As New List(Of String)
                      ImEnhanced(Sub()
                                     Dim E = Fenster.Enhanced
                                     Knoten.AddRange(E.TreeView1.Nodes.Cast(Of TreeNode).Select(Function(N) N.Text))
                                     ' Node 1 is Alpha Base, and its children are the category
                                     ' nodes.
                                     Knoten.AddRange(E.TreeView1.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(N) N.Text))
                                     Knoten.Add(E.TabControlBasisAuflistung.TabPages(0).Name)
                                     Assert.False(F.Visible)
                                 End Sub)
                      ' The expected list holds the top nodes, then Alpha Base's categories, then
                      ' the name of the first tab page.
                      Assert.Equal({"General", "Alpha Base", "Beta Base", "Soldiers", "Crafts", "Items", "Productions", "Researches", "Transfers", "Base facilities", "Personnel", "TabPage_general"}, Knoten)
                      Assert.True(F.Visible)
                  Next
              End Sub)
    End Sub

    <Fact>
    Public Sub Kampf_als_erster_Spielstand_nach_dem_Start()
        AufUI(Sub()
                  ProgrammStarten()
                  ' A new Form1, separate from Fenster.Form1, loads a battle save as its first
                  ' save. Using disposes of it even if an assertion fails.
                  Using F As New Form1
                      F.Show()
                      Spielstand("battle.sav")
                      Assert.Empty(Meldungen(Sub() F.Savefile_laden()))
                      Assert.True(F.Savefile_eingelesen And F.Spielstand.Battlescape)
                      ' Battle saves show the mission and turn instead of the Geoscape date.
                      Assert.Equal("Battlescape: UFO Crash Recovery, Turn 3", F.DataGrid_general(0, 0).Value)
                      F.Close()
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub Oeffnen_nimmt_den_Pfad_mit_Grossbuchstaben_wie_gewaehlt()
        AufUI(Sub()
                  ProgrammStarten()
                  Dim Datei As String = Path.Combine(NeuerOrdner(), "Saves", "Kilo.sav")
                  Directory.CreateDirectory(Path.GetDirectoryName(Datei))
                  File.Copy(Path.Combine(Stubs, "saves", "xcom1.sav"), Datei)
                  ' Eingaben supplies the chosen file to the open dialog. The stored path must
                  ' keep the folder's and file's capitals exactly.
                  Meldungen(Sub() Fenster.Form1.TS_Open.PerformClick(), Eingaben:={Datei})
                  Assert.Equal(Datei, Einstellungen.Path_Savefile)
                  Assert.True(Fenster.Form1.Savefile_eingelesen)
              End Sub)
    End Sub
End Class
