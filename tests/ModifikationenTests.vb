Public Class ModifikationenTests

    ''' <summary>
    ''' Checks exactly the given options, applies them and gives back the messages shown.
    ''' </summary>
    Private Shared Function Anwenden(ParamArray Optionen() As CheckBox) As List(Of String)
        For Each Kasten As CheckBox In Fenster.Form1.GroupBox_Modifications.Controls.OfType(Of CheckBox)()
            Kasten.Checked = Optionen.Contains(Kasten)
        Next
        Return Meldungen(Sub() Fenster.Form1.Button_cheaten.PerformClick())
    End Function

    ''' <summary>
    ''' The lines that differ between two equally long line lists, as "line: text" of the new one.
    ''' </summary>
    Private Shared Function Unterschiede(ByVal Vorher As List(Of String), ByVal Nachher As List(Of String)) As List(Of String)
        Assert.Equal(Vorher.Count, Nachher.Count)
        Return Enumerable.Range(0, Vorher.Count).Where(Function(I) Vorher(I) <> Nachher(I)).Select(Function(I) I & ": " & Nachher(I).Trim).ToList
    End Function

    Private Const Fertig As String = "Information: Changes applied!"

    <Fact>
    Public Sub Allgemeine_Optionen_aendern_ihre_Zeilen_und_Ironman_wird_eingefuegt()
        AufUI(Sub()
                  ProgrammStarten()
                  Laden("xcom1.sav")
                  Dim F = Fenster.Form1
                  Dim S = Fenster.Enhanced.SpielstandEnhanced
                  Dim Vorher As List(Of String) = Zeilen.ToList
                  Dim SoldatVorher As Integer = S.basis(0).Soldaten(0).ZeileSoldatenBeginn
                  F.CustomUpDown_Option_Geld.Value = 12345678
                  F.CustomUpDown_Option_Schwierigkeit.Value = 5
                  Assert.Equal(Fertig, Assert.Single(Anwenden(F.CheckBox_Option_Geld, F.CheckBox_Option_Schwierigkeit, F.CheckBox_Option_SetClock, F.CheckBox_Option_Warnung_vom_Rat_zurücksetzen)))
                  Assert.Equal({"6: minute: 30", "7: hour: 23", "15: difficulty: 4", "20: - 12345678"}, Unterschiede(Vorher, Zeilen))
                  Assert.Equal({12345678, 4, 23, 30}, {S.Geld_zur_Verfügung, S.Schwierigkeitsgrad_int, S.int_Zeit_Hour, S.int_Zeit_Minute})
                  Assert.True(F.TS_Undo.Enabled)

                  ' Without an ironman line one is put in before "---", and later line indexes move.
                  Anwenden(F.Checkbox_option_IronmanStatus_wechseln)
                  Assert.Equal("ironman: true", Zeilen(14))
                  Assert.Equal("---", Zeilen(15))
                  Assert.True(S.Ironman)
                  Assert.Equal(SoldatVorher + 1, S.basis(0).Soldaten(0).ZeileSoldatenBeginn)
                  Anwenden(F.Checkbox_option_IronmanStatus_wechseln)
                  Assert.Equal("ironman: false", Zeilen(14))
              End Sub)
    End Sub

    <Fact>
    Public Sub Flugzeuge_werden_repariert_betankt_und_bewaffnet()
        AufUI(Sub()
                  ProgrammStarten()
                  Laden("xcom1.sav")
                  Dim Vorher As List(Of String) = Zeilen.ToList
                  Assert.Equal(Fertig, Assert.Single(Anwenden(Fenster.Form1.CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen)))
                  Dim Schiffe = Fenster.Enhanced.SpielstandEnhanced.basis(0).Schiffe
                  Assert.Equal({"fuel: 1500", "fuel: 1000", "damage: 0", "rearming: false", "ammo: 6", "ammo: 200"}, Unterschiede(Vorher, Zeilen).Select(Function(U) U.Substring(U.IndexOf(" ") + 1)))
                  Assert.Equal({1500, 1000, 0, 6, 200}, {Schiffe(0).Fuel, Schiffe(1).Fuel, Schiffe(1).Damage, Schiffe(1).craftweapons(0).Ammo, Schiffe(1).craftweapons(1).Ammo})
                  Assert.Equal("false", Schiffe(1).craftweapons(0).rearming)
              End Sub)
    End Sub

    <Fact>
    Public Sub Forschung_Produktion_Transfers_und_Gebaeude_werden_beschleunigt()
        AufUI(Sub()
                  ProgrammStarten()
                  Laden("xcom1.sav")
                  Dim F = Fenster.Form1
                  Dim Vorher As List(Of String) = Zeilen.ToList
                  Anwenden(F.CheckBox_Option_Forschung_beschleunigen, F.CheckBox_Option_SpeedUpNextProduction, F.CheckBox_Option_TransfersUndEinkäufebeschleunigen, F.CheckBox_Option_GebäudeFertigstellen)
                  ' Production: time 100, 150 spent of 3 units, so the second unit ends at 199.
                  Assert.Equal({"buildTime: 0", "spent: 399", "spent: 199", "- hours: 1", "- hours: 1", "- hours: 1"}, Unterschiede(Vorher, Zeilen).Select(Function(U) U.Substring(U.IndexOf(" ") + 1)))
                  Dim Alpha = Fenster.Enhanced.SpielstandEnhanced.basis(0)
                  Assert.Equal({399, 199, 0}, {Alpha.Forschungsprojekte(0).Spent, Alpha.Produktionen(0).Spent, Alpha.Gebäude(3).Buildtime})
                  Assert.All(Alpha.Transfers, Sub(T) Assert.Equal(1, T.hours))
              End Sub)
    End Sub

    <Fact>
    Public Sub Soldaten_werden_geheilt_und_trainiert()
        AufUI(Sub()
                  ProgrammStarten()
                  Laden("xcom1.sav")
                  Dim F = Fenster.Form1
                  F.CustomUpDown_Option_Soldaten_trainieren.Value = 77
                  Dim Vorher As List(Of String) = Zeilen.ToList
                  Anwenden(F.CheckBox_Option_SoldatenHeilen, F.CheckBox_Option_Soldaten_trainieren)
                  Dim Neu = Unterschiede(Vorher, Zeilen)
                  ' Eleven current stats of each soldier and the one recovery that was not 0.
                  Assert.Equal(23, Neu.Count)
                  Assert.Contains(Neu, Function(U) U.EndsWith(": recovery: 0"))
                  Assert.Equal(22, Neu.Where(Function(U) U.EndsWith(": 77")).Count)
                  Dim John = Fenster.Enhanced.SpielstandEnhanced.basis(0).Soldaten(0)
                  Assert.Equal({0, 77, 77, 40}, {John.recovery, John.Currentstats.psiSkill, John.Currentstats.melee, John.Initialstats.psiStrength})
              End Sub)
    End Sub

    <Fact>
    Public Sub Schlacht_Optionen_aendern_die_Einheiten()
        AufUI(Sub()
                  ProgrammStarten()
                  Laden("battle.sav")
                  Dim F = Fenster.Form1
                  Assert.True(F.CheckBox_Option_KillAllAliens.Enabled)
                  Dim Vorher As List(Of String) = Zeilen.ToList
                  Anwenden(F.CheckBox_Option_HealBleeding, F.CheckBox_Option_KillAllAliens, F.CheckBox_Option_ShowAllAliens)
                  Assert.Equal({"fatalWounds: [0, 0, 0, 0, 0, 0]", "status: 6", "health: 0", "visible: true", "status: 6", "health: 0"}, Unterschiede(Vorher, Zeilen).Select(Function(U) U.Substring(U.IndexOf(" ") + 1)))
              End Sub)
    End Sub

    <Fact>
    Public Sub Ironman_wechselt_eine_vorhandene_Zeile_und_ohne_Haken_bleibt_alles()
        AufUI(Sub()
                  ProgrammStarten()
                  Laden("xcom2.sav")
                  Dim Vorher As List(Of String) = Zeilen.ToList
                  Assert.Equal(Fertig, Assert.Single(Anwenden()))
                  Assert.Equal(Vorher, Zeilen)
                  Anwenden(Fenster.Form1.Checkbox_option_IronmanStatus_wechseln)
                  Assert.Equal({"14: ironman: false"}, Unterschiede(Vorher, Zeilen))
                  Assert.False(Fenster.Enhanced.SpielstandEnhanced.Ironman)
              End Sub)
    End Sub

    <Fact>
    Public Sub Nicht_gefundene_Zeilen_und_Rulesets_werden_gemeldet()
        AufUI(Sub()
                  ProgrammStarten()
                  Laden("xcom1.sav")
                  Dim F = Fenster.Form1
                  Zeilen(Zeilen.IndexOf("        spent: 100")) = "        spent: 101"
                  Zeilen(Zeilen.IndexOf("      - hours: 36")) = "      - hours: 37"
                  Dim Vorher As List(Of String) = Zeilen.ToList
                  Assert.Equal({"Error: Unexpected file structure: Research", "Error: Unexpected file structure: Transfer", Fertig},
                               Anwenden(F.CheckBox_Option_Forschung_beschleunigen, F.CheckBox_Option_TransfersUndEinkäufebeschleunigen))
                  Assert.Equal(100, Fenster.Enhanced.SpielstandEnhanced.basis(0).Forschungsprojekte(0).Spent)
                  Assert.Equal(36, Fenster.Enhanced.SpielstandEnhanced.basis(0).Transfers(2).hours)
                  Assert.Equal(2, Unterschiede(Vorher, Zeilen).Count)

                  ' Without the rulesets neither fuel, ammunition nor production time is known.
                  Dim Regeln = F.Rulesets
                  F.Rulesets = New Klasse_Ruleset() {}
                  Vorher = Zeilen.ToList
                  Assert.Equal({"Error: 'fuel' could not be determined!", "Error: 'ammo' could not be determined!", "Error: Unexpected file structure: Production", Fertig},
                               Anwenden(F.CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen, F.CheckBox_Option_SpeedUpNextProduction))
                  F.Rulesets = Regeln
                  Assert.Equal({"damage: 0"}, Unterschiede(Vorher, Zeilen).Select(Function(U) U.Substring(U.IndexOf(" ") + 1)))
              End Sub)
    End Sub
End Class
