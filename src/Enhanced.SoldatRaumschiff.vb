' Keeps the loaded savefile text and the parsed model in step when the user edits a soldier's
' stats or a craft's fuel, damage, weapons and ammo. Each edit finds its text line in
' DateiinhaltSavefileEditedEnhanced by searching for the key followed by the value the model in
' SpielstandEnhanced currently holds, starting from a line number stored for that soldier, craft
' or craft weapon. The line is then rebuilt through Form1.ZeilenKategorieErmitteln and
' Form1.WertManipulieren, and the new value goes into the model. Because the search text comes
' from the model, the model has to be updated after each write, or the next edit would look for a
' line that no longer exists. When the line cannot be found, the control is set back to the model
' value while form_Load is True, so the change event raised by that assignment does nothing.
' Weapon changes run through SetCraftWeapon, SetCraftWeaponAmmo and CraftWeaponRearmingSetzen,
' with the maximum ammo taken from Form1.Rulesets.
Partial Public Class Enhanced
    Inherits System.Windows.Forms.Form

#Region "Soldaten"

    ''' <summary>
    ''' Writes the edited health value into the savefile text and the model. The nine other soldier
    ''' handlers below work the same way and differ only in the key and the model field they touch.
    ''' </summary>
    Private Sub CustomUpDownSoldierGesundheit_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownSoldierGesundheit.ValueChanged
        ' form_Load is True while values are set from code, both while the form fills its controls
        ' and in the revert branch below. Checking it here keeps those assignments from being
        ' written back into the file.
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                ' The handler does nothing while SubIndex is -1. With that check passed,
                ' BasisIndex and SoldatenIndex are used as they stand, with no range check of
                ' their own.
                If Not SubIndex = -1 Then
                    ' The search starts at the line recorded for this soldier's current stats
                    ' block, so an identical health line belonging to another soldier is not
                    ' matched.
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileCurrentStats
                    ' The search text includes the old value taken from the model. For example, if
                    ' the model holds 50, the lookup is for "          health: 50". If the text
                    ' and the model disagree, no line matches and -1 comes back.
                    Dim Index As Integer = IndexErmittelnEQUAL("          health: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.health, True, ZeileStart, 11)
                    If Not Index = -1 Then
                        ' The line category found here and the new value are handed to
                        ' WertManipulieren, which produces the replacement line.
                        Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
                        DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, CustomUpDownSoldierGesundheit.Value.ToString)
                        ' The model is updated only after the text has been written. The next edit
                        ' searches for "health: 60" after a change from 50 to 60, so leaving this
                        ' step out would make every later edit fail and revert.
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.health = CInt(CustomUpDownSoldierGesundheit.Value)
                    Else
                        ' Revert path: no matching line was found, so nothing is written. The
                        ' control is set back to the model value, and the flag is raised so that
                        ' the change event this assignment raises skips writing.
                        form_Load = True
                        CustomUpDownSoldierGesundheit.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.health
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same search, write and model update as the health handler, applied to bravery.
    ''' </summary>
    Private Sub CustomUpDownSoldierMut_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownSoldierMut.ValueChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileCurrentStats
                    Dim Index As Integer = IndexErmittelnEQUAL("          bravery: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.bravery, True, ZeileStart, 11)
                    If Not Index = -1 Then
                        Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
                        DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, CustomUpDownSoldierMut.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.bravery = CInt(CustomUpDownSoldierMut.Value)
                    Else
                        form_Load = True
                        CustomUpDownSoldierMut.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.bravery
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as above, applied to reactions.
    ''' </summary>
    Private Sub CustomUpDownSoldierReaktion_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownSoldierReaktion.ValueChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileCurrentStats
                    Dim Index As Integer = IndexErmittelnEQUAL("          reactions: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.reactions, True, ZeileStart, 11)
                    If Not Index = -1 Then
                        Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
                        DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, CustomUpDownSoldierReaktion.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.reactions = CInt(CustomUpDownSoldierReaktion.Value)
                    Else
                        form_Load = True
                        CustomUpDownSoldierReaktion.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.reactions
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as above, applied to firing.
    ''' </summary>
    Private Sub CustomUpDownSoldierSchussgenauigkeit_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownSoldierSchussgenauigkeit.ValueChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileCurrentStats
                    Dim Index As Integer = IndexErmittelnEQUAL("          firing: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.firing, True, ZeileStart, 11)
                    If Not Index = -1 Then
                        Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
                        DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, CustomUpDownSoldierSchussgenauigkeit.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.firing = CInt(CustomUpDownSoldierSchussgenauigkeit.Value)
                    Else
                        form_Load = True
                        CustomUpDownSoldierSchussgenauigkeit.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.firing
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as above, applied to throwing.
    ''' </summary>
    Private Sub CustomUpDownSoldierWurfgenauigkeit_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownSoldierWurfgenauigkeit.ValueChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileCurrentStats
                    Dim Index As Integer = IndexErmittelnEQUAL("          throwing: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.throwing, True, ZeileStart, 11)
                    If Not Index = -1 Then
                        Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
                        DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, CustomUpDownSoldierWurfgenauigkeit.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.throwing = CInt(CustomUpDownSoldierWurfgenauigkeit.Value)
                    Else
                        form_Load = True
                        CustomUpDownSoldierWurfgenauigkeit.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.throwing
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as above, applied to strength.
    ''' </summary>
    Private Sub CustomUpDownSoldierStärke_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownSoldierStärke.ValueChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileCurrentStats
                    Dim Index As Integer = IndexErmittelnEQUAL("          strength: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.strength, True, ZeileStart, 11)
                    If Not Index = -1 Then
                        Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
                        DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, CustomUpDownSoldierStärke.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.strength = CInt(CustomUpDownSoldierStärke.Value)
                    Else
                        form_Load = True
                        CustomUpDownSoldierStärke.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.strength
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as above, applied to psiStrength.
    ''' </summary>
    Private Sub CustomUpDownSoldierPsionischeStärke_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownSoldierPsionischeStärke.ValueChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileCurrentStats
                    Dim Index As Integer = IndexErmittelnEQUAL("          psiStrength: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.psiStrength, True, ZeileStart, 11)
                    If Not Index = -1 Then
                        Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
                        DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, CustomUpDownSoldierPsionischeStärke.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.psiStrength = CInt(CustomUpDownSoldierPsionischeStärke.Value)
                    Else
                        form_Load = True
                        CustomUpDownSoldierPsionischeStärke.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.psiStrength
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as above, applied to psiSkill.
    ''' </summary>
    Private Sub CustomUpDownSoldierPsionischeFähigkeiten_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownSoldierPsionischeFähigkeiten.ValueChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileCurrentStats
                    Dim Index As Integer = IndexErmittelnEQUAL("          psiSkill: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.psiSkill, True, ZeileStart, 11)
                    If Not Index = -1 Then
                        Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
                        DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, CustomUpDownSoldierPsionischeFähigkeiten.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.psiSkill = CInt(CustomUpDownSoldierPsionischeFähigkeiten.Value)
                    Else
                        form_Load = True
                        CustomUpDownSoldierPsionischeFähigkeiten.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.psiSkill
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Missions sit at a shallower indent than the stat keys, eight spaces instead of ten, and are
    ''' stored directly on the soldier rather than in Currentstats. The search still starts at the
    ''' current stats line.
    ''' </summary>
    Private Sub CustomUpDownSoldierMissions_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownSoldierMissions.ValueChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileCurrentStats
                    ' The key text and its leading spaces must match the file exactly. With
                    ' Missions at 3 in the model, the search text is "        missions: 3".
                    Dim Index As Integer = IndexErmittelnEQUAL("        missions: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Missions, True, ZeileStart, -1)
                    If Not Index = -1 Then
                        Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
                        DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, CustomUpDownSoldierMissions.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Missions = CInt(CustomUpDownSoldierMissions.Value)
                    Else
                        form_Load = True
                        CustomUpDownSoldierMissions.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Missions
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as missions, applied to the kills counter on the soldier.
    ''' </summary>
    Private Sub CustomUpDownSoldierAbschüsse_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownSoldierAbschüsse.ValueChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileCurrentStats
                    Dim Index As Integer = IndexErmittelnEQUAL("        kills: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Kills, True, ZeileStart, -1)
                    If Not Index = -1 Then
                        Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
                        DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, CustomUpDownSoldierAbschüsse.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Kills = CInt(CustomUpDownSoldierAbschüsse.Value)
                    Else
                        form_Load = True
                        CustomUpDownSoldierAbschüsse.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Kills
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
#End Region
#Region "Raumschiff"
    ''' <summary>
    ''' Writes a new fuel value for the selected craft and then refreshes the craft status display.
    ''' The search starts at the line recorded as the beginning of this craft.
    ''' </summary>
    Private Sub CustomUpDownCraftFuel_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownCraftFuel.ValueChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).ZeileCraftBeginn
                    ' The first attempt looks for fuel as an ordinary indented key.
                    Dim Index As Integer = IndexErmittelnEQUAL("        fuel: " & SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Fuel, False, ZeileStart, 20)
                    ' The fallback looks for the same key written as the first entry of a list
                    ' item, with a leading "- ". Only if both searches return -1 does the control
                    ' revert.
                    If Index = -1 Then Index = IndexErmittelnEQUAL("      - fuel: " & SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Fuel, True, ZeileStart, 20)
                    If Not Index = -1 Then
                        Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
                        DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, CustomUpDownCraftFuel.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Fuel = CInt(CustomUpDownCraftFuel.Value)
                        ' Runs only after text and model both hold the new fuel, so the status
                        ' display shows the edited value.
                        ShowCraftStatus()
                    Else
                        form_Load = True
                        CustomUpDownCraftFuel.Value = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Fuel
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The search, the write, the rearming update and the status refresh are all left to
    ''' SetCraftWeaponAmmo for weapon slot 0. This handler only reverts the control when that call
    ''' reports False.
    ''' </summary>
    Private Sub CustomUpDownCraftAmmo1_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownCraftAmmo1.ValueChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    ' The decimal control value goes through CInt, which rounds it to an Integer
                    ' before it is written.
                    If Not SetCraftWeaponAmmo(0, CInt(CustomUpDownCraftAmmo1.Value)) Then
                        form_Load = True
                        CustomUpDownCraftAmmo1.Value = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(0).Ammo
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the first ammo handler, but for weapon slot 1.
    ''' </summary>
    Private Sub CustomUpDownCraftAmmo2_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownCraftAmmo2.ValueChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    If Not SetCraftWeaponAmmo(1, CInt(CustomUpDownCraftAmmo2.Value)) Then
                        form_Load = True
                        CustomUpDownCraftAmmo2.Value = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(1).Ammo
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Scans Form1.Rulesets from the start and returns Value from the first entry whose Name equals
    ''' the weapon type and whose XCOM_Version matches the loaded savegame.
    ''' </summary>
    Private Function GetMaxAmmo(ByVal Weapon As String) As Integer
        For n = 0 To Form1.Rulesets.Length - 1
            ' Entries for other XCOM versions are skipped even when the name matches, so the same
            ' weapon name can carry a different maximum per version.
            If Form1.Rulesets(n).Name = Weapon AndAlso Form1.Rulesets(n).XCOM_Version = SpielstandEnhanced.int_XCOM_Version Then Return Form1.Rulesets(n).Value

        Next n
        ' -1 means no ruleset was found. Callers check for it before using the value as a maximum.
        Return -1
    End Function
    ''' <summary>
    ''' Uses the same version-filtered ruleset scan as GetMaxAmmo, matched on the craft name.
    ''' </summary>
    Private Function GetMaxFuel(ByVal Craft As String, ByVal MaxFuel As Integer) As Integer
        For n = 0 To Form1.Rulesets.Length - 1
            If Form1.Rulesets(n).Name = Craft AndAlso Form1.Rulesets(n).XCOM_Version = SpielstandEnhanced.int_XCOM_Version Then Return Form1.Rulesets(n).Value

        Next n
        ' Unlike GetMaxAmmo, a failed lookup returns the caller's MaxFuel instead of -1.
        Return MaxFuel
    End Function
    ''' <summary>
    ''' Returns True only when the ammo line for the given weapon slot was found and rewritten. On
    ''' False, neither the text nor the model has been changed.
    ''' </summary>
    Private Function SetCraftWeaponAmmo(ByVal CraftWeaponIndex As Integer, ByVal Ammo As Integer) As Boolean
        Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(CraftWeaponIndex).ZeileCraftWeaponBeginn
        ' The search starts at the recorded start line of this craft weapon and uses the ammo
        ' count currently held in the model, such as "            ammo: 40".
        Dim Index As Integer = IndexErmittelnEQUAL("            ammo: " & SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(CraftWeaponIndex).Ammo, False, ZeileStart, 3)
        ' The fallback matches ammo written as the first key of a list entry, two columns further
        ' left with "- " in front.
        If Index = -1 Then Index = IndexErmittelnEQUAL("          - ammo: " & SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(CraftWeaponIndex).Ammo, True, ZeileStart, 3)

        If Not Index = -1 Then
            Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
            DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, Ammo.ToString)
            SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(CraftWeaponIndex).Ammo = Ammo
            ' After the ammo changes, the rearming flag is recalculated against the ruleset
            ' maximum for the weapon's current type. Type must therefore already hold the
            ' untranslated name that the rulesets use.
            CraftWeaponRearmingSetzen(CraftWeaponIndex, GetMaxAmmo(SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(CraftWeaponIndex).Type))
            ShowCraftStatus()
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Sets the rearming flag from the ammo in the model: "true" while the ammo is below MaxAmmo,
    ''' "false" otherwise.
    ''' </summary>
    Private Sub CraftWeaponRearmingSetzen(ByVal CraftWeaponIndex As Integer, ByVal MaxAmmo As Integer)
        Dim Rearming As String = "false"
        ' Example: with MaxAmmo 50, ammo 30 gives "true" and ammo 50 gives "false". When
        ' GetMaxAmmo returned -1, any ammo of -1 or more gives "false".
        If SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(CraftWeaponIndex).Ammo < MaxAmmo Then Rearming = "true"

        Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(CraftWeaponIndex).ZeileCraftWeaponBeginn
        Dim Index As Integer = IndexErmittelnEQUAL("            rearming: " & SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(CraftWeaponIndex).rearming, False, ZeileStart, 3)
        If Index = -1 Then Index = IndexErmittelnEQUAL("          - rearming: " & SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(CraftWeaponIndex).rearming, True, ZeileStart, 3)

        If Not Index = -1 Then
            Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
            ' If neither search matches, nothing is written and the model keeps its old flag.
            SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(CraftWeaponIndex).rearming = Rearming
            DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, Rearming)
        End If
    End Sub
    ''' <summary>
    ''' Changes the weapon type in slot CraftWeaponIndex. It returns False, with nothing changed,
    ''' when the type line is missing or when the displayed name cannot be mapped back to an
    ''' original weapon name.
    ''' </summary>
    Private Function SetCraftWeapon(ByVal CraftWeapon As String, ByVal CraftWeaponIndex As Integer) As Boolean
        Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(CraftWeaponIndex).ZeileCraftWeaponBeginn
        ' The line is located by the weapon type the model currently stores, which is the
        ' untranslated name, so the search text matches the file.
        Dim Index As Integer = IndexErmittelnEQUAL("            type: " & SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(CraftWeaponIndex).Type, False, ZeileStart, 3)
        If Index = -1 Then Index = IndexErmittelnEQUAL("          - type: " & SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(CraftWeaponIndex).Type, True, ZeileStart, 3)

        If Not Index = -1 Then
            Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
            ' CraftWeapon is passed ByRef. On success it is replaced by the original name, so both
            ' the file and the model receive the untranslated form and never the displayed text.
            If GetEnglischWeapon(CraftWeapon) = False Then Return False
            DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, CraftWeapon)
            SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(CraftWeaponIndex).Type = CraftWeapon
            Return True
        End If

        Return False
    End Function
    ''' <summary>
    ''' Handles a new weapon being chosen in slot 0. The handler writes the type, then, if a ruleset
    ''' maximum exists, fills the ammo to that maximum and updates the rearming flag.
    ''' </summary>
    Private Sub ComboBoxCraftCraftweapon1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCraftCraftweapon1.SelectedIndexChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    ' SelectedItem holds the translated display text, and SetCraftWeapon converts
                    ' it back before writing.
                    If Not SetCraftWeapon(ComboBoxCraftCraftweapon1.SelectedItem.ToString, 0) Then
                        form_Load = True
                        ' On failure, the combo box goes back to the translated form of the stored
                        ' type, with form_Load raised so this handler does not run again.
                        ComboBoxCraftCraftweapon1.SelectedItem = Form1.Übersetzung(SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(0).Type)
                        form_Load = False
                        Exit Sub
                    End If
                    ' When no ruleset matches the new type, the ammo control and the ammo in the
                    ' file are left as they are.
                    If Not GetMaxAmmo(SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(0).Type) = -1 Then
                        form_Load = True
                        ' The maximum and the value are set while form_Load is True, so the ammo
                        ' handler's change event does not write anything. The write happens in the
                        ' explicit call below.
                        CustomUpDownCraftAmmo1.Maximum = GetMaxAmmo(SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(0).Type)
                        CustomUpDownCraftAmmo1.Value = CustomUpDownCraftAmmo1.Maximum
                        form_Load = False
                        ' For example, a ruleset maximum of 50 sets the control to 50, writes
                        ' "ammo: 50" and leaves rearming at "false".
                        If Not SetCraftWeaponAmmo(0, CInt(CustomUpDownCraftAmmo1.Value)) Then
                            form_Load = True
                            CustomUpDownCraftAmmo1.Value = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(0).Ammo
                            form_Load = False
                            Exit Sub
                        Else
                            ' Uses the control's Maximum, which equals the ruleset value just
                            ' assigned, as the limit when comparing ammo for the rearming flag.
                            CraftWeaponRearmingSetzen(0, CInt(CustomUpDownCraftAmmo1.Maximum))
                            ShowCraftStatus()
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Maps a displayed weapon name back to its original by a linear search of Raumschiffwaffe on
    ''' Übersetzt. The result is written into the ByRef argument.
    ''' </summary>
    Private Function GetEnglischWeapon(ByRef Weapon As String) As Boolean
        For n = 0 To Raumschiffwaffe.Length - 1
            If Weapon = Raumschiffwaffe(n).Übersetzt Then
                ' The first match wins. Any later entries with the same translated text are never
                ' reached.
                Weapon = Raumschiffwaffe(n).Original
                Return True
            End If
        Next n
        ' Shows an error box to the user before returning False, so callers only need to revert
        ' the control.
        MessageBox.Show(Form1.Sprache.CraftWeaponNotFound, Form1.Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return False
    End Function
    ''' <summary>
    ''' Same flow as the slot 0 handler, applied to weapon slot 1 and the second ammo control.
    ''' </summary>
    Private Sub ComboBoxCraftCraftweapon2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCraftCraftweapon2.SelectedIndexChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    If Not SetCraftWeapon(ComboBoxCraftCraftweapon2.SelectedItem.ToString, 1) Then
                        form_Load = True
                        ComboBoxCraftCraftweapon2.SelectedItem = Form1.Übersetzung(SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(1).Type)
                        form_Load = False
                        Exit Sub
                    End If
                    If Not GetMaxAmmo(SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(1).Type) = -1 Then
                        form_Load = True
                        CustomUpDownCraftAmmo2.Maximum = GetMaxAmmo(SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(1).Type)
                        CustomUpDownCraftAmmo2.Value = CustomUpDownCraftAmmo2.Maximum
                        form_Load = False
                        If Not SetCraftWeaponAmmo(1, CInt(CustomUpDownCraftAmmo2.Value)) Then
                            form_Load = True
                            CustomUpDownCraftAmmo2.Value = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(1).Ammo
                            form_Load = False
                            Exit Sub
                        Else
                            CraftWeaponRearmingSetzen(1, CInt(CustomUpDownCraftAmmo2.Maximum))
                            ShowCraftStatus()
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the new craft damage to the file and the model using the same two-form search as
    ''' fuel, then refreshes the craft status display.
    ''' </summary>
    Private Sub CustomUpDownCraftDamage_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownCraftDamage.ValueChanged
        If Not form_Load Then
            If Form1.Savefile_eingelesen Then
                If Not SubIndex = -1 Then
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).ZeileCraftBeginn
                    ' The first search looks for an indented "damage:" key holding the model's
                    ' current damage. If that fails, the list-entry form with a leading "- " is
                    ' tried next.
                    Dim Index As Integer = IndexErmittelnEQUAL("        damage: " & SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Damage, False, ZeileStart, 20)
                    If Index = -1 Then Index = IndexErmittelnEQUAL("      - damage: " & SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Damage, True, ZeileStart, 20)
                    If Not Index = -1 Then
                        Dim Kategory As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(Index))
                        DateiinhaltSavefileEditedEnhanced(Index) = Form1.WertManipulieren(Kategory, CustomUpDownCraftDamage.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Damage = CInt(CustomUpDownCraftDamage.Value)
                        ShowCraftStatus()
                    Else
                        form_Load = True
                        CustomUpDownCraftDamage.Value = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Damage
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub

#End Region

End Class
