' Reads a save file one line at a time and copies the values it recognises into Spielstand and,
' for most of them, into Enhanced.SpielstandEnhanced as well. A top-level key either stores its
' own value or opens a section in Spielstand.Aktuelle_Kategorie. That field carries over between
' calls, so later indented lines are read as part of that section, and lines must be passed in
' file order. Base, craft and soldier entries also depend on Unterkategorie, Unterkategorie2 and
' UnterkategorieSoldierStats, which this procedure reads but does not set, apart from clearing
' Unterkategorie2. Lines under sections marked "UNWICHTIG" are skipped, and lines that fit no
' known pattern are reported through Case_else_meldung.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"

    ''' <summary>
    ''' Set to True whenever a craft weapon list entry, or one of its fields at ten spaces of
    ''' indentation, is read inside the bases section; nothing in this procedure sets it back to
    ''' False.
    ''' </summary>
    Dim tmpRearming As Boolean
#End Region

#Region "Spielstand"


#Region "Spielstand auswerten"

#Region "Auswertung vom Savefile"


#Region "AUSWERTUNG_SAVEFILE"

    ''' <summary>
    ''' Text is one raw line including its leading spaces, which encode the nesting depth, and
    ''' ZeilenIndex is its position in the file; some paths pass -1 instead of the index to the
    ''' base-data helpers.
    ''' </summary>
    Private Sub AUSWERTUNG_SAVEFILE(Text As String, ZeilenIndex As Integer)

        ' Becomes True only when the line is not a recognised top-level key and the current
        ' section is still worth parsing; it gates the section-specific parsing further down.
        Dim Schalter_Case_else As Boolean = False

        Dim Wert As String = String.Empty

        ' For "version: 1.0" Wert becomes "1.0", because the value starts two characters after the
        ' first colon; a line without ": ", such as "bases:", leaves Wert empty.
        If Text.Contains(": ") Then
            Wert = Text.Substring(Text.IndexOf(":") + 2)
        End If

        ' The first matching case wins, so order matters: specific keys come first, then the test
        ' for unknown top-level keys, then the catch-all for indented lines.
        Select Case True

            ' Mod and ruleset lists both feed the same MODS section, whose list items decide the
            ' game version below.
            Case Text.StartsWith("mods:") Or Text.StartsWith("rulesets:")
                Spielstand.Aktuelle_Kategorie = "MODS"

            Case Text.StartsWith("mission: ")
                Spielstand.Aktuelle_Mission = Wert
                Übersetzung(Wert)

            ' Remembers the line where the battle data starts, in both state objects; the MISSION
            ' section itself stores nothing from its indented lines.
            Case Text.StartsWith("battleGame:")
                Spielstand.Aktuelle_Kategorie = "MISSION"
                Spielstand.ZeileBattlegame = ZeilenIndex
                Enhanced.SpielstandEnhanced.ZeileBattlegame = ZeilenIndex

            ' Lines starting with this prefix are consumed with no effect, so they never reach a
            ' section parser, even while the current section is active.
            Case Text.StartsWith("    - id: 1000000")

            Case Text.StartsWith("name: ")
                Spielstand.Name_Save_Inner_String = Wert
                Enhanced.SpielstandEnhanced.Name_Save_Inner_String = Wert

            Case Text.StartsWith("version: ")
                Spielstand.Version = Wert
                Enhanced.SpielstandEnhanced.Version = Wert

            Case Text.StartsWith("build: ")
                Spielstand.Build = Wert
                Enhanced.SpielstandEnhanced.Build = Wert

            ' Only opens the section; the individual time fields are read by the ZEIT branch
            ' below.
            Case Text.StartsWith("time:")
                Spielstand.Aktuelle_Kategorie = "ZEIT"

            Case Text.StartsWith("warned: ")
                Spielstand.Warnung_vom_Rat = Wert
                Enhanced.SpielstandEnhanced.Warnung_vom_Rat = Wert

            Case Text.StartsWith("bases:")
                Spielstand.Aktuelle_Kategorie = "BASEN"

            Case Text.StartsWith("difficulty: ")
                Spielstand.Schwierigkeitsgrad_int = Wert
                Enhanced.SpielstandEnhanced.Schwierigkeitsgrad_int = Wert

            ' A turn counter marks the save as a Battlescape save, in both state objects.
            Case Text.StartsWith("turn: ")
                Spielstand.Battlescape_Zug = Wert
                Spielstand.Battlescape = True
                Enhanced.SpielstandEnhanced.Battlescape_Zug = Wert
                Enhanced.SpielstandEnhanced.Battlescape = True

            Case Text.StartsWith("ironman: ")
                Spielstand.Ironman = Wert
                Enhanced.SpielstandEnhanced.Ironman = Wert

            Case Text.StartsWith("funds:") ' STR_FUNDS:

                Spielstand.Aktuelle_Kategorie = "GELD"

            Case Text.StartsWith("ids:") ' STR_IDS:

                Spielstand.Aktuelle_Kategorie = "IDs"


            Case Text.StartsWith("poppedResearch:") ' STR_POPPEDRESEARCH:

                Spielstand.Aktuelle_Kategorie = "POPPEDRESEARCH"


            Case Text.StartsWith("discovered:") ' STR_DISCOVERED:

                Spielstand.Aktuelle_Kategorie = "DISCOVERED"

                'Was ist das?
            Case Text.StartsWith("deadSoldiers:") ' STR_DEADSOLDIERS:

                Spielstand.Aktuelle_Kategorie = "DEADSOLDIERS" 'Für Libary: tote Agenten

            Case Text.StartsWith("alienBases:") ' STR_ALIENBASES:

                Spielstand.Aktuelle_Kategorie = "UNWICHTIG"


            Case Text.StartsWith("missionStatistics:") ' STR_MISSIONSTATISTICS:


                Spielstand.Aktuelle_Kategorie = "UNWICHTIG"


            Case Text.StartsWith("end:") ' STR_END:

                Spielstand.Aktuelle_Kategorie = "UNWICHTIG" 'Für Library: Historischbericht

                'Nicht sehr wichtig
            Case Text.StartsWith("alienMissions:") Or Text.StartsWith("regions:") Or Text.StartsWith("alienStrategy: ") Or Text.StartsWith("graphRegionToggles: ") Or Text.StartsWith("graphCountryToggles: ") Or Text.StartsWith("graphFinanceToggles: ") Or Text.StartsWith("---") Or Text.StartsWith("ufos:") Or Text.StartsWith("maintenance:") Or Text.StartsWith("monthsPassed: ") Or _
                Text.StartsWith("rng: ") Or Text.StartsWith("graphFinanceToggles: ") Or Text.StartsWith("graphCountryToggles: ") Or Text.StartsWith("graphRegionToggles: ") Or Text.StartsWith("researchScores:") Or Text.StartsWith("globeZoom: ") Or Text.StartsWith("expenditures:") Or Text.StartsWith("globeLat: ") Or Text.StartsWith("alienStrategy:") Or Text.StartsWith("incomes:") Or _
                    Text.StartsWith("globeLon: ") Or Text.StartsWith("countries:") Or Text.StartsWith("missionSites:") Or Text.StartsWith("waypoints:")
                ' Marking these sections UNWICHTIG makes every indented line under them fail the
                ' catch-all test below, so their contents are skipped without being reported.
                Spielstand.Aktuelle_Kategorie = "UNWICHTIG"

            Case Text.StartsWith("ufopediaRuleStatus:") Or Text.StartsWith("manufactureRuleStatus:") Or Text.StartsWith("researchRuleStatus:") Or Text.StartsWith("hiddenPurchaseItems:") Or Text.StartsWith("globalCraftLoadout0:") Or Text.StartsWith("globalCraftLoadout1:") Or Text.StartsWith("globalCraftLoadout2:") Or Text.StartsWith("globalCraftLoadout3:") Or Text.StartsWith("globalCraftLoadout4:") Or Text.StartsWith("globalCraftLoadout5:") Or Text.StartsWith("globalCraftLoadout6:") Or Text.StartsWith("globalCraftLoadout7:") Or Text.StartsWith("globalCraftLoadout8:") Or Text.StartsWith("globalCraftLoadout9:") Or _
                Text.StartsWith("geoscapeEvents:") Or Text.StartsWith("generatedEvents:")
                Spielstand.Aktuelle_Kategorie = "UNWICHTIG"

            ' An unrecognised key at column zero is reported, but Aktuelle_Kategorie is left
            ' unchanged, so the indented lines that follow are still parsed under the previous
            ' section.
            Case Not Text.StartsWith(" ") And Text.Contains(":")
                Case_else_meldung("Auswertung_savefile - Hauptkategorie!!! (1); Text: " & Text)

            ' Reached by indented lines and by lines without any colon; they are parsed only while
            ' the current section is not UNWICHTIG.
            Case Spielstand.Aktuelle_Kategorie <> "UNWICHTIG"
                Schalter_Case_else = True

        End Select

        If Schalter_Case_else Then

            ' Dispatches on the section opened by the last recognised top-level key.
            Select Case Spielstand.Aktuelle_Kategorie


                Case "MISSION" 'Battlegame => Gegenstände im Bataillon werden aufgelistet
                    ' Aktueller Stand: leer


                Case "GELD" ' - amount: 235000 => Geld im Spiel
                    ' Each line of the funds section overwrites the stored amount, so the last
                    ' listed entry is the one kept; the value starts two characters after the
                    ' first hyphen, e.g. "  - 235000" gives "235000".
                    Wert = Text.Substring(Text.IndexOf("-") + 2)
                    Spielstand.Geld_zur_Verfügung = Wert
                    Enhanced.SpielstandEnhanced.Geld_zur_Verfügung = Wert


                    'Beispiel Text: 1000002: 42
                Case "IDs"
                    ' A new slot is created first, because both assignments below write into the
                    ' last element of each IDs array.
                    Neue_Basis_Unterkategorie_instanzieren("IDS", ZeilenIndex)
                    ' For "  STR_UFO: 5" the name is the text between the two leading characters
                    ' and the colon, "STR_UFO".
                    Wert = Text.Substring(2, Text.IndexOf(":") - 2)
                    ' The text after ": " ("5" in the example) is converted to Integer on
                    ' assignment, so a non-numeric count raises a conversion error here.
                    Dim Anzahl As Integer = Text.Substring(Text.IndexOf(":") + 2)
                    Spielstand.IDs(Spielstand.IDs.Length - 1).Anzahl = Anzahl
                    Spielstand.IDs(Spielstand.IDs.Length - 1).Name = Wert
                    Enhanced.SpielstandEnhanced.IDs(Enhanced.SpielstandEnhanced.IDs.Length - 1).Anzahl = Anzahl
                    Enhanced.SpielstandEnhanced.IDs(Enhanced.SpielstandEnhanced.IDs.Length - 1).Name = Wert

                Case "MODS"
                    ' For a list item such as "  - xcom1ruleset" Wert is "xcom1ruleset"; the
                    ' comparisons below ignore case and also accept a leading double quote.
                    Wert = Text.Substring(Text.IndexOf("-") + 2)
                    ' A name starting with xcom1 or xcom2 sets the game version instead of being
                    ' listed; any other name, e.g. "myMod", is appended to both mod lists.
                    If Wert.ToLower.StartsWith("xcom1") Or Wert.ToLower.StartsWith("""xcom1") Or Wert.ToLower = "xcom1ruleset" Then
                        Spielstand.int_XCOM_Version = 1
                        Enhanced.SpielstandEnhanced.int_XCOM_Version = 1
                    ElseIf Wert.ToLower.StartsWith("xcom2") Or Wert.ToLower.StartsWith("""xcom2") Then
                        Spielstand.int_XCOM_Version = 2
                        Enhanced.SpielstandEnhanced.int_XCOM_Version = 2
                    Else
                        Spielstand.Auflistung_Mods.Add(Wert)
                        Enhanced.SpielstandEnhanced.Auflistung_Mods.Add(Wert)
                    End If

                Case "ZEIT"
                    ' Each time field is a two-space key whose value is stored only in Spielstand,
                    ' not in the enhanced copy; keys other than the seven listed are ignored.
                    Wert = Text.Substring(Text.IndexOf(":") + 2)

                    Select Case True

                        Case Text.StartsWith("  month:")
                            Spielstand.int_Zeit_month = Wert

                        Case Text.StartsWith("  day:")
                            Spielstand.int_Zeit_Day = Wert

                        Case Text.StartsWith("  year:")
                            Spielstand.int_Zeit_Year = Wert

                        Case Text.StartsWith("  weekday:")
                            Spielstand.int_Zeit_weekday = Wert

                        Case Text.StartsWith("  hour:")
                            Spielstand.int_Zeit_Hour = Wert

                        Case Text.StartsWith("  minute:")
                            Spielstand.int_Zeit_Minute = Wert

                        Case Text.StartsWith("  second:")
                            Spielstand.int_Zeit_Sekunde = Wert


                    End Select


                Case "BASEN"
                    ' Lines containing "{}" hold an empty collection and are skipped entirely.
                    If Not Text.Contains("{}") Then

                        'Neue Basis
                        If Text.StartsWith("  - ") Then
                            ' A list item at two spaces starts a new base, and its first field is
                            ' parsed with -1 instead of the line index.
                            Neue_Basis_instanzieren()
                            AUSWERTUNG_BASISDATEN(Text, -1)
                            'Bezüglich Basen
                        ElseIf Text.StartsWith("    ") AndAlso Text.Substring(4, 1) <> " " Then
                            ' The non-space test at column 4 pins the depth to exactly four
                            ' spaces, so "      STR_ALLOY: 3" (a space at column 4) falls through
                            ' to deeper branches; every branch uses the same test at its own
                            ' depth, and order matters because deeper lines also start with the
                            ' shorter prefixes.
                            AUSWERTUNG_BASISDATEN(Text, ZeilenIndex)
                        ElseIf Text.StartsWith("      STR_") AndAlso Text.Substring(6, 1) <> " " Then
                            ' Item lines are still parsed when the subcategory is not BASEITEMS;
                            ' the mismatch is only reported.
                            If Spielstand.Unterkategorie <> "BASEITEMS" Then
                                Case_else_meldung("Form1 - AUSWERTUNG_SAVEFILE (0) - BaseItems")
                            End If
                            ' Passes key and value from the STR_ prefix on, e.g. "STR_ALLOY: 3".
                            Wert = Text.Substring(6)
                            AUSWERTUNG_BASISDATEN_UNTERKATEGORIE(Wert, ZeilenIndex)


                        ElseIf Text.StartsWith("      - ") Then
                            ' A six-space list item starts a new element of one of the multi-line
                            ' subcategories; an unknown subcategory is reported, but its line is
                            ' still parsed.
                            Select Case Spielstand.Unterkategorie
                                Case "CRAFTS", "SOLDIERS", "BASEITEMS", "RESEARCH", "FACILITIES", "PRODUCTIONS", "TRANSFERS" ' Ein mehrzeiliger Array muss instanziert werden
                                    ' Clearing Unterkategorie2 keeps the deeper lines of the new
                                    ' element from being matched against the nested list of the
                                    ' previous element.
                                    Spielstand.Unterkategorie2 = ""
                                    Neue_Basis_Unterkategorie_instanzieren(Spielstand.Unterkategorie, ZeilenIndex)
                                Case Else
                                    Case_else_meldung("Form1 - AUSWERTUNG_SAVEFILE (0.5)")
                            End Select
                            ' Strips the six spaces and "- ", so "      - type: STR_X" hands
                            ' "type: STR_X" on.
                            Wert = Text.Substring(8)
                            AUSWERTUNG_BASISDATEN_UNTERKATEGORIE(Wert, -1) 'Zeilenverschiebung


                        ElseIf Text.StartsWith("        ") AndAlso Text.Substring(8, 1) <> " " Then
                            ' Fields of the current element at eight spaces go to the same helper,
                            ' again without a line index.
                            Wert = Text.Substring(8)
                            AUSWERTUNG_BASISDATEN_UNTERKATEGORIE(Wert, -1) 'Zeilenverschiebung

                        ElseIf Text.StartsWith("          STR_") Then
                            ' Ten-space STR_ lines are only parsed as the item list of a craft;
                            ' under any other nesting they are reported and dropped.
                            Select Case Spielstand.Unterkategorie2
                                Case "CRAFTITEMS"
                                    Wert = Text.Substring(10)
                                    AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2(Wert)
                                Case Else
                                    Case_else_meldung("Form1 - AUSWERTUNG_SAVEFILE (1) - CRAFTWEAPONS / CRAFTITEMS")
                            End Select

                        ElseIf Text.StartsWith("          - ") Then
                            Select Case Spielstand.Unterkategorie2
                                Case "CRAFTWEAPONS"
                                    ' A ten-space list item under craft weapons creates a new
                                    ' weapon element before its first field is parsed; vehicle
                                    ' items below are parsed without creating an element here.
                                    tmpRearming = True

                                    Neue_Basis_Unterkategorie_instanzieren(Spielstand.Unterkategorie2, ZeilenIndex)
                                    Wert = Text.Substring(12)
                                    AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2(Wert) 'Zeilenverschiebung

                                Case "CRAFTVEHICLE"
                                    Wert = Text.Substring(12)
                                    AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2(Wert) 'Zeilenverschiebung
                                Case "UNWICHTIG"

                                Case Else
                                    Case_else_meldung("Form1 - AUSWERTUNG_SAVEFILE (1.5); Text: " & Text)
                            End Select

                        ElseIf Text.StartsWith("          ") AndAlso Text.Substring(10, 1) <> " " Then
                            'Ansonsten
                            Select Case Spielstand.Unterkategorie2

                                Case "CRAFTWEAPONS"
                                    tmpRearming = True

                                ' Craft items and diary fields at ten spaces are accepted without
                                ' being stored; soldier transfer, stats, craft transfer and
                                ' soldier craft fields go to the second-level helper with the ten
                                ' spaces stripped.
                                Case "CRAFTITEMS", "DIARY"

                                Case "TRANSFER_SOLDIER"
                                    Wert = Text.Substring(10)
                                    AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2(Wert) 'Zeilenverschiebung


                                Case "CURRENTSTATS", "INITIALSTATS", "TRANSFER_CRAFT"
                                    Wert = Text.Substring(10)
                                    AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2(Wert) 'Zeilenverschiebung


                                Case "SOLDIER_CRAFT"
                                    Wert = Text.Substring(10)
                                    AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2(Wert)

                                Case "UNWICHTIG"
                                Case Else
                                    Case_else_meldung("Form1 - AUSWERTUNG_SAVEFILE (2); Text: " & Text)
                            End Select
                        ElseIf Text.StartsWith("          - ") Then ' Ein mehrzeiliger Array muss instanziert werden
                            Select Case Spielstand.Unterkategorie2
                                Case "CRAFTWEAPONS"
                                    Neue_Basis_Unterkategorie_instanzieren(Spielstand.Unterkategorie2, ZeilenIndex)
                                Case "UNWICHTIG"
                                Case Else
                                    Case_else_meldung("Form1 - AUSWERTUNG_SAVEFILE (3); Text: " & Text)
                            End Select

                            Wert = Text.Substring(12)
                            AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2(Wert) 'Zeilenverschiebung


                        ElseIf Text.StartsWith("            ") AndAlso Text.Substring(12, 1) <> " " Then
                            Select Case Spielstand.Unterkategorie2
                            '- base: STR_BASE_1
                                Case "CRAFTWEAPONS"
                                    Wert = Text.Substring(12)
                                    AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2(Wert) 'Zeilenverschiebung


                                Case "CRAFTVEHICLE"
                                    Wert = Text.Substring(12)
                                    AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2(Wert) 'Zeilenverschiebung

                                Case "TRANSFER_CRAFT"

                                Case "TRANSFER_SOLDIER"
                                    ' Twelve-space stat lines of a soldier in transfer reach the
                                    ' third-level helper only while the active stats block is
                                    ' initial or current stats.
                                    Select Case Spielstand.UnterkategorieSoldierStats
                                        Case "INITIALSTATS"
                                            Wert = Text.Substring(12)
                                            AUSWERTUNG_BASISDATEN_UNTERKATEGORIE3(Wert)

                                        Case "CURRENTSTATS"
                                            Wert = Text.Substring(12)
                                            AUSWERTUNG_BASISDATEN_UNTERKATEGORIE3(Wert)
                                        Case "UNWICHTIG"
                                        Case Else
                                            Case_else_meldung("Form1 - AUSWERTUNG_SAVEFILE (4); Text: " & Text)
                                    End Select

                                ' Diary lines and UNWICHTIG blocks are skipped at this depth
                                ' without a report.
                                Case "UNWICHTIG", "DIARY"

                                Case Else
                                    Case_else_meldung("Form1 - AUSWERTUNG_SAVEFILE (5); Text: " & Text)

                            End Select


                            'Verschachtelung - 12 Leerzeichen
                        ElseIf Text.StartsWith("            - ") Or Text.StartsWith("              ") Then
                            ' Lines nested deeper than twelve spaces are never parsed; they are
                            ' accepted silently under transfers, diaries and UNWICHTIG blocks and
                            ' reported otherwise.
                            Select Case Spielstand.Unterkategorie2
                                Case "TRANSFER_CRAFT"
                                Case "TRANSFER_SOLDIER"
                                    Select Case Spielstand.UnterkategorieSoldierStats
                                        Case "UNWICHTIG"
                                        Case Else
                                            Case_else_meldung("Form1 - AUSWERTUNG_SAVEFILE (6); Text: " & Text)
                                    End Select
                                Case "UNWICHTIG", "DIARY"
                                Case Else
                                    Case_else_meldung("Form1 - AUSWERTUNG_SAVEFILE (7); Text: " & Text)
                            End Select

                        Else
                            ' A line at an indentation no branch expects, such as three leading
                            ' spaces, is reported and ignored.
                            Case_else_meldung("Form1 - AUSWERTUNG_SAVEFILE (8); Text: " & Text)
                        End If
                    End If

                Case "DEADSOLDIERS" ' noch benötigt aktuell nur Überschrift => muss aber trotzdem aufgelistet werden, weil dort in der Zukunft ein Toter Agent zum Vorschien kommt
                    'Möglich, dass hierfür ein InnerLabel benötigt wird

                Case "DISCOVERED" ' leer

                ' As with DISCOVERED and DEADSOLDIERS, lines of this section are accepted without
                ' storing anything, which keeps them out of the unknown-line reports.
                Case "POPPEDRESEARCH" ' leer

                Case "UNWICHTIG"

            End Select
        End If

    End Sub

#End Region
#End Region
#End Region
#End Region


End Class
