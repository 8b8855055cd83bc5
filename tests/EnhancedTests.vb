''' <summary>
''' Tests of the Enhanced window. Each test loads a stub save, picks tree nodes by key through
''' Wählen and sets controls, then checks the edited lines in Zeilen and the matching values in
''' SpielstandEnhanced. MitXcom1 fixes the order: start the program, optionally rewrite the save
''' file, load it through Form1, then open Enhanced. EnhancedMenueTests checks Save and Save as in
''' the three display-name modes. FensterMenueTests opens Changelog and Info from both windows,
''' closing them with a timer, and checks that Quit in Enhanced ends the program.
''' </summary>
Public Class EnhancedTests

    ''' <summary>
    ''' Loads a fresh xcom1.sav, its text first changed by Ändern where given, and runs Aktion in
    ''' the open Enhanced window.
    ''' </summary>
    Private Shared Sub MitXcom1(ByVal Aktion As Action, Optional ByVal Name As String = "xcom1.sav", Optional ByVal Ändern As Func(Of String, String) = Nothing)
        AufUI(Sub()
                  ProgrammStarten()
                  Dim Datei As String = Spielstand(Name)
                  ' The rewrite happens after Spielstand and before Savefile_laden, so the loader
                  ' reads the changed text.
                  If Ändern IsNot Nothing Then File.WriteAllText(Datei, Ändern(File.ReadAllText(Datei)))
                  Fenster.Form1.Savefile_laden()
                  ImEnhanced(Aktion)
              End Sub)
    End Sub

    ''' <summary>
    ''' E and Alpha are read anew on each access, so they always follow the current window and the
    ''' first base of the save loaded last.
    ''' </summary>
    Private Shared ReadOnly Property E As Enhanced
        Get
            Return Fenster.Enhanced
        End Get
    End Property

    Private Shared ReadOnly Property Alpha As Klasse_Spielstand.Klasse_Basis
        Get
            ' basis(0) is the first base; node keys starting with "0-" select its entries.
            Return E.SpielstandEnhanced.basis(0)
        End Get
    End Property

    <Fact>
    Public Sub Baum_Fortschritt_und_Tab_je_Knoten()
        MitXcom1(Sub()
                     ' After loading, the progress bar stands at its maximum.
                     Assert.Equal(E.CustomProgressbar1.MaxValue, E.CustomProgressbar1.Value)
                     Dim Seiten As New List(Of String)
                     ' Keys are built from the base index, the kind and the entry index.
                     ' "0-Wissenschaftler:" has no index, "1" is a base node and "Allgemein" is
                     ' the general node; the last two both lead to the general tab.
                     For Each Knoten As String In {"0-Soldat:1", "0-Schiff:0", "0-Item:2", "0-Produktion:0", "0-Forschungsprojekt:0", "0-Transfer:1", "0-Gebäude:3", "0-Wissenschaftler:", "1", "Allgemein"}
                         Wählen(Knoten)
                         ' After each choice, the tab that belongs to the node is moved to index
                         ' 0.
                         Seiten.Add(E.TabControlBasisAuflistung.TabPages(0).Name)
                     Next
                     Assert.Equal({"TabPage_Soldiers", "TabPage_crafts", "TabPage_items", "TabPage_productions", "TabPage_Research", "TabPage_transfers", "TabPage_buildings", "TabPage_Personal", "TabPage_general", "TabPage_general"}, Seiten)
                     ' Node texts come from the save; the second craft is shown as its type with
                     ' its number, "Interceptor(1)".
                     Assert.Equal({"Mary Major", "Interceptor(1)", "Rifle Clip", "Jane Roe", "Scientists"},
                                  {"0-Soldat:1", "0-Schiff:1", "0-Item:2", "0-Transfer:1", "0-Wissenschaftler:"}.Select(Function(N) E.TreeView1.Nodes.Find(N, True).First.Text))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Baum_der_zweiten_Version_nennt_Aquanauten_und_U_Boote()
        MitXcom1(Sub()
                     ' With xcom2.sav, the second top node lists aquanauts, subs, facilities and
                     ' personnel under the second game's names.
                     Assert.Equal({"Aquanauts", "FLYING SUB", "Base facilities", "Personnel"}, E.TreeView1.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(N) N.Text))
                     Wählen("0-Soldat:0")
                     ' The armor list holds only the second game's armors.
                     Assert.Equal({"NONE", "PLASTIC AQUA ARMOR"}, E.ComboBoxSoldierArmor.Items.Cast(Of String))
                     Assert.NotNull(E.PictureBox_Soldier.Image)
                 End Sub, "xcom2.sav")
    End Sub

    <Fact>
    Public Sub Allgemein_Geld_Schwierigkeit_Ironman_und_Warnung()
        MitXcom1(Sub()
                     Wählen("Allgemein")
                     ' 4237000 is the money held in the stub save.
                     Assert.Equal(4237000D, E.CustomUpDownGeneralMoney.Value)
                     ' Keeps the start line of the first soldier, to show later that turning on
                     ' Ironman inserts one line above it.
                     Dim SoldatVorher As Integer = Alpha.Soldaten(0).ZeileSoldatenBeginn
                     E.CustomUpDownGeneralMoney.Value = 5000000
                     ' The level box counts from 1, so 4 is stored as "difficulty: 3".
                     E.CustomUpDownGeneralLevelSelect.Value = 4
                     E.CheckBox_General_Option_SetWarning.Checked = True
                     E.CheckBox_General_Option_IronMan.Checked = True
                     Assert.Equal({"ironman: true", "---"}, Zeilen.Skip(14).Take(2))
                     Assert.Contains("  - 5000000", Zeilen)
                     Assert.Contains("difficulty: 3", Zeilen)
                     Assert.Contains("warned: true", Zeilen)
                     ' The inserted line shifts every later start line by one, and the stored line
                     ' numbers follow.
                     Assert.Equal(SoldatVorher + 1, Alpha.Soldaten(0).ZeileSoldatenBeginn)
                     Assert.Equal({5000000, 3}, {E.SpielstandEnhanced.Geld_zur_Verfügung, E.SpielstandEnhanced.Schwierigkeitsgrad_int})
                     E.CheckBox_General_Option_IronMan.Checked = False
                     ' Switching Ironman off rewrites the same line as false instead of removing
                     ' it.
                     Assert.Equal("ironman: false", Zeilen(14))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Soldat_Name_Rang_Geschlecht_Aussehen_Ruestung_Werte_und_Bild()
        MitXcom1(Sub()
                     Wählen("0-Soldat:0")
                     ' Start of the first soldier's block; the edits are searched for in the next
                     ' 44 lines.
                     Dim Start As Integer = Alpha.Soldaten(0).ZeileSoldatenBeginn
                     Assert.Equal("John Doe", E.TextBoxSoldierName.Text)
                     Assert.NotNull(E.PictureBox_Soldier.Image)
                     E.TextBoxSoldierName.Text = "John Smith"
                     ' Renaming updates the selected tree node at once.
                     Assert.Equal("John Smith", E.TreeView1.SelectedNode.Text)
                     E.ComboBox_SoldierRang.SelectedIndex = 3
                     E.ComboBox_SoldierGender.SelectedIndex = 1
                     E.ComboBoxSoldierLook.SelectedIndex = 0
                     ' The armor is chosen by its shown name and written as its STR_ id.
                     E.ComboBoxSoldierArmor.SelectedItem = "POWER SUIT"
                     ' Health and TU go into the current stats, one indent level deeper than name
                     ' or rank.
                     E.CustomUpDownSoldierGesundheit.Value = 70
                     E.CustomUpDownSoldierZeiteinheiten.Value = 80
                     E.CustomUpDownSoldierMissions.Value = 5
                     E.CustomUpDownSoldierAbschüsse.Value = 7
                     Dim Soldat As List(Of String) = Zeilen.Skip(Start).Take(44).ToList
                     For Each Zeile As String In {"        name: John Smith", "        rank: 3", "        gender: 1", "        look: 0", "        armor: STR_POWER_SUIT_UC", "          health: 70", "          tu: 80", "        missions: 5", "        kills: 7"}
                         Assert.Contains(Zeile, Soldat)
                     Next
                     ' The initial stats stay as they were.
                     Assert.Equal("          health: 40", Zeilen(Alpha.Soldaten(0).ZeileInitialStats + 3))
                     Dim S = Alpha.Soldaten(0)
                     Assert.Equal({"John Smith", "STR_POWER_SUIT_UC"}, {S.Name, S.Armor})
                     ' Current health 70 and initial health 40 are stored apart. Rank, gender,
                     ' look, missions and kills are stored as the numbers written to the lines.
                     Assert.Equal({3, 1, 0, 70, 40, 80, 5, 7}, {S.int_Rank, S.int_Gender, S.Look, S.Currentstats.health, S.Initialstats.health, S.Currentstats.tu, S.Missions, S.Kills})
                     ' A power suit of the first game has one picture for all.
                     Assert.NotNull(E.PictureBox_Soldier.Image)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Nicht_gefundene_Zeile_setzt_das_Feld_zurueck()
        MitXcom1(Sub()
                     Wählen("0-Soldat:1")
                     ' Finds the second soldier's bravery line, searching from the start of its
                     ' current stats.
                     Dim Index As Integer = Zeilen.IndexOf("          bravery: 20", Alpha.Soldaten(1).ZeileCurrentStats)
                     ' Changing the line behind the window's back makes the expected "bravery: 20"
                     ' line impossible to find.
                     Zeilen(Index) = "          bravery: 21"
                     ' The write then fails: one error message appears, the box falls back to 20,
                     ' and neither the line nor the stored value changes.
                     Dim Gesehen = Meldungen(Sub() E.CustomUpDownSoldierMut.Value = 50)
                     Assert.Equal("Error: Line could not be determined.", Assert.Single(Gesehen))
                     Assert.Equal(20D, E.CustomUpDownSoldierMut.Value)
                     Assert.Equal("          bravery: 21", Zeilen(Index))
                     Assert.Equal(20, Alpha.Soldaten(1).Currentstats.bravery)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Flugzeug_Treibstoff_Schaden_Waffen_und_Status()
        MitXcom1(Sub()
                     Wählen("0-Schiff:1")
                     Dim Start As Integer = Alpha.Schiffe(1).ZeileCraftBeginn
                     ' The stub craft is damaged, so its status reads Repairs.
                     Assert.Equal("Repairs", E.LabelCraftStatusStatus.Text)
                     ' The weapon box lists the craft weapons, and Stingray is the current first
                     ' weapon.
                     Assert.Equal({"Stingray", "CANNON", "Avalanche"}, E.ComboBoxCraftCraftweapon1.Items.Cast(Of String))
                     Assert.Equal("Stingray", E.ComboBoxCraftCraftweapon1.SelectedItem)
                     ' With damage at 0 the status moves to Rearming; once both weapons report
                     ' "rearming: false" it moves to Refuelling.
                     E.CustomUpDownCraftDamage.Value = 0
                     Assert.Equal("Rearming", E.LabelCraftStatusStatus.Text)
                     E.CustomUpDownCraftFuel.Value = 900
                     ' The second weapon becomes an Avalanche, filled to its 3 shots.
                     E.ComboBoxCraftCraftweapon2.SelectedItem = "Avalanche"
                     E.CustomUpDownCraftAmmo1.Value = 6
                     Assert.Equal("Refuelling", E.LabelCraftStatusStatus.Text)
                     ' Skip(Start + 2).Take(9) covers fuel, damage and both weapons; lines without
                     ' ": ", such as section headers, are filtered out.
                     Assert.Equal({"        fuel: 900", "        damage: 0", "          - type: STR_STINGRAY", "            rearming: false", "            ammo: 6", "          - type: STR_AVALANCHE", "            rearming: false", "            ammo: 3"},
                                  Zeilen.Skip(Start + 2).Take(9).Where(Function(Z) Z.Contains(": ")))
                     Dim W = Alpha.Schiffe(1).craftweapons
                     ' The new second weapon is stored with its type, 3 shots and rearming false.
                     Assert.Equal({"STR_AVALANCHE", "3", "false"}, {W(1).Type, W(1).Ammo.ToString, W(1).rearming})
                 End Sub)
    End Sub
    <Fact>
    Public Sub Lager_Forschung_und_Personal_nehmen_freie_Wissenschaftler_mit()
        MitXcom1(Sub()
                     Wählen("0-Item:1")
                     ' Feld looks controls up by name; item 1 is the rifle, and its count goes
                     ' into the line at the item's start.
                     Feld(Of CustomUpDown)("CustomUpDownItemsStored").Value = 12
                     Assert.Equal("      STR_RIFLE: 12", Zeilen(Alpha.Items(1).ZeileItemBeginn))
                     Assert.Equal(12, Alpha.Items(1).Anzahl)

                     ' 5 assigned and 10 free scientists: at most 15, and the free ones move with it.
                     Wählen("0-Forschungsprojekt:0")
                     ' The assigned box allows 15: the 5 already assigned plus the 10 free
                     ' scientists.
                     Assert.Equal({15D, 399D}, {E.CustomUpDownResearchAssigend.Maximum, E.CustomUpDownResearchSpent.Maximum})
                     ' Going from 5 to 8 takes 3 free scientists, so 10 - 3 = 7 remain in the
                     ' base's scientists line.
                     E.CustomUpDownResearchAssigend.Value = 8
                     E.CustomUpDownResearchSpent.Value = 250
                     Dim Start As Integer = Alpha.Forschungsprojekte(0).ZeileForschungsBeginn
                     Assert.Equal({"        assigned: 8", "        spent: 250"}, Zeilen.Skip(Start + 1).Take(2))
                     Assert.Equal("    scientists: 7", Zeilen(Alpha.ForscherZeilenIndex))
                     Assert.Equal({8, 250, 7}, {Alpha.Forschungsprojekte(0).Assigned, Alpha.Forschungsprojekte(0).Spent, Alpha.Forscher})

                     ' Free engineers: 33 free places on top of the 40 there are.
                     Wählen("0-Ingenieure:")
                     Dim Personal = Feld(Of CustomUpDown)("CustomUpDown_Personal")
                     ' The engineer box starts at the 40 engineers present and allows 40 + 33 =
                     ' 73.
                     Assert.Equal({73D, 40D}, {Personal.Maximum, Personal.Value})
                     ' Adding 5 engineers uses 5 free places, leaving 33 - 5 = 28 in Wohnraum.
                     Personal.Value = 45
                     Assert.Equal("    engineers: 45", Zeilen(Alpha.IngenieureZeilenIndex))
                     Assert.Equal({45, 28}, {Alpha.Ingenieure, Alpha.Wohnraum})
                 End Sub)
    End Sub

    <Fact>
    Public Sub Produktion_Ingenieure_Menge_Zeit_Endlos_Verkauf_und_Restzeit()
        MitXcom1(Sub()
                     Wählen("0-Produktion:0")
                     ' Time 100, 150 spent: at least 2 units, spent between 100 and 199.
                     Assert.Equal({2D, 100D, 199D}, {E.CustomUpDownProductionsAmount.Minimum, E.CustomUpDownProductionSpent.Minimum, E.CustomUpDownProductionSpent.Maximum})
                     ' 300 - 150 = 150 hours of work for 5 engineers: 30 hours, one day and 6 hours.
                     Assert.Equal("1 / 6", E.TextBoxProductions_Remaining.Text)
                     ' Going from 5 to 10 assigned takes 5 free engineers, leaving 40 - 5 = 35.
                     E.CustomUpDownProductionAssigned.Value = 10
                     E.CustomUpDownProductionsAmount.Value = 4
                     ' 190 lies inside the allowed range of 100 to 199.
                     E.CustomUpDownProductionSpent.Value = 190
                     E.CheckBoxProductionsInfinite.Checked = True
                     E.CheckBoxProductionsSell.Checked = True
                     Dim Start As Integer = Alpha.Produktionen(0).ZeileProduktionsBeginn
                     ' The five fields follow the production's start line in this order: assigned,
                     ' spent, amount, infinite, sell.
                     Assert.Equal({"        assigned: 10", "        spent: 190", "        amount: 4", "        infinite: true", "        sell: true"}, Zeilen.Skip(Start + 1).Take(5))
                     Assert.Equal("    engineers: 35", Zeilen(Alpha.IngenieureZeilenIndex))
                     Dim P = Alpha.Produktionen(0)
                     Assert.Equal({"10", "190", "4", "true", "true", "35"}, {P.Assigned.ToString, P.Spent.ToString, P.Amount.ToString, P.Infinite, P.Sell, Alpha.Ingenieure.ToString})
                     ' 400 - 190 = 210 hours for 10 engineers: 21 hours.
                     Assert.Equal("0 / 21", E.TextBoxProductions_Remaining.Text)
                     ' With no free engineers left the production still keeps its own 10.
                     Wählen("0-Ingenieure:")
                     ' Sets the free engineers to 0 before the production is selected again.
                     Feld(Of CustomUpDown)("CustomUpDown_Personal").Value = 0
                     Wählen("0-Produktion:0")
                     ' The maximum is then 10 own engineers plus 0 free, so 10.
                     Assert.Equal({10D, 10D}, {E.CustomUpDownProductionAssigned.Maximum, E.CustomUpDownProductionAssigned.Value})
                 End Sub)
    End Sub

    <Fact>
    Public Sub Produktion_deren_Zeit_den_ganzen_Auftrag_deckt_wird_auf_Ja_berichtigt()
        MitXcom1(Sub()
                     ' The save says spent 320, while 3 units of 100 hours need only 300.
                     ' Answering No to the correction leaves the entry locked, with the tabs
                     ' disabled and the spent box allowing 320.
                     Dim Gesehen = Meldungen(Sub() Wählen("0-Produktion:0"), DialogResult.No)
                     Assert.StartsWith("Error: The selected production contains invalid data", Assert.Single(Gesehen))
                     Assert.False(E.TabControlBasisAuflistung.Enabled)
                     Assert.Equal(320D, E.CustomUpDownProductionSpent.Maximum)
                     ' Another node is selected first, so that choosing the production again asks
                     ' anew.
                     Wählen("0-Item:0")
                     ' Answering Yes corrects spent to 299, the last hour of the third unit, so
                     ' the range becomes 200 to 299.
                     Meldungen(Sub() Wählen("0-Produktion:0"), DialogResult.Yes)
                     Assert.True(E.TabControlBasisAuflistung.Enabled)
                     Assert.Equal(299, Alpha.Produktionen(0).Spent)
                     Assert.Equal({200D, 299D, 299D}, {E.CustomUpDownProductionSpent.Minimum, E.CustomUpDownProductionSpent.Maximum, E.CustomUpDownProductionSpent.Value})
                 End Sub, Ändern:=Function(Text) Text.Replace("        spent: 150", "        spent: 320"))
    End Sub

    <Fact>
    Public Sub Spielstand_ohne_Basen_oeffnet_mit_leerem_Baum_und_nimmt_Ironman()
        AufUI(Sub()
                  ProgrammStarten()
                  ' A tree and a general tab filled from another save come first.
                  Laden("xcom1.sav")
                  ' The first load fills the tree, so the test can show that it is emptied later.
                  ImEnhanced(Sub() Assert.NotEqual(0, E.TreeView1.Nodes.Count))
                  Dim Datei As String = Spielstand("xcom1.sav")
                  Dim Text As String = File.ReadAllText(Datei).Replace("difficulty: 2", "difficulty: 4")
                  ' Removes everything from "bases:" up to, but not including, "ufos:".
                  File.WriteAllText(Datei, Text.Remove(Text.IndexOf("bases:"), Text.IndexOf("ufos:") - Text.IndexOf("bases:")))
                  ' Reloads into Form1; the Enhanced window is then opened through Form1's menu.
                  Fenster.Form1.Savefile_laden()
                  ImDialog(Function() E, Sub() Fenster.Form1.TS_EnhancedMode.PerformClick(),
                           Sub()
                               ' With no bases the tree is empty, and difficulty 4 shows as level
                               ' 5 because the box counts from 1.
                               Assert.Equal({0D, 5D}, {E.TreeView1.Nodes.Count, E.CustomUpDownGeneralLevelSelect.Value})
                               ' Ironman can be set without any message even though no base lines
                               ' exist.
                               Assert.Empty(Meldungen(Sub() E.CheckBox_General_Option_IronMan.Checked = True))
                               Assert.Contains("ironman: true", Zeilen)
                           End Sub)
              End Sub)
    End Sub

    <Fact>
    Public Sub Produktion_ohne_Regel_bleibt_mit_ihren_Werten_gesperrt()
        MitXcom1(Sub()
                     ' The item is replaced by one with no production rule, so choosing the
                     ' production shows exactly one Unexpected Error.
                     Assert.StartsWith("Unexpected Error: ", Assert.Single(Meldungen(Sub() Wählen("0-Produktion:0"))))
                     Assert.False(E.TabControlBasisAuflistung.Enabled)
                     ' The tabs stay disabled, yet the boxes still show the entry's 5 engineers
                     ' and 150 hours.
                     Assert.Equal({5D, 150D}, {E.CustomUpDownProductionAssigned.Value, E.CustomUpDownProductionSpent.Value})
                 End Sub, Ändern:=Function(Text) Text.Replace("item: STR_MOTION_SCANNER", "item: STR_PLASMA_THING"))
    End Sub

    <Fact>
    Public Sub Transfers_Menge_in_Grenzen_und_Lieferzeit_Gebaeude_Bauzeit()
        MitXcom1(Sub()
                     ' Both boxes are fetched by name before any node is chosen; the same controls
                     ' serve every transfer.
                     Dim Menge = Feld(Of CustomUpDown)("CustomUpDown_transfersQuantity")
                     Dim Zeit = Feld(Of CustomUpDown)("CustomUpDownTransfersDeliveryTime")
                     Wählen("0-Transfer:0")
                     ' An item transfer allows up to 999 units.
                     Assert.Equal({999D, 5D, 24D}, {Menge.Maximum, Menge.Value, Zeit.Value})
                     Menge.Value = 7
                     Zeit.Value = 2
                     Dim Start As Integer = Alpha.Transfers(0).TransferZeilenBeginn
                     ' The first three lines of the transfer block are hours, item id and
                     ' quantity.
                     Assert.Equal({"      - hours: 2", "        itemId: STR_RIFLE", "        itemQty: 7"}, Zeilen.Skip(Start).Take(3))
                     Assert.Equal({7, 2}, {Alpha.Transfers(0).ItemQty, Alpha.Transfers(0).hours})
                     Wählen("0-Transfer:1")
                     ' This transfer allows only 1, the amount it already has.
                     Assert.Equal({1D, 1D}, {Menge.Maximum, Menge.Value})
                     ' Engineers: 33 free places plus these 5.
                     Wählen("0-Transfer:2")
                     Assert.Equal(38D, Menge.Maximum)
                     ' Going from 5 to 8 engineers uses 3 free places, leaving 33 - 3 = 30.
                     Menge.Value = 8
                     ' For personnel, the quantity sits on the line after hours and is keyed by
                     ' the kind, here engineers.
                     Assert.Equal("        engineers: 8", Zeilen(Alpha.Transfers(2).TransferZeilenBeginn + 1))
                     Assert.Equal({8, 30}, {Alpha.Transfers(2).ItemQty, Alpha.Wohnraum})

                     Wählen("0-Gebäude:3")
                     Dim Bauzeit = Feld(Of CustomUpDown)("CustomUpDown_Gebäude_Buildtime")
                     ' Building 3 allows a build time of up to 10.
                     Assert.Equal(10D, Bauzeit.Maximum)
                     Bauzeit.Value = 4
                     ' The build time is the fourth line of the building's block.
                     Assert.Equal("        buildTime: 4", Zeilen(Alpha.Gebäude(3).Zeilenbeginn + 3))
                     Assert.Equal(4, Alpha.Gebäude(3).Buildtime)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Transfers_und_Personal_nach_einer_eingefuegten_Zeile()
        MitXcom1(Sub()
                     ' A copy of the lines from before the insertion, used to compute the expected
                     ' indexes.
                     Dim Vorher As List(Of String) = Zeilen.ToList
                     Wählen("Allgemein")
                     ' Ironman inserts one line near the top, so every later line moves down by
                     ' one.
                     E.CheckBox_General_Option_IronMan.Checked = True
                     ' The transfer and the second base's scientists must be found at their
                     ' shifted places without any error.
                     Assert.Empty(Meldungen(Sub()
                                                Wählen("0-Transfer:0")
                                                Feld(Of CustomUpDown)("CustomUpDown_transfersQuantity").Value = 7
                                                Wählen("1-Wissenschaftler:")
                                                Feld(Of CustomUpDown)("CustomUpDown_Personal").Value = 6
                                            End Sub))
                     ' The quantity line is expected one below its old place.
                     Assert.Equal("        itemQty: 7", Zeilen(Vorher.IndexOf("        itemQty: 5") + 1))
                     ' LastIndexOf picks the second base's line, the later of the two "scientists:
                     ' 5" lines.
                     Assert.Equal("    scientists: 6", Zeilen(Vorher.LastIndexOf("    scientists: 5") + 1))
                 End Sub)
    End Sub
End Class


Public Class EnhancedMenueTests
    <Fact>
    Public Sub Speichern_und_Speichern_unter_mit_Anzeigenamen()
        AufUI(Sub()
                  ProgrammStarten()
                  ' Laden returns the path of the loaded save file.
                  Dim Datei As String = Laden("xcom1.sav")
                  ImEnhanced(Sub()
                                 Dim E = Fenster.Enhanced
                                 Wählen("Allgemein")
                                 ' Level 5 is written as "difficulty: 4".
                                 E.CustomUpDownGeneralLevelSelect.Value = 5
                                 ' With CreateBackup on by default, Save writes a .bak beside the
                                 ' file and reports both steps in one message.
                                 Assert.Equal("Save: Backup successfully created." & vbNewLine & "Save was successfully.", Assert.Single(Meldungen(Sub() E.TS_Save.PerformClick())))
                                 Assert.Contains("difficulty: 4", File.ReadAllLines(Datei))
                                 Assert.True(File.Exists(Datei & ".bak"))

                                 ' Each display-name mode is tried with a fresh target file.
                                 For Each Art In {"Nicht", "Automatisch", "Manuell"}
                                     Einstellungen.ChangeDisplayedName = Art
                                     Dim Ziel As String = Path.Combine(NeuerOrdner(), "kopie.sav")
                                     ' The dialog's file name is preset, so Automatisch can name
                                     ' the save after it.
                                     Fenster.Form1.SaveFileDialog1.FileName = Ziel
                                     ' Eingaben answers the file dialog with Ziel and the name
                                     ' prompt with "Eigener Name"; only Manuell uses the prompt.
                                     Dim Gesehen = Meldungen(Sub() E.TS_SaveAs.PerformClick(), Eingaben:={Ziel, "Eigener Name"})
                                     Assert.Equal("Save as...: Save as... was successfully.", Gesehen.Last)
                                     ' The display name is the file's second line.
                                     Dim Name As String = File.ReadAllLines(Ziel)(1)
                                     ' Nicht keeps the campaign name, Automatisch takes the file
                                     ' name without its extension, and Manuell takes the typed
                                     ' name.
                                     Assert.Equal(If(Art = "Nicht", "name: Sample campaign", If(Art = "Automatisch", "name: kopie", "name: Eigener Name")), Name)
                                     ' The loaded savegame keeps its own name.
                                     Assert.Equal("name: Sample campaign", Zeilen(1))
                                 Next
                             End Sub)
              End Sub)
    End Sub
End Class

Public Class FensterMenueTests
    ''' <summary>
    ''' Runs Aktion and closes each window of ours that it shows as a dialog; gives back their titles.
    ''' </summary>
    Private Shared Function Schliessen(ByVal Aktion As Action, ParamArray Fenstertypen() As Type) As List(Of String)
        Dim Gesehen As New List(Of String)
        ' A Forms timer ticks while ShowDialog runs its own message loop, so it can close a modal
        ' dialog that Aktion is waiting on.
        Using Uhr As New Timer With {.Interval = 50}
            AddHandler Uhr.Tick, Sub()
                                     ' ToList takes a copy first, because closing a form changes
                                     ' Application.OpenForms during the loop.
                                     For Each Dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(D) D.Visible AndAlso Fenstertypen.Contains(D.GetType)).ToList()
                                         ' Each entry is the title, a colon, and the texts of the
                                         ' visible controls other than picture boxes.
                                         Gesehen.Add(Dialog.Text & ": " & String.Join(" ", Dialog.Controls.Cast(Of Control).Where(Function(C) C.Visible AndAlso TypeOf C IsNot PictureBox).Select(Function(C) C.Text)))
                                         Dialog.Close()
                                     Next
                                 End Sub
            Uhr.Start()
            ' Aktion runs with the timer started; leaving Using disposes the timer, so it does not
            ' close any later windows.
            Aktion()
        End Using
        Return Gesehen
    End Function

    <Fact>
    Public Sub Changelog_und_Info_aus_beiden_Fenstern_die_danach_wiederkommen()
        AufUI(Sub()
                  ProgrammStarten()
                  Laden("xcom1.sav")
                  Dim F = Fenster.Form1
                  Dim Gesehen = Schliessen(Sub()
                                               F.TS_Changelog.PerformClick()
                                               F.TS_About.PerformClick()
                                           End Sub, GetType(Changelog), GetType(Info))
                  ' Changelog is seen first and Info second, in the order of the clicks.
                  Assert.StartsWith("Changelog: Version 1.0.0", Gesehen(0))
                  Assert.Contains("Version 1.0.0", Gesehen(1))
                  Assert.Contains("He who makes a beast of himself", Gesehen(1))
                  ImEnhanced(Sub()
                                 Dim E = Fenster.Enhanced
                                 Gesehen = Schliessen(Sub()
                                                          E.TS_Changelog.PerformClick()
                                                          ' Opening either dialog from Enhanced leaves
                                                          ' Enhanced visible.
                                                          Assert.True(E.Visible)
                                                          E.TS_About.PerformClick()
                                                          Assert.True(E.Visible)
                                                      End Sub, GetType(Changelog), GetType(Info))
                                 Assert.Equal(2, Gesehen.Count)
                             End Sub)
              End Sub)
    End Sub

    <Fact>
    Public Sub Beenden_im_Enhanced_Fenster_schliesst_das_Programm()
        AufUI(Sub()
                  ProgrammStarten()
                  Laden("xcom1.sav")
                  Dim F = Fenster.Form1
                  ImEnhanced(Sub() Fenster.Enhanced.TS_Quit.PerformClick())
                  ' DoEvents lets pending messages be handled, so Form1's closing has taken effect
                  ' before the checks.
                  Application.DoEvents()
                  ' Quit sets Beenden, and Form1 ends up hidden and disposed.
                  Assert.True(Fenster.Enhanced.Beenden)
                  Assert.False(F.Visible)
                  Assert.True(F.IsDisposed)
                  ' The next test starts the program anew.
                  Fenster.Enhanced.Dispose()
              End Sub)
    End Sub
End Class
