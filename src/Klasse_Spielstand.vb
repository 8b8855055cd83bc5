' Holds the state of one savegame as plain public fields: money, game identity, difficulty,
' in-game time, loaded mods and an array of bases with their items, soldiers, craft, buildings,
' productions, research projects and transfers. The nested classes carry no behaviour, only values
' plus integer fields named after lines (Zeile…, Zeilenbeginn, ZeilenIndex). Reading state such as
' the current category, the subcategories and the current line index sits beside the data in the
' same instance. Every collection starts as a one-slot array rather than an empty one.
Imports System.Text

Public Class Klasse_Spielstand
    Public Geld_zur_Verfügung As Integer = 0          'Geld
    Public Name_Save_Inner_String As String = String.Empty    'InterneNamen des Spiels
    Public Version As String = String.Empty            'Version des Spiels
    Public Build As String = String.Empty                  'Build des Spiels
    Public Aktuelle_Kategorie As String = "ALLGEMEIN" 'Welcher Kategorie gehören die weiteren Zeilen noch an? 
    Public Unterkategorie As String = ""      'Basis
    Public Unterkategorie2 As String = "" 'KillListe, ForschungsListe, LaborListe, WerkstattListe, ProduktionsListe, LeergewichteListe
    Public UnterkategorieSoldierStats As String = ""
    Public Auflistung_Mods As New List(Of String) 'Auflistung der aktuell geladenen Mods
    Public Schwierigkeitsgrad_int As Integer = 0
    Public Warnung_vom_Rat As Boolean = False
    Public ZeileBattlegame As Integer = 0
    Public IndexAktuelleZeile As Integer = 0
    Public FinalModPack As Boolean = False
    ''' <summary>
    ''' Nothing until assigned; the Imports of System.Text above is what lets this field use the
    ''' bare type name Encoding.
    ''' </summary>
    Public Encoding As Encoding
    Public Ironman As Boolean = False
    Public Battlescape As Boolean = False
    ''' <summary>
    ''' Kept as text starting at "0", not as an Integer, so any arithmetic on it needs a conversion
    ''' first.
    ''' </summary>
    Public Battlescape_Zug As String = "0"

    ''' <summary>
    ''' Assigning Nothing to an Integer gives 0 in VB, so these time fields start at 0 exactly as if
    ''' written = 0.
    ''' </summary>
    Public int_Zeit_Year As Integer = Nothing           'Jahr
    Public int_Zeit_month As Integer = Nothing          'Monat
    Public int_Zeit_weekday As Integer = Nothing       'Wochentag
    Public int_Zeit_Day As Integer = Nothing            'Tag
    Public int_Zeit_Hour As Integer = Nothing           'Stunde
    Public int_Zeit_Minute As Integer = Nothing         'Minute
    Public int_Zeit_Sekunde As Integer = Nothing        'Sekunde
    ''' <summary>
    ''' Starts at 0, which is neither of the two values the comment names, until something sets it.
    ''' </summary>
    Public int_XCOM_Version As Integer = Nothing       '1-Savegame von UFO 1 / 2-Savegame von TFTD

    Public Aktuelle_Mission As String = String.Empty
    Public LastWrite As String = String.Empty
    ''' <summary>
    ''' New Klasse_Basis(0) {} gives the upper bound, not the length, so this is a one-element array
    ''' whose single slot is Nothing, not an empty array.
    ''' </summary>
    Public basis() As Klasse_Basis = New Klasse_Basis(0) {}

    ''' <summary>
    ''' One base; the nested classes define the record types and the arrays at the end of this class
    ''' hold their instances.
    ''' </summary>
    Public Class Klasse_Basis
        Public Name As String = "" 'Name der Basis
        Public Ingenieure As Integer = 0
        Public IngenieureZeilenIndex As Integer = 0
        Public Werkstattraum As Integer = 0
        Public Wohnraum As Integer = 0
        Public Laborraum As Integer = 0
        Public Forscher As Integer = 0
        Public ForscherZeilenIndex As Integer = 0

        Public Class Klasse_Basis_Items
            Public Name As String = ""
            Public Anzahl As Integer = 0
            Public ZeileItemBeginn As Integer = 0
        End Class
        Public Class Klasse_Basis_Soldaten
            Public Name As String = ""
            Public Look As Integer = 0
            Public int_Gender As Integer = 0
            Public int_Rank As Integer = 0
            Public Kills As Integer = 0
            Public Armor As String = ""
            Public ID As Integer = 0
            Public Missions As Integer = 0
            ''' <summary>
            ''' Unlike the other string fields, this defaults to a fixed key instead of an empty
            ''' string, so a new soldier carries it unless it is overwritten.
            ''' </summary>
            Public Type As String = "str_type_soldier"
            ''' <summary>
            ''' Eleven integer attributes, all starting at 0; the soldier holds two separate
            ''' instances, one for initial and one for current values.
            ''' </summary>
            Public Class Klasse_Basis_Soldaten_stats
                Public health As Integer = 0
                Public strength As Integer = 0
                Public tu As Integer = 0
                Public stamina As Integer = 0
                Public firing As Integer = 0
                Public psiStrength As Integer = 0
                Public psiSkill As Integer = 0
                Public bravery As Integer = 0
                Public reactions As Integer = 0
                Public throwing As Integer = 0
                Public melee As Integer = 0
            End Class
            Public recovery As Integer = 0
            Public psiTraining As Boolean = False
            Public Craft As String = ""
            Public CraftID As Integer = 0
            Public ZeileInitialStats As Integer = 0
            Public ZeileCurrentStats As Integer = 0
            Public ZeileSoldatenBeginn As Integer = 0

            ''' <summary>
            ''' Both stats objects are created together with the soldier, so on a fresh soldier they
            ''' are never Nothing and every value is 0.
            ''' </summary>
            Public Initialstats As New Klasse_Basis_Soldaten_stats
            Public Currentstats As New Klasse_Basis_Soldaten_stats
        End Class

        Public Class Klasse_Basis_Schiffe
            Public ID As Integer = 0
            Public Fuel As Integer = 0
            Public Damage As Integer = 0
            Public Status As String = ""
            Public Type As String = ""

            Public HasWeapon As Boolean = False

            Public ZeileCraftBeginn As Integer = 0

            Public Class Klasse_craftItems
                Public Name As String = ""
                Public Anzahl As Integer = 0
            End Class
            Public Class Klasse_craftVehicles
                Public Type As String = ""
            End Class
            Public Class klasse_craftweapons
                Public ZeileCraftWeaponBeginn As Integer = 0
                Public Ammo As Integer = 0
                Public Type As String = String.Empty
                Public rearming As String = String.Empty
                ''' <summary>
                ''' Unlike the other line fields, which start at 0, this one starts at -1, so a
                ''' stored 0 can be told apart from a value never set.
                ''' </summary>
                Public rearmingZeile As Integer = -1
            End Class

            ''' <summary>
            ''' Same one-slot pattern as above; each slot is Nothing until a record object is put
            ''' there.
            ''' </summary>
            Public craftitems As Klasse_craftItems() = New Klasse_craftItems(0) {}
            Public craftweapons As klasse_craftweapons() = New klasse_craftweapons(0) {}
            Public craftvehicle As Klasse_craftVehicles() = New Klasse_craftVehicles(0) {}
        End Class

        Public Class Klasse_Basis_Gebäude
            Public Type As String = ""
            Public X As Integer = 0
            Public Y As Integer = 0
            Public Buildtime As Integer = 0
            Public Zeilenbeginn As Integer = 0
        End Class

        Public Class Klasse_Basis_Produktionen
            Public Item As String = ""
            Public Amount As Integer = 0
            Public Spent As Integer = 0
            Public Assigned As Integer = 0
            ''' <summary>
            ''' Infinite and Sell are held as the text "false" rather than as Boolean, so checks on
            ''' them have to be string comparisons.
            ''' </summary>
            Public Infinite As String = "false"
            Public Sell As String = "false"
            Public ZeileProduktionsBeginn As Integer = 0
        End Class
        Public Class Klasse_Basis_Forschungsprojekte
            Public Project As String = ""
            Public Assigned As Integer = 0
            Public Spent As Integer = 0
            Public Cost As Integer = 0
            Public ZeileForschungsBeginn As Integer = 0
        End Class

        Public Class Klasse_Basis_Transfers
            Public ItemID As String = ""
            Public ItemQty As Integer = 0
            Public hours As Integer = 0
            ''' <summary>
            ''' Each transfer creates its own default soldier object at construction, so Soldat is
            ''' never Nothing on a fresh instance.
            ''' </summary>
            Public Soldat As New Klasse_Basis_Soldaten
            Public TransferZeilenBeginn As Integer = 0
        End Class

        ''' <summary>
        ''' Each base gets its own one-slot arrays here, so bases never share a collection with each
        ''' other.
        ''' </summary>
        Public Items() As Klasse_Basis_Items = New Klasse_Basis_Items(0) {}
        Public Soldaten() As Klasse_Basis_Soldaten = New Klasse_Basis_Soldaten(0) {}
        Public Schiffe() As Klasse_Basis_Schiffe = New Klasse_Basis_Schiffe(0) {}
        Public Gebäude() As Klasse_Basis_Gebäude = New Klasse_Basis_Gebäude(0) {}
        Public Produktionen() As Klasse_Basis_Produktionen = New Klasse_Basis_Produktionen(0) {}
        Public Forschungsprojekte() As Klasse_Basis_Forschungsprojekte = New Klasse_Basis_Forschungsprojekte(0) {}
        Public Transfers() As Klasse_Basis_Transfers = New Klasse_Basis_Transfers(0) {}
    End Class

    ''' <summary>
    ''' Pairs a name with a count; the IDs array below holds these records at the top level of the
    ''' savegame.
    ''' </summary>
    Public Class Klasse_IDs
        Public Anzahl As Integer = 0
        Public Name As String = ""
    End Class

    Public IDs() As Klasse_IDs = New Klasse_IDs(0) {}
End Class
