''' <summary>
''' Tests how the program reads its ruleset entries for both game versions and uses them to work out
''' free living and workshop space in bases and the limits the Enhanced window offers. Each test
''' runs inside AufUI and first calls ProgrammStarten, then reaches the windows through Fenster.
''' Messages are collected with Meldungen, and saves are opened with Laden. The second class repeats
''' the workshop arithmetic as the limit on a production's assigned engineers.
''' </summary>
Public Class RulesetTests

    <Fact>
    Public Sub Start_liest_die_Rulesets_beider_Versionen()
        AufUI(Sub()
                  ProgrammStarten()
                  Dim R = Fenster.Form1.Rulesets
                  Dim Interceptor = R.Single(Function(E) E.Name = "STR_INTERCEPTOR")
                  ' Comparing string arrays checks the category, the value and the version in one
                  ' assertion.
                  Assert.Equal({"crafts", "1000", "1"}, {Interceptor.Kategorie, Interceptor.Value.ToString, Interceptor.XCOM_Version.ToString})
                  Assert.Equal(6, R.Single(Function(E) E.Name = "STR_STINGRAY").Value)
                  Dim Scanner = R.Single(Function(E) E.Name = "STR_MOTION_SCANNER")
                  Assert.Equal({"manufacture", "100", "10"}, {Scanner.Kategorie, Scanner.Value.ToString, Scanner.Space.ToString})
                  ' STR_WORKSHOP exists once per version, so the XCOM_Version filter keeps Single
                  ' from finding two entries and throwing.
                  Assert.Equal(50, R.Single(Function(E) E.Name = "STR_WORKSHOP" AndAlso E.XCOM_Version = 1).Workshops)
                  Assert.Equal(50, R.Single(Function(E) E.Name = "STR_LABORATORY").Labs)
                  Assert.Equal(30, R.Single(Function(E) E.Name = "STR_WORKSHOP" AndAlso E.XCOM_Version = 2).Workshops)
                  ' Assert.Equal compares the sequences in order, so the version-2 armors must
                  ' come out in this order.
                  Assert.Equal({"STR_NONE_UC", "STR_PLASTIC_AQUA_ARMOR_UC"}, R.Where(Function(E) E.Kategorie = "armors" AndAlso E.XCOM_Version = 2).Select(Function(E) E.Name))
                  Assert.Equal(1400, R.Single(Function(E) E.Name = "STR_TRITON").Value)
                  ' The total counts the entries of both versions together.
                  Assert.Equal(24, R.Length)
              End Sub)
    End Sub

    <Fact>
    Public Sub Ordner_ohne_Rulesets_meldet_und_gibt_leere_Liste()
        AufUI(Sub()
                  ProgrammStarten()
                  Einstellungen.Path_OpenXCom = Path.Combine(NeuerOrdner(), "openxcom.exe")
                  ' The save path points into a new empty folder, so no ruleset can be found
                  ' there.
                  Dim Gesehen = Meldungen(Sub() Fenster.Form1.Rulesets_einlesen())
                  ' Both messages must carry the same text, and the list ends up empty rather than
                  ' keeping older entries.
                  Assert.Equal(2, Gesehen.Count)
                  Assert.All(Gesehen, Sub(M) Assert.Equal("Information: Required ruleset Not found, so Not all possible options are available.", M))
                  Assert.Empty(Fenster.Form1.Rulesets)
                  ProgrammStarten()
                  Fenster.Form1.Rulesets_einlesen()
              End Sub)
    End Sub

    <Fact>
    Public Sub Basen_bekommen_Wohn_und_Werkstattraum_fertiger_Gebaeude()
        AufUI(Sub()
                  ProgrammStarten()
                  Laden("xcom1.sav")
                  ' The third living quarters are still being built and count for nothing. Alpha's 100
                  ' places hold 2 soldiers, 10 + 40 idle staff, 5 + 5 at work and 5 engineers on
                  ' their way; Beta's 50 hold 5 scientists.
                  For Each Stand In {Fenster.Form1.Spielstand, Fenster.Enhanced.SpielstandEnhanced}
                      ' From the counts above, free living space is 100 − 67 = 33 for Alpha and 50
                      ' − 5 = 45 for Beta. Both the main model and the Enhanced model must agree.
                      Assert.Equal({33, 45}, Stand.basis.Select(Function(B) B.Wohnraum))
                      ' Alpha's 50 equals the version-1 workshop's 50 read from the rulesets, and
                      ' Beta has no finished workshop.
                      Assert.Equal({50, 0}, Stand.basis.Select(Function(B) B.Werkstattraum))
                  Next
              End Sub)
    End Sub
End Class

Public Class RulesetEnhancedTests
    <Fact>
    Public Sub Enhanced_zeigt_Ruestungen_Tankgroesse_und_Werkstattraum_aus_den_Rulesets()
        AufUI(Sub()
                  ProgrammStarten()
                  Laden("xcom1.sav")
                  ImEnhanced(Sub()
                                 Dim E = Fenster.Enhanced
                                 Wählen("0-Soldat:0")
                                 ' The combo box lists three armors, in this order.
                                 Assert.Equal({"NONE", "PERSONAL ARMOR", "POWER SUIT"}, E.ComboBoxSoldierArmor.Items.Cast(Of String))
                                 Wählen("0-Schiff:1")
                                 ' The fuel maximum equals the 1000 read for STR_INTERCEPTOR in
                                 ' the ruleset test.
                                 Assert.Equal(1000D, E.CustomUpDownCraftFuel.Maximum)
                                 ' Workshop space 50 less the production's space 10 and its 5 engineers, plus those 5.
                                 Wählen("0-Produktion:0")
                                 Assert.Equal(40D, E.CustomUpDownProductionAssigned.Maximum)
                             End Sub)
              End Sub)
    End Sub
End Class
