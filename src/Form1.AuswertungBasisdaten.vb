' Reads the base section of a YAML-style save game one line at a time and passes recognised values
' to Basis_Wert_zuweisen under fixed tag names. The four methods form a ladder of nesting levels.
' AUSWERTUNG_BASISDATEN handles keys of the base itself, and a header line (a key ending in a
' colon with no value) sets Spielstand.Unterkategorie. The next method dispatches on that field
' and sets Spielstand.Unterkategorie2 on its own headers; the third dispatches on Unterkategorie2
' and, inside a transferred soldier, sets Spielstand.UnterkategorieSoldierStats for the fourth.
' These fields persist between calls, so lines must arrive in file order and at the method
' matching their depth, with unknown lines passed to Case_else_meldung.
Partial Public Class Form1
    Inherits Form





#Region "Spielstand"

    ''' <summary>
    ''' Handles lines at base level, where a key appears either as the first key of a list entry ("
    ''' - ") or as a later key of the same entry ("    "), so every key is tested in both indented
    ''' forms. ZeilenIndex defaults to -1 when the caller does not supply a line position.
    ''' </summary>
    Private Sub AUSWERTUNG_BASISDATEN(ByVal text As String, Optional ByVal ZeilenIndex As Integer = -1)
        Dim WertDerZeile As String = String.Empty


        ' A line containing ": " carries a value; a line with a colon but no following space is a
        ' section header; a line with no colon at all matches neither branch and is dropped
        ' without a report.
        If text.Contains(": ") = True Then
            ' The value starts two characters after the first colon, skipping the colon and the
            ' space. Example: "  - name: Alpha" has its first colon at index 8, so Substring(10)
            ' gives "Alpha". A value that itself contains colons is kept whole.
            WertDerZeile = text.Substring(text.IndexOf(":") + 2)

            ' Select Case True takes the first case whose condition is True, so when two tests
            ' could both match a line, their order decides which one runs.
            Select Case True
                ' An empty case: these keys are recognised but deliberately not stored, so they
                ' never reach the Case Else report.
                Case text.StartsWith("  - lat: "), text.StartsWith("  - lon: "), text.StartsWith("    lat: "), text.StartsWith("    lon: "),
                     text.StartsWith("  - inBattlescape: "), text.StartsWith("  - retaliationTarget: "), text.StartsWith("    inBattlescape: "),
                     text.StartsWith("    retaliationTarget: ")


                Case text.StartsWith("  - name: "), text.StartsWith("    name: ")
                    Basis_Wert_zuweisen("NAME", WertDerZeile)
                Case text.StartsWith("  - engineers: "), text.StartsWith("    engineers: ")
                    ' Only engineers and scientists forward the line position, giving
                    ' Basis_Wert_zuweisen the index it may need for these counts.
                    Basis_Wert_zuweisen("INGENIEURE", WertDerZeile, ZeilenIndex)
                Case text.StartsWith("  - scientists: "), text.StartsWith("    scientists: ")
                    Basis_Wert_zuweisen("FORSCHER", WertDerZeile, ZeilenIndex)
                Case Else
                    Case_else_meldung("Form1 - Auswertung_Basisdaten (1); Text: " & text)
            End Select

        ElseIf text.Contains(":") = True Then

            ' Header detection uses Contains rather than StartsWith, so it works regardless of
            ' indentation; the chosen name stays in Spielstand.Unterkategorie until another header
            ' replaces it and steers every later call of AUSWERTUNG_BASISDATEN_UNTERKATEGORIE.
            Select Case True
                Case text.Contains("crafts:") : Spielstand.Unterkategorie = "CRAFTS"
                Case text.Contains("soldiers:") : Spielstand.Unterkategorie = "SOLDIERS"
                Case text.Contains("items:") : Spielstand.Unterkategorie = "BASEITEMS"
                Case text.Contains("facilities:") : Spielstand.Unterkategorie = "FACILITIES"
                Case text.Contains("transfers:") : Spielstand.Unterkategorie = "TRANSFERS"
                Case text.Contains("research:") : Spielstand.Unterkategorie = "RESEARCH"
                Case text.Contains("productions:") : Spielstand.Unterkategorie = "PRODUCTIONS"
                Case Else
                    Case_else_meldung("Form1 - Auswertung_Basisdaten (2); Text: " & text)
            End Select
        End If



    End Sub
    ''' <summary>
    ''' Handles keys one level below a base section, choosing the meaning of each key by the
    ''' Spielstand.Unterkategorie set earlier. Unlike the base level, the keys here are matched
    ''' without leading indentation, so the same key (for example "type: " or "id: ") means
    ''' different things depending on the current section.
    ''' </summary>
    Private Sub AUSWERTUNG_BASISDATEN_UNTERKATEGORIE(ByVal text As String, Optional ByVal Zeilenindex As Integer = -1)
        Dim WertDerZeile As String = String.Empty

        If text.Contains(": ") = True Then
            ' Same value extraction as at base level; for example "fuel: 87" yields "87".
            WertDerZeile = text.Substring(text.IndexOf(":") + 2)

            ' Because Unterkategorie outlives this call, a line is read in the context of the most
            ' recent header seen, not of anything in the line itself.
            Select Case Spielstand.Unterkategorie
                Case "CRAFTS"
                    Select Case True
                        Case text.StartsWith("lat: "), text.StartsWith("lon: "), text.StartsWith("speedLon: "), text.StartsWith("speedLat: "),
                             text.StartsWith("speedRadian: "), text.StartsWith("speed: "), text.StartsWith("interceptionOrder: "),
                             text.StartsWith("inBattlescape: "), text.StartsWith("mission: "), text.StartsWith("lowFuel: ")
                            'NICHT MEHR AUSLESEN
                        Case text.StartsWith("id: ") : Basis_Wert_zuweisen("CRAFT_ID", WertDerZeile)
                        Case text.StartsWith("fuel: ") : Basis_Wert_zuweisen("CRAFT_FUEL", WertDerZeile)
                        Case text.StartsWith("damage: ") : Basis_Wert_zuweisen("CRAFT_DAMAGE", WertDerZeile)
                        Case text.StartsWith("type: ") : Basis_Wert_zuweisen("CRAFT_TYPE", WertDerZeile)
                        Case text.StartsWith("status: ") : Basis_Wert_zuweisen("CRAFT_STATUS", WertDerZeile)
                        Case text.StartsWith("shield: "), text.StartsWith("lonAuto: "), text.StartsWith("latAuto: ")
                            'Hoffentlich unwichtig...
                        Case Else
                            Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE (1); Text: " & text)
                    End Select
                Case "SOLDIERS"
                    Select Case True
                        ' Improvement values are recognised but not yet stored.
                        Case text.StartsWith("improvement: ") 'Wird irgendwann sehr wichtig. Für den Leveldebug: psiStrImprovement speichern. DANN mit strenght experience gamfactor eine Aussage treffen.
                        Case text.StartsWith("id: ") : Basis_Wert_zuweisen("SOLDIER_ID", WertDerZeile)
                        Case text.StartsWith("name: ") : Basis_Wert_zuweisen("SOLDIER_NAME", WertDerZeile)
                        Case text.StartsWith("rank: ") : Basis_Wert_zuweisen("SOLDIER_RANK", WertDerZeile)
                        Case text.StartsWith("kills: ") : Basis_Wert_zuweisen("SOLDIER_KILLS", WertDerZeile)
                        Case text.StartsWith("armor: ") : Basis_Wert_zuweisen("SOLDIER_ARMOR", WertDerZeile)
                        ' This sets the soldier-stats state rather than Unterkategorie2, marking
                        ' the value as not to be read.
                        Case text.StartsWith("psiStrImprovement: ") : Spielstand.UnterkategorieSoldierStats = "UNWICHTIG"
                        Case text.StartsWith("gender: ") : Basis_Wert_zuweisen("SOLDIER_GENDER", WertDerZeile)
                        Case text.StartsWith("look: ") : Basis_Wert_zuweisen("SOLDIER_LOOK", WertDerZeile)
                        Case text.StartsWith("missions: ") : Basis_Wert_zuweisen("SOLDIER_MISSIONS", WertDerZeile)
                        Case text.StartsWith("recovery: ") : Basis_Wert_zuweisen("SOLDIER_RECOVERY", WertDerZeile)
                        Case text.StartsWith("type: ") : Basis_Wert_zuweisen("SOLDIER_TYPE", WertDerZeile)
                        Case text.StartsWith("psiTraining: ") : Basis_Wert_zuweisen("SOLDIER_PSITRAINING", WertDerZeile)
                        Case _
                            text.StartsWith("lookVariant: "), text.StartsWith("corpseRecovered: "), text.StartsWith("corpseRecovered: "),
                            text.StartsWith("nationality: "), text.StartsWith("tags: "), text.StartsWith("training: ")
                            'NICHT MEHR UNTERSTÜTZEN, VERBRAUCHER
                        Case Else
                            Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE (2); Text: " & text)
                    End Select
                Case "BASEITEMS"
                    ' Base items are stored as whole lines, key included, with the line position,
                    ' so the receiver gets both item name and quantity rather than only the part
                    ' after the colon.
                    Basis_Wert_zuweisen("BASE_ITEMS", text, Zeilenindex)
                Case "FACILITIES"
                    Select Case True
                        Case text.StartsWith("y: ") : Basis_Wert_zuweisen("FACILITIES_Y", WertDerZeile)
                        Case text.StartsWith("x: ") : Basis_Wert_zuweisen("FACILITIES_X", WertDerZeile)
                        Case text.StartsWith("buildTime: ") : Basis_Wert_zuweisen("FACILITIES_BUILDTIME", WertDerZeile)
                        Case text.StartsWith("type: ") : Basis_Wert_zuweisen("FACILITIES_TYPE", WertDerZeile)
                        Case text.StartsWith("disabled: "), text.StartsWith("hadPreviousFacility: ") 'Verbraucher!!
                        Case Else
                            Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE (2.1); Text: " & text)
                    End Select
                Case "TRANSFERS"
                    Select Case True
                        Case text.StartsWith("itemId: ") : Basis_Wert_zuweisen("TRANSFERS_ITEM_ID", WertDerZeile)
                        Case text.StartsWith("itemQty: ") : Basis_Wert_zuweisen("TRANSFERS_ITEM_QTY", WertDerZeile)
                        Case text.StartsWith("hours: ") : Basis_Wert_zuweisen("TRANSFERS_ITEM_HOURS", WertDerZeile)
                        ' Both staff keys go to the same tag with the whole line, so the receiver
                        ' can tell engineers from scientists by the key text that is still
                        ' included.
                        Case text.StartsWith("engineers: "), text.StartsWith("scientists: ") : Basis_Wert_zuweisen("TRANSFERS_ENGINEERS", text)
                        Case Else
                            Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE (2.2); Text: " & text)
                    End Select
                Case "RESEARCH"
                    Select Case True
                        Case text.StartsWith("project: ") : Basis_Wert_zuweisen("RESEARCH_PROJECT", WertDerZeile)
                        Case text.StartsWith("assigned: ") : Basis_Wert_zuweisen("RESEARCH_ASSIGNED", WertDerZeile)
                        Case text.StartsWith("cost: ") : Basis_Wert_zuweisen("RESEARCH_COST", WertDerZeile)
                        Case text.StartsWith("spent: ") : Basis_Wert_zuweisen("RESEARCH_SPENT", WertDerZeile)
                        Case Else
                            Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE (2.3); Text: " & text)
                    End Select
                Case "PRODUCTIONS"
                    Select Case True
                        Case text.StartsWith("item: ") : Basis_Wert_zuweisen("PRODUCTION_ITEM", WertDerZeile)
                        Case text.StartsWith("assigned: ") : Basis_Wert_zuweisen("PRODUCTION_ASSIGNED", WertDerZeile)
                        Case text.StartsWith("amount: ") : Basis_Wert_zuweisen("PRODUCTION_AMOUNT", WertDerZeile)
                        Case text.StartsWith("spent: ") : Basis_Wert_zuweisen("PRODUCTION_SPENT", WertDerZeile)
                        Case text.StartsWith("infinite: ") : Basis_Wert_zuweisen("PRODUCTION_INFINITE", WertDerZeile)
                        Case text.StartsWith("sell: ") : Basis_Wert_zuweisen("PRODUCTION_SELL", WertDerZeile)
                        Case Else
                            Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE (2.4); Text: " & text)
                    End Select
                ' A value line arriving under a section this method does not know, or before any
                ' header has set Unterkategorie, is reported here.
                Case Else
                    Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE (2.5); Text: " & text)
            End Select

        ElseIf text.Contains(":") = True Then

            ' Only crafts, soldiers and transfers have nested headers; a header inside any other
            ' section falls to Case Else (5), which passes no line text.
            Select Case Spielstand.Unterkategorie
                Case "CRAFTS"
                    Select Case True
                        Case text.StartsWith("items:") : Spielstand.Unterkategorie2 = "CRAFTITEMS"
                        Case text.StartsWith("weapons:") : Spielstand.Unterkategorie2 = "CRAFTWEAPONS"
                        ' Routing dest and pilots to UNWICHTIG makes the next level skip every
                        ' value line below them, since that state has an empty case there.
                        Case text.StartsWith("dest:") : Spielstand.Unterkategorie2 = "UNWICHTIG"
                        Case text.StartsWith("vehicles:") : Spielstand.Unterkategorie2 = "CRAFTVEHICLE"
                        Case text.StartsWith("pilots:") : Spielstand.Unterkategorie2 = "UNWICHTIG"
                        Case Else
                            Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE (3); Text: " & text)
                    End Select
                Case "SOLDIERS"
                    Select Case True
                        Case text.StartsWith("craft:") : Spielstand.Unterkategorie2 = "SOLDIER_CRAFT"
                        Case text.StartsWith("equipmentLayout:") : Spielstand.Unterkategorie2 = "UNWICHTIG"
                        ' The line number of the initialStats header is kept for the soldier so it
                        ' can be located again later in the save text.
                        Case text.StartsWith("initialStats:")
                            Spielstand.Unterkategorie2 = "INITIALSTATS"

                            'Hier erweiterte Spielstand bearbeiten*********************************************
                            Spielstand.basis(Spielstand.basis.Length - 1).Soldaten(Spielstand.basis(Spielstand.basis.Length - 1).Soldaten.Length - 1).ZeileInitialStats = Spielstand.IndexAktuelleZeile
                            ' The same position is written into the enhanced copy. Both writes
                            ' address the last soldier of the last base, so they rely on that
                            ' soldier already being appended to both arrays; with an empty base or
                            ' soldier array the index would be -1.
                            Enhanced.SpielstandEnhanced.basis(Enhanced.SpielstandEnhanced.basis.Length - 1).Soldaten(Enhanced.SpielstandEnhanced.basis(Enhanced.SpielstandEnhanced.basis.Length - 1).Soldaten.Length - 1).ZeileInitialStats = Spielstand.IndexAktuelleZeile

                        ' Mirrors initialStats: the header line of the current stats is kept in
                        ' both the normal and the enhanced record.
                        Case text.StartsWith("currentStats:")
                            Spielstand.Unterkategorie2 = "CURRENTSTATS"


                            'Hier erweiterte Spielstand bearbeiten*********************************************
                            Spielstand.basis(Spielstand.basis.Length - 1).Soldaten(Spielstand.basis(Spielstand.basis.Length - 1).Soldaten.Length - 1).ZeileCurrentStats = Spielstand.IndexAktuelleZeile
                            Enhanced.SpielstandEnhanced.basis(Enhanced.SpielstandEnhanced.basis.Length - 1).Soldaten(Enhanced.SpielstandEnhanced.basis(Enhanced.SpielstandEnhanced.basis.Length - 1).Soldaten.Length - 1).ZeileCurrentStats = Spielstand.IndexAktuelleZeile
                        ' The next-level method has no case for DIARY, so value lines under a
                        ' diary pass through it without being stored or reported.
                        Case text.StartsWith("diary:") : Spielstand.Unterkategorie2 = "DIARY"
                        Case text.StartsWith("previousTransformations:") 'NICHT MEHR UNTERSTÜTZEN, VERBRAUCHER
                        Case Else
                            Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE (4); Text: " & text)
                    End Select

                Case "TRANSFERS"
                    Select Case True
                        Case text.StartsWith("craft:") : Spielstand.Unterkategorie2 = "TRANSFER_CRAFT"
                        Case text.StartsWith("soldier:") : Spielstand.Unterkategorie2 = "TRANSFER_SOLDIER"
                        Case Else
                            Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE (4.1); Text: " & text)
                    End Select
                Case Else
                    Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE (5)")
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Handles keys two levels below a base section, choosing their meaning by
    ''' Spielstand.Unterkategorie2. A value line whose Unterkategorie2 matches no case, such as
    ''' DIARY, is ignored silently because this Select has no Case Else.
    ''' </summary>
    Private Sub AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2(ByVal text As String)
        Dim WertDerZeile As String = String.Empty
        If text.Contains(": ") = True Then
            WertDerZeile = text.Substring(text.IndexOf(":") + 2)

            Select Case Spielstand.Unterkategorie2
                '############################################ CRAFT.ITEMS ############################################
                Case "CRAFTWEAPONS"
                    Select Case True
                        Case text.StartsWith("type: ") : Basis_Wert_zuweisen("CRAFT_WEAPON_TYPE", WertDerZeile)
                        Case text.StartsWith("ammo: ") : Basis_Wert_zuweisen("CRAFT_WEAPON_AMMO", WertDerZeile)
                        Case text.StartsWith("rearming: ") : Basis_Wert_zuweisen("CRAFT_WEAPON_REARMING", WertDerZeile)
                        Case Else
                            Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2 (1); Text: " & text)
                    End Select
                ' Craft items are stored as whole lines so the item name, which is the key,
                ' reaches the receiver together with the count.
                Case "CRAFTITEMS"
                    Basis_Wert_zuweisen("CRAFT_ITEMS", text)
                Case "CRAFTVEHICLE"
                    ' Only the type line of a vehicle is stored, as the whole line; other vehicle
                    ' keys are skipped without a report.
                    If text.StartsWith("type: ") = True Then Basis_Wert_zuweisen("CRAFT_VEHICLE", text)

                    '############################################ SOLDIER_STATISTIKEN ############################################
                Case "CURRENTSTATS"
                    ' The stat key becomes part of the tag name. Example: "firing: 60" gives key
                    ' "firing", so Basis_Wert_zuweisen receives "SOLDIER_CURRENT_FIRING" with
                    ' value "60". Any stat key is thus accepted without listing it, and the
                    ' receiver decides which tags it knows.
                    WertDerZeile = text.Substring(0, text.IndexOf(":"))
                    Dim WertGESAMT As String = text.Substring(text.IndexOf(":") + 2)
                    Basis_Wert_zuweisen("SOLDIER_CURRENT_" & WertDerZeile.ToUpper, WertGESAMT)
                ' Same derivation as current stats but with the SOLDIER_INITIAL_ prefix, so
                ' "health: 40" becomes "SOLDIER_INITIAL_HEALTH" with "40".
                Case "INITIALSTATS"
                    WertDerZeile = text.Substring(0, text.IndexOf(":"))

                    Dim WertGESAMT As String = text.Substring(text.IndexOf(":") + 2)
                    Basis_Wert_zuweisen("SOLDIER_INITIAL_" & WertDerZeile.ToUpper, WertGESAMT)


                    '############################################ TRANSFER ############################################
                Case "TRANSFER_CRAFT"
                    ' From a transferred craft only the type is kept; every other value line is
                    ' skipped.
                    If text.StartsWith("type: ") = True Then Basis_Wert_zuweisen("TRANSFER_CRAFT_TYPE", WertDerZeile)
                ' No Case Else here, so keys other than type and id under a soldier's craft are
                ' dropped without a report.
                Case "SOLDIER_CRAFT"
                    Select Case True
                        Case text.StartsWith("type: ") : Basis_Wert_zuweisen("TRANSFER_SOLDIER_CRAFT_TYPE", WertDerZeile)
                        Case text.StartsWith("id: ") : Basis_Wert_zuweisen("TRANSFER_SOLDIER_CRAFT_ID", WertDerZeile)
                    End Select
                Case "TRANSFER_SOLDIER"
                    Select Case True
                        Case text.StartsWith("hours: ") : Basis_Wert_zuweisen("TRANSFER_SOLDIER_HOUR", WertDerZeile)
                        Case text.StartsWith("improvement: "), text.StartsWith("psiStrImprovement: ")
                        Case text.StartsWith("id: ") : Basis_Wert_zuweisen("TRANSFERS_SOLDIER_ID", WertDerZeile)
                        Case text.StartsWith("name: ") : Basis_Wert_zuweisen("TRANSFERS_SOLDIER_NAME", WertDerZeile)
                        Case text.StartsWith("rank: ") : Basis_Wert_zuweisen("TRANSFERS_SOLDIER_RANK", WertDerZeile)
                        Case text.StartsWith("kills: ") : Basis_Wert_zuweisen("TRANSFERS_SOLDIER_KILLS", WertDerZeile)
                        Case text.StartsWith("armor: ") : Basis_Wert_zuweisen("TRANSFERS_SOLDIER_ARMOR", WertDerZeile)
                        Case text.StartsWith("gender: ") : Basis_Wert_zuweisen("TRANSFERS_SOLDIER_GENDER", WertDerZeile)
                        Case text.StartsWith("look: ") : Basis_Wert_zuweisen("TRANSFERS_SOLDIER_LOOK", WertDerZeile)
                        Case text.StartsWith("missions: ") : Basis_Wert_zuweisen("TRANSFERS_SOLDIER_MISSIONS", WertDerZeile)
                        Case text.StartsWith("recovery: ") : Basis_Wert_zuweisen("TRANSFERS_SOLDIER_RECOVERY", WertDerZeile)
                        Case text.StartsWith("type: ") : Basis_Wert_zuweisen("TRANSFERS_SOLDIER_TYPE", WertDerZeile)
                        Case text.StartsWith("nationality: "), text.StartsWith("lookVariant: "), text.StartsWith("corpseRecovered: "), text.StartsWith("tags: ")
                        Case Else
                            Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2 (1.5); Text: " & text)
                    End Select


                Case "UNWICHTIG" 'Lese ich nicht aus!
            End Select
        ElseIf text.Contains(":") = True Then


            ' A header here ends the current nested list. Only CRAFTWEAPONS, TRANSFER_CRAFT and
            ' TRANSFER_SOLDIER can switch further; a header met in any other state is reported
            ' through Case Else (4).
            Select Case Spielstand.Unterkategorie2

                ' After a craft's weapons list, its sibling headers items and dest must be caught
                ' here, because their lines reach this method rather than the previous level.
                Case "CRAFTWEAPONS"
                    Select Case True
                        Case text.StartsWith("items:") : Spielstand.Unterkategorie2 = "CRAFTITEMS"
                        Case text.StartsWith("weapons:") : Spielstand.Unterkategorie2 = "CRAFTWEAPONS"
                        Case text.StartsWith("dest:") : Spielstand.Unterkategorie2 = "UNWICHTIG"
                        Case Else
                            Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2 (2); Text: " & text)
                    End Select
                Case "TRANSFER_CRAFT"
                    Select Case True
                        ' These are the keys of a transferred craft that appear as headers; they
                        ' are accepted so they are not reported, and Unterkategorie2 stays
                        ' TRANSFER_CRAFT.
                        Case text.StartsWith("lon:"), text.StartsWith("lat:"), text.StartsWith("speedLat:"), text.StartsWith("speedLon:"),
                             text.StartsWith("weapons:"), text.StartsWith("id:"), text.StartsWith("speedRadian:"), text.StartsWith("fuel:"),
                             text.StartsWith("damage:"), text.StartsWith("speed:"), text.StartsWith("items:"), text.StartsWith("status:"),
                             text.StartsWith("vehicles:")
                        Case Else
                            Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2 (3); Text: " & text)
                    End Select
                ' Inside a transferred soldier the headers set UnterkategorieSoldierStats and
                ' leave Unterkategorie2 at TRANSFER_SOLDIER, so soldier keys and stat blocks are
                ' tracked by separate state fields.
                Case "TRANSFER_SOLDIER"
                    Select Case True
                        Case text.StartsWith("diary:"), text.StartsWith("craft:"), text.StartsWith("equipmentLayout:")
                            Spielstand.UnterkategorieSoldierStats = "UNWICHTIG"
                        ' These two values are read by AUSWERTUNG_BASISDATEN_UNTERKATEGORIE3,
                        ' which stores the stats under TRANSFERS_SOLDIER_ tags.
                        Case text.StartsWith("initialStats:") : Spielstand.UnterkategorieSoldierStats = "INITIALSTATS"
                        Case text.StartsWith("currentStats:") : Spielstand.UnterkategorieSoldierStats = "CURRENTSTATS"
                        Case text.StartsWith("previousTransformations:")
                        Case Else
                            Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2 (3.5); Text: " & text)
                    End Select
                Case Else
                    Case_else_meldung("Form1- AUSWERTUNG_BASISDATEN_UNTERKATEGORIE2 (4); Text: " & text)
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Handles the stat lines of a transferred soldier, turning each key into a tag name the same
    ''' way as the soldier stats one level up but with a TRANSFERS_SOLDIER_ prefix. Example:
    ''' "bravery: 30" under CURRENTSTATS becomes "TRANSFERS_SOLDIER_CURRENT_BRAVERY" with value
    ''' "30".
    ''' </summary>
    Private Sub AUSWERTUNG_BASISDATEN_UNTERKATEGORIE3(ByVal text As String)
        Dim WertDerZeile As String = String.Empty
        If text.Contains(": ") = True Then

            ' Any other state, including UNWICHTIG set for diary, craft or equipmentLayout,
            ' matches no case, so those lines are dropped without a report.
            Select Case Spielstand.UnterkategorieSoldierStats
                Case "CURRENTSTATS"
                    WertDerZeile = text.Substring(0, text.IndexOf(":"))
                    Dim WertGESAMT As String = text.Substring(text.IndexOf(":") + 2)
                    Basis_Wert_zuweisen("TRANSFERS_SOLDIER_CURRENT_" & WertDerZeile.ToUpper, WertGESAMT)
                Case "INITIALSTATS"
                    WertDerZeile = text.Substring(0, text.IndexOf(":"))
                    Dim WertGESAMT As String = text.Substring(text.IndexOf(":") + 2)
                    Basis_Wert_zuweisen("TRANSFERS_SOLDIER_INITIAL_" & WertDerZeile.ToUpper, WertGESAMT)
            End Select

        ElseIf text.Contains(":") = False Then
            ' A header line (colon without following space) is ignored at this level; only a line
            ' with no colon at all is reported.
            Case_else_meldung("AUSWERTUNG_BASISDATEN_UNTERKATEGORIE3 (1); Text: " & text)
        End If
    End Sub

#End Region

End Class
