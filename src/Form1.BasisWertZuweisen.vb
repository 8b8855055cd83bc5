' Copies one parsed save-game entry into the in-memory game state. Each entry is a category string
' plus a raw text value. Every write lands on the last base in Spielstand.basis and, inside that
' base, on the last craft, soldier, facility, transfer, research project or production. A caller
' must therefore grow those arrays before passing the entries that belong to a new element. Each
' value is written twice, into Spielstand and into Enhanced.SpielstandEnhanced, at the same
' indexes, which keeps the two structures parallel. For craft items, craft vehicles and base
' items, the method calls Neue_Basis_Unterkategorie_instanzieren first and looks up the last index
' only afterwards.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kategorie picks the target field and Wert is the text read for it. Wert is converted with
    ''' CInt or CBool where the field is numeric or boolean, and otherwise stored as it is.
    ''' Zeilenindex defaults to -1 and is used only by the engineer, scientist and base-item
    ''' categories; all other categories ignore it. A Kategorie with no matching Case falls through
    ''' the Select and changes nothing, without raising an error.
    ''' </summary>
    Private Sub Basis_Wert_zuweisen(ByVal Kategorie As String, ByVal Wert As String, ByVal Optional Zeilenindex As Integer = -1)

        ' All seven last indexes are computed up front on every call, whatever the category. The
        ' last base and each of its Schiffe, Soldaten, Gebäude, Transfers, Forschungsprojekte and
        ' Produktionen arrays must therefore exist; an array that is Nothing throws
        ' NullReferenceException here even for an unrelated category such as NAME. An empty basis
        ' gives -1, and the next line then fails with IndexOutOfRangeException.
        Dim Last_Index_Base As Integer = Spielstand.basis.Length - 1
        ' An empty sub-array yields -1 here without failing; only a category that then indexes
        ' that array throws. Example: with no soldiers yet, Last_Index_Soldier is -1, NAME still
        ' works, but SOLDIER_ID throws IndexOutOfRangeException.
        Dim Last_Index_Craft As Integer = Spielstand.basis(Last_Index_Base).Schiffe.Length - 1
        Dim Last_Index_Soldier As Integer = Spielstand.basis(Last_Index_Base).Soldaten.Length - 1
        Dim Last_Index_Facilities As Integer = Spielstand.basis(Last_Index_Base).Gebäude.Length - 1
        Dim Last_Index_Transfers As Integer = Spielstand.basis(Last_Index_Base).Transfers.Length - 1
        Dim Last_Index_Research As Integer = Spielstand.basis(Last_Index_Base).Forschungsprojekte.Length - 1
        Dim Last_Index_Production As Integer = Spielstand.basis(Last_Index_Base).Produktionen.Length - 1

        ' The indexes come from Spielstand only and are reused for Enhanced.SpielstandEnhanced.
        ' Both structures must therefore have the same array lengths at every level, or the
        ' Enhanced write lands on a different element or goes out of range.
        Select Case Kategorie

            ' The base name is copied unchanged into both structures, with no trimming or
            ' conversion.
            Case "NAME"
                Spielstand.basis(Last_Index_Base).Name = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Name = Wert

            ' Spielstand receives the value by plain assignment, while Enhanced adds it to what it
            ' already holds, so repeated entries for the same base behave differently. Example:
            ' calling with "5" and then "3" leaves Spielstand at 3 and raises the Enhanced count
            ' by 8 in total.
            Case "INGENIEURE"
                ' CInt throws InvalidCastException for non-numeric text. It reads numbers in the
                ' current culture's format and rounds fractional text, going to the even integer
                ' on a tie, so "2.5" becomes 2 and "3.5" becomes 4.
                Spielstand.basis(Last_Index_Base).Ingenieure = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Ingenieure += CInt(Wert)
                Spielstand.basis(Last_Index_Base).IngenieureZeilenIndex = Zeilenindex 'Index speichern für nachträgliche Modifikation
                ' Both structures store the same row index, so either can be used to find the
                ' source line later. When the caller omits the argument, the stored index is -1.
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).IngenieureZeilenIndex = Zeilenindex

            ' Same split as for engineers: plain assignment in Spielstand, accumulation in
            ' Enhanced, and the row index stored in both.
            Case "FORSCHER"
                Spielstand.basis(Last_Index_Base).Forscher = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Forscher += CInt(Wert)
                Spielstand.basis(Last_Index_Base).ForscherZeilenIndex = Zeilenindex
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).ForscherZeilenIndex = Zeilenindex

            ' All scalar CRAFT_ categories target the last craft of the last base. That craft slot
            ' must exist before its first field arrives, because these cases call nothing that
            ' could add one.
            Case "CRAFT_ID"
                Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).ID = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Schiffe(Last_Index_Craft).ID = CInt(Wert)

            Case "CRAFT_FUEL"
                Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).Fuel = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Schiffe(Last_Index_Craft).Fuel = CInt(Wert)

            Case "CRAFT_DAMAGE"
                Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).Damage = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Schiffe(Last_Index_Craft).Damage = CInt(Wert)

            ' Type and Status are kept as raw text, while ID, Fuel and Damage go through CInt.
            Case "CRAFT_TYPE"
                Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).Type = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Schiffe(Last_Index_Craft).Type = Wert

            Case "CRAFT_STATUS"
                Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).Status = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Schiffe(Last_Index_Craft).Status = Wert

            Case "CRAFT_ITEMS"
                ' Unlike the scalar craft fields, an item entry first calls the helper with
                ' CRAFTITEMS and reads the array length only after it returns. The index therefore
                ' reflects the array as that call left it, not the lengths taken at the top of the
                ' method.
                Neue_Basis_Unterkategorie_instanzieren("CRAFTITEMS")
                Dim Last_Index_CraftItems As Integer = Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftitems.Length - 1
                ' Wert has the form name, colon, one separator character, count. Example: in
                ' "Rifle: 4" the colon sits at 5, so Substring(7) gives "4", and the name part
                ' below is Substring(0, 5) = "Rifle". If the colon is the last character,
                ' Substring starts past the end and throws ArgumentOutOfRangeException. Without
                ' any colon, IndexOf returns -1, the count is read from the second character on,
                ' and CInt throws unless that rest happens to be numeric.
                Dim Wert_Exact As String = Wert.Substring(Wert.IndexOf(":") + 2)
                Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftitems(Last_Index_CraftItems).Anzahl = CInt(Wert_Exact)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftitems(Last_Index_CraftItems).Anzahl = CInt(Wert_Exact)
                ' The name is cut again from the original Wert, not from the count just read. The
                ' count is assigned first, so a bad count throws before either structure gets a
                ' name, though the helper call has already run.
                Wert_Exact = Wert.Substring(0, Wert.IndexOf(":"))
                Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftitems(Last_Index_CraftItems).Name = Wert_Exact
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftitems(Last_Index_CraftItems).Name = Wert_Exact

            ' A vehicle entry uses the same prefix-colon-value format, but only the text after the
            ' colon and separator is kept, as the vehicle's Type; the prefix is dropped. Example:
            ' "X: Tank" stores "Tank". As with items, the helper runs before the last index is
            ' read.
            Case "CRAFT_VEHICLE"
                Neue_Basis_Unterkategorie_instanzieren("CRAFTVEHICLE")
                Dim Last_Index_CraftVehicle As Integer = Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftvehicle.Length - 1
                Dim Wert_Exact As String = Wert.Substring(Wert.IndexOf(":") + 2)
                Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftvehicle(Last_Index_CraftVehicle).Type = Wert_Exact
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftvehicle(Last_Index_CraftVehicle).Type = Wert_Exact

            ' No helper call comes before the weapon categories, so they write into whatever is
            ' currently the last element of craftweapons. That slot must already exist, and type,
            ' ammo and rearming entries that follow one another all land on the same weapon.
            Case "CRAFT_WEAPON_TYPE"
                Dim Last_Index_CraftWeapons As Integer = Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftweapons.Length - 1
                Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftweapons(Last_Index_CraftWeapons).Type = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftweapons(Last_Index_CraftWeapons).Type = Wert
                ' HasWeapon is set to True only here, on the type entry; ammo and rearming entries
                ' alone leave the flag as it was.
                Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).HasWeapon = True
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Schiffe(Last_Index_Craft).HasWeapon = True

            Case "CRAFT_WEAPON_AMMO"
                Dim Last_Index_CraftWeapons As Integer = Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftweapons.Length - 1
                Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftweapons(Last_Index_CraftWeapons).Ammo = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftweapons(Last_Index_CraftWeapons).Ammo = CInt(Wert)

            ' rearming is stored as the raw string, with no conversion.
            Case "CRAFT_WEAPON_REARMING"
                Dim Last_Index_CraftWeapons As Integer = Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftweapons.Length - 1
                Spielstand.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftweapons(Last_Index_CraftWeapons).rearming = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Schiffe(Last_Index_Craft).craftweapons(Last_Index_CraftWeapons).rearming = Wert

            ' All SOLDIER_ categories target the last soldier of the last base, which must already
            ' exist when its first field arrives.
            Case "SOLDIER_ID"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).ID = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).ID = CInt(Wert)

            Case "SOLDIER_NAME"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Name = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Name = Wert

            ' Rank, gender and look arrive as numbers and are stored as integers in int_Rank,
            ' int_Gender and Look; no mapping to names happens in this method.
            Case "SOLDIER_RANK"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).int_Rank = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).int_Rank = CInt(Wert)

            Case "SOLDIER_KILLS"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Kills = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Kills = CInt(Wert)

            Case "SOLDIER_ARMOR"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Armor = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Armor = Wert

            Case "SOLDIER_TYPE"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Type = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Type = Wert

            Case "SOLDIER_GENDER"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).int_Gender = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).int_Gender = CInt(Wert)

            Case "SOLDIER_LOOK"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Look = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Look = CInt(Wert)

            ' Missions and recovery are copied as read by assignment, so a later entry replaces an
            ' earlier one instead of adding to it, unlike the engineer count in Enhanced.
            Case "SOLDIER_MISSIONS"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Missions = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Missions = CInt(Wert)

            Case "SOLDIER_RECOVERY"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).recovery = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).recovery = CInt(Wert)

            ' Each attribute comes as an INITIAL and a CURRENT variant, written to Initialstats
            ' and Currentstats respectively. The two are set independently, and nothing here
            ' relates a current value to its initial one.
            Case "SOLDIER_INITIAL_STAMINA"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.stamina = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.stamina = CInt(Wert)

            Case "SOLDIER_CURRENT_STAMINA"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.stamina = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.stamina = CInt(Wert)

            Case "SOLDIER_INITIAL_HEALTH"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.health = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.health = CInt(Wert)

            Case "SOLDIER_CURRENT_HEALTH"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.health = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.health = CInt(Wert)

            Case "SOLDIER_INITIAL_TU"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.tu = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.tu = CInt(Wert)

            Case "SOLDIER_CURRENT_TU"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.tu = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.tu = CInt(Wert)

            Case "SOLDIER_INITIAL_STRENGTH"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.strength = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.strength = CInt(Wert)

            Case "SOLDIER_CURRENT_STRENGTH"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.strength = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.strength = CInt(Wert)

            Case "SOLDIER_INITIAL_MELEE"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.melee = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.melee = CInt(Wert)

            Case "SOLDIER_CURRENT_MELEE"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.melee = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.melee = CInt(Wert)

            Case "SOLDIER_INITIAL_REACTIONS"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.reactions = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.reactions = CInt(Wert)

            Case "SOLDIER_CURRENT_REACTIONS"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.reactions = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.reactions = CInt(Wert)

            Case "SOLDIER_INITIAL_THROWING"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.throwing = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.throwing = CInt(Wert)

            Case "SOLDIER_CURRENT_THROWING"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.throwing = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.throwing = CInt(Wert)

            Case "SOLDIER_INITIAL_FIRING"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.firing = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.firing = CInt(Wert)

            Case "SOLDIER_CURRENT_FIRING"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.firing = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.firing = CInt(Wert)

            Case "SOLDIER_INITIAL_BRAVERY"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.bravery = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.bravery = CInt(Wert)

            Case "SOLDIER_CURRENT_BRAVERY"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.bravery = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.bravery = CInt(Wert)

            Case "SOLDIER_INITIAL_PSISTRENGTH"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.psiStrength = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.psiStrength = CInt(Wert)

            Case "SOLDIER_CURRENT_PSISTRENGTH"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.psiStrength = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.psiStrength = CInt(Wert)

            Case "SOLDIER_INITIAL_PSISKILL"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.psiSkill = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Initialstats.psiSkill = CInt(Wert)

            Case "SOLDIER_CURRENT_PSISKILL"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.psiSkill = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Currentstats.psiSkill = CInt(Wert)

            ' CBool accepts "True" or "False" in any letter case, and also numeric text, where 0
            ' becomes False and any other number True. Other text throws InvalidCastException.
            Case "SOLDIER_PSITRAINING"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).psiTraining = CBool(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).psiTraining = CBool(Wert)

            ' Despite the TRANSFER prefix, this category and the next write the Craft and CraftID
            ' fields of the last soldier of the base, not anything in Transfers.
            Case "TRANSFER_SOLDIER_CRAFT_TYPE"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Craft = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).Craft = Wert

            Case "TRANSFER_SOLDIER_CRAFT_ID"
                Spielstand.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).CraftID = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Soldaten(Last_Index_Soldier).CraftID = CInt(Wert)

            ' Base items pass Zeilenindex on to the helper, which the craft item and vehicle calls
            ' do not, and they read the items length only after that call. Count and name are then
            ' split exactly as for craft items: "Ammo: 30" gives Anzahl 30 and Name "Ammo".
            Case "BASE_ITEMS"
                Neue_Basis_Unterkategorie_instanzieren("BASEITEMS", Zeilenindex)
                Dim Last_Index_BaseItems As Integer = Spielstand.basis(Last_Index_Base).Items.Length - 1
                Dim Wert_exact As String = Wert.Substring(Wert.IndexOf(":") + 2)
                Spielstand.basis(Last_Index_Base).Items(Last_Index_BaseItems).Anzahl = CInt(Wert_exact)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Items(Last_Index_BaseItems).Anzahl = CInt(Wert_exact)
                ' The name is taken only after the count has converted, so an entry with a bad
                ' count leaves the new item without a name in both structures.
                Wert_exact = Wert.Substring(0, Wert.IndexOf(":"))
                Spielstand.basis(Last_Index_Base).Items(Last_Index_BaseItems).Name = Wert_exact
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Items(Last_Index_BaseItems).Name = Wert_exact

            ' Coordinates and build time go to the last facility. Y and X arrive as separate
            ' entries, so a facility has both coordinates only after both entries have been
            ' processed, in either order.
            Case "FACILITIES_Y"
                Spielstand.basis(Last_Index_Base).Gebäude(Last_Index_Facilities).Y = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Gebäude(Last_Index_Facilities).Y = CInt(Wert)

            Case "FACILITIES_X"
                Spielstand.basis(Last_Index_Base).Gebäude(Last_Index_Facilities).X = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Gebäude(Last_Index_Facilities).X = CInt(Wert)

            Case "FACILITIES_BUILDTIME"
                Spielstand.basis(Last_Index_Base).Gebäude(Last_Index_Facilities).Buildtime = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Gebäude(Last_Index_Facilities).Buildtime = CInt(Wert)

            Case "FACILITIES_TYPE"
                Spielstand.basis(Last_Index_Base).Gebäude(Last_Index_Facilities).Type = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Gebäude(Last_Index_Facilities).Type = Wert

            ' Transfer categories target the last transfer, which must exist beforehand. Quantity
            ' and hours are converted to integers, while the item identifier stays text.
            Case "TRANSFERS_ITEM_QTY"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).ItemQty = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).ItemQty = CInt(Wert)

            Case "TRANSFERS_ITEM_HOURS"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).hours = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).hours = CInt(Wert)

            Case "TRANSFERS_ITEM_ID"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).ItemID = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).ItemID = Wert

            ' An engineer transfer packs identifier and count into one value, in the same
            ' name-colon-count form as items, and reuses the ItemID and ItemQty fields. Example:
            ' "X: 2" sets ItemQty to 2 and ItemID to "X", with the same failures on a missing or
            ' trailing colon.
            Case "TRANSFERS_ENGINEERS"
                Dim Wert_exact As String = Wert.Substring(Wert.IndexOf(":") + 2)
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).ItemQty = CInt(Wert_exact)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).ItemQty = CInt(Wert_exact)
                Wert_exact = Wert.Substring(0, Wert.IndexOf(":"))
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).ItemID = Wert_exact
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).ItemID = Wert_exact

            ' TRANSFERS_SOLDIER_ categories fill Soldat, the soldier record inside the last
            ' transfer, with the same fields and conversions that the SOLDIER_ categories use for
            ' stationed soldiers.
            Case "TRANSFERS_SOLDIER_ID"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.ID = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.ID = CInt(Wert)

            Case "TRANSFERS_SOLDIER_NAME"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Name = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Name = Wert

            Case "TRANSFERS_SOLDIER_RANK"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.int_Rank = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.int_Rank = CInt(Wert)

            Case "TRANSFERS_SOLDIER_KILLS"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Kills = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Kills = CInt(Wert)

            Case "TRANSFERS_SOLDIER_ARMOR"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Armor = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Armor = Wert

            Case "TRANSFERS_SOLDIER_TYPE"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Type = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Type = Wert

            Case "TRANSFERS_SOLDIER_GENDER"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.int_Gender = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.int_Gender = CInt(Wert)

            Case "TRANSFERS_SOLDIER_LOOK"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Look = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Look = CInt(Wert)

            Case "TRANSFERS_SOLDIER_MISSIONS"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Missions = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Missions = CInt(Wert)

            Case "TRANSFERS_SOLDIER_RECOVERY"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.recovery = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.recovery = CInt(Wert)

            ' Same CBool rules as SOLDIER_PSITRAINING: "True"/"False" in any case or numeric text,
            ' anything else throws.
            Case "TRANSFERS_SOLDIER_PSITRAINING"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.psiTraining = CBool(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.psiTraining = CBool(Wert)

            ' Initial and current stats of a transferred soldier are kept apart, just as for
            ' stationed soldiers.
            Case "TRANSFERS_SOLDIER_INITIAL_STAMINA"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.stamina = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.stamina = CInt(Wert)

            Case "TRANSFERS_SOLDIER_CURRENT_STAMINA"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.stamina = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.stamina = CInt(Wert)

            Case "TRANSFERS_SOLDIER_INITIAL_HEALTH"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.health = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.health = CInt(Wert)

            Case "TRANSFERS_SOLDIER_CURRENT_HEALTH"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.health = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.health = CInt(Wert)

            Case "TRANSFERS_SOLDIER_INITIAL_TU"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.tu = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.tu = CInt(Wert)

            Case "TRANSFERS_SOLDIER_CURRENT_TU"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.tu = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.tu = CInt(Wert)

            Case "TRANSFERS_SOLDIER_INITIAL_STRENGTH"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.strength = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.strength = CInt(Wert)

            Case "TRANSFERS_SOLDIER_CURRENT_STRENGTH"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.strength = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.strength = CInt(Wert)

            Case "TRANSFERS_SOLDIER_INITIAL_MELEE"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.melee = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.melee = CInt(Wert)

            Case "TRANSFERS_SOLDIER_CURRENT_MELEE"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.melee = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.melee = CInt(Wert)

            Case "TRANSFERS_SOLDIER_INITIAL_REACTIONS"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.reactions = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.reactions = CInt(Wert)

            Case "TRANSFERS_SOLDIER_CURRENT_REACTIONS"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.reactions = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.reactions = CInt(Wert)

            Case "TRANSFERS_SOLDIER_INITIAL_THROWING"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.throwing = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.throwing = CInt(Wert)

            Case "TRANSFERS_SOLDIER_CURRENT_THROWING"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.throwing = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.throwing = CInt(Wert)

            Case "TRANSFERS_SOLDIER_INITIAL_FIRING"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.firing = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.firing = CInt(Wert)

            Case "TRANSFERS_SOLDIER_CURRENT_FIRING"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.firing = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.firing = CInt(Wert)

            Case "TRANSFERS_SOLDIER_INITIAL_BRAVERY"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.bravery = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.bravery = CInt(Wert)

            Case "TRANSFERS_SOLDIER_CURRENT_BRAVERY"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.bravery = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.bravery = CInt(Wert)

            Case "TRANSFERS_SOLDIER_INITIAL_PSISTRENGTH"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.psiStrength = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.psiStrength = CInt(Wert)

            Case "TRANSFERS_SOLDIER_CURRENT_PSISTRENGTH"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.psiStrength = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.psiStrength = CInt(Wert)

            Case "TRANSFERS_SOLDIER_INITIAL_PSISKILL"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.psiSkill = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Initialstats.psiSkill = CInt(Wert)

            Case "TRANSFERS_SOLDIER_CURRENT_PSISKILL"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.psiSkill = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).Soldat.Currentstats.psiSkill = CInt(Wert)

            ' Research entries target the last project; Project stays text, while Assigned, Cost
            ' and Spent are converted with CInt.
            Case "RESEARCH_PROJECT"
                Spielstand.basis(Last_Index_Base).Forschungsprojekte(Last_Index_Research).Project = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Forschungsprojekte(Last_Index_Research).Project = Wert

            Case "RESEARCH_ASSIGNED"
                Spielstand.basis(Last_Index_Base).Forschungsprojekte(Last_Index_Research).Assigned = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Forschungsprojekte(Last_Index_Research).Assigned = CInt(Wert)

            Case "RESEARCH_COST"
                Spielstand.basis(Last_Index_Base).Forschungsprojekte(Last_Index_Research).Cost = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Forschungsprojekte(Last_Index_Research).Cost = CInt(Wert)

            Case "RESEARCH_SPENT"
                Spielstand.basis(Last_Index_Base).Forschungsprojekte(Last_Index_Research).Spent = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Forschungsprojekte(Last_Index_Research).Spent = CInt(Wert)

            ' Production entries target the last production. Spent, Amount and Assigned become
            ' integers; Item, Infinite and Sell are stored as raw strings, so Infinite and Sell
            ' are not parsed to booleans here.
            Case "PRODUCTION_SPENT"
                Spielstand.basis(Last_Index_Base).Produktionen(Last_Index_Production).Spent = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Produktionen(Last_Index_Production).Spent = CInt(Wert)

            Case "PRODUCTION_AMOUNT"
                Spielstand.basis(Last_Index_Base).Produktionen(Last_Index_Production).Amount = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Produktionen(Last_Index_Production).Amount = CInt(Wert)

            Case "PRODUCTION_ASSIGNED"
                Spielstand.basis(Last_Index_Base).Produktionen(Last_Index_Production).Assigned = CInt(Wert)
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Produktionen(Last_Index_Production).Assigned = CInt(Wert)

            Case "PRODUCTION_ITEM"
                Spielstand.basis(Last_Index_Base).Produktionen(Last_Index_Production).Item = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Produktionen(Last_Index_Production).Item = Wert

            Case "PRODUCTION_INFINITE"
                Spielstand.basis(Last_Index_Base).Produktionen(Last_Index_Production).Infinite = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Produktionen(Last_Index_Production).Infinite = Wert

            Case "PRODUCTION_SELL"
                Spielstand.basis(Last_Index_Base).Produktionen(Last_Index_Production).Sell = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Produktionen(Last_Index_Production).Sell = Wert

            ' A craft transfer carries no count in its value, so ItemQty is fixed at 1, while
            ' ItemID takes the craft type text. Both structures get the same pair.
            Case "TRANSFER_CRAFT_TYPE"
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).ItemID = Wert
                Spielstand.basis(Last_Index_Base).Transfers(Last_Index_Transfers).ItemQty = 1
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).ItemID = Wert
                Enhanced.SpielstandEnhanced.basis(Last_Index_Base).Transfers(Last_Index_Transfers).ItemQty = 1

            ' This category is matched but writes no field in either structure, the same outcome
            ' as a category with no Case at all.
            Case "TRANSFER_SOLDIER"

        End Select

    End Sub

End Class
