Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGrid_general As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Text searched by Übersetzung and ÜbersetzungZurück; both rely on its key: "text" line
    ''' layout.
    ''' </summary>
    Dim Dateiinhalt_GameLanguage As String = ""
    Public Spielstand As Klasse_Spielstand

#Region "General"

    ''' <summary>
    ''' The start of a savegame line up to and including its first ": ", indentation and list
    ''' dash kept: "      - rank: 3" gives "      - rank: ".
    ''' </summary>
    Function ZeilenKategorieErmitteln(ByVal Zeile As String) As String
        Return Zeile.Substring(0, Zeile.IndexOf(": ") + 2)
    End Function

    Function WertManipulieren(ByVal Kategorie As String, ByVal Wert As String) As String
        Return Kategorie & Wert
    End Function

    Sub Case_else_meldung(ByVal Text As String)
        If My.Settings.SupressMessageBoxes = False Then
            MessageBox.Show(Sprache.InformDev & vbNewLine & Text, Sprache.UnexpectedError, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Appends a new base to Spielstand and Enhanced.SpielstandEnhanced at the same index; the
    ''' first base fills the empty slot 0.
    ''' </summary>
    Private Sub Neue_Basis_instanzieren()
        Dim _i As Integer = Spielstand.basis.Length - 1
        If Spielstand.basis(_i) IsNot Nothing Then
            ReDim Preserve Spielstand.basis(_i + 1)
            ReDim Preserve Enhanced.SpielstandEnhanced.basis(_i + 1)
            _i += 1
        End If
        Spielstand.basis(_i) = New Klasse_Spielstand.Klasse_Basis
        Enhanced.SpielstandEnhanced.basis(_i) = New Klasse_Spielstand.Klasse_Basis
    End Sub

    ''' <summary>
    ''' Adds one blank entry of the given category to the last base, in both Spielstand and
    ''' Enhanced.SpielstandEnhanced, at the same index. Each array must already hold at least one
    ''' slot, because Length - 1 on an empty array gives index -1.
    ''' </summary>
    Private Sub Neue_Basis_Unterkategorie_instanzieren(ByVal Kategorie As String, Optional ByVal ZeilenIndex As Integer = -1)

        Dim AnzahlSpielstand_basis As Integer = Spielstand.basis.Count - 1

        Select Case Kategorie
            Case "RESEARCH"

                Dim _i As Integer = Spielstand.basis(AnzahlSpielstand_basis).Forschungsprojekte.Length - 1

                ' An empty last slot is reused; otherwise the array grows by one. Example: length
                ' 3 with slot 2 filled is resized to length 4, and the new entry goes to index 3.
                If Spielstand.basis(AnzahlSpielstand_basis).Forschungsprojekte(_i) IsNot Nothing Then
                    ReDim Preserve Spielstand.basis(AnzahlSpielstand_basis).Forschungsprojekte(_i + 1)
                    ' The Enhanced array is resized to the bound taken from Spielstand, so both
                    ' copies keep the same length and index _i is valid in each.
                    ReDim Preserve Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Forschungsprojekte(_i + 1)
                    _i = Spielstand.basis(AnzahlSpielstand_basis).Forschungsprojekte.Length - 1
                End If

                Spielstand.basis(AnzahlSpielstand_basis).Forschungsprojekte(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Forschungsprojekte
                Spielstand.basis(AnzahlSpielstand_basis).Forschungsprojekte(_i).ZeileForschungsBeginn = ZeilenIndex
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Forschungsprojekte(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Forschungsprojekte
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Forschungsprojekte(_i).ZeileForschungsBeginn = ZeilenIndex


            Case "SOLDIERS"

                Dim _i As Integer = Spielstand.basis(AnzahlSpielstand_basis).Soldaten.Length - 1

                If Spielstand.basis(AnzahlSpielstand_basis).Soldaten(_i) IsNot Nothing Then
                    ReDim Preserve Spielstand.basis(AnzahlSpielstand_basis).Soldaten(_i + 1)
                    ReDim Preserve Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Soldaten(_i + 1)
                    _i = Spielstand.basis(AnzahlSpielstand_basis).Soldaten.Length - 1
                End If

                Spielstand.basis(AnzahlSpielstand_basis).Soldaten(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Soldaten
                Spielstand.basis(AnzahlSpielstand_basis).Soldaten(_i).ZeileSoldatenBeginn = ZeilenIndex
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Soldaten(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Soldaten
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Soldaten(_i).ZeileSoldatenBeginn = ZeilenIndex


            Case "BASEITEMS"

                Dim _i As Integer = Spielstand.basis(AnzahlSpielstand_basis).Items.Length - 1

                If Spielstand.basis(AnzahlSpielstand_basis).Items(_i) IsNot Nothing Then
                    ReDim Preserve Spielstand.basis(AnzahlSpielstand_basis).Items(_i + 1)
                    ReDim Preserve Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Items(_i + 1)

                    _i = Spielstand.basis(AnzahlSpielstand_basis).Items.Length - 1
                End If

                Spielstand.basis(AnzahlSpielstand_basis).Items(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Items
                Spielstand.basis(AnzahlSpielstand_basis).Items(_i).ZeileItemBeginn = ZeilenIndex
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Items(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Items
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Items(_i).ZeileItemBeginn = ZeilenIndex

            Case "FACILITIES"

                Dim _i As Integer = Spielstand.basis(AnzahlSpielstand_basis).Gebäude.Length - 1

                If Spielstand.basis(AnzahlSpielstand_basis).Gebäude(_i) IsNot Nothing Then
                    ReDim Preserve Spielstand.basis(AnzahlSpielstand_basis).Gebäude(_i + 1)
                    ReDim Preserve Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Gebäude(_i + 1)
                    _i = Spielstand.basis(AnzahlSpielstand_basis).Gebäude.Length - 1
                End If

                Spielstand.basis(AnzahlSpielstand_basis).Gebäude(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Gebäude
                Spielstand.basis(AnzahlSpielstand_basis).Gebäude(_i).Zeilenbeginn = ZeilenIndex
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Gebäude(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Gebäude
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Gebäude(_i).Zeilenbeginn = ZeilenIndex


            Case "CRAFTS"

                Dim _i As Integer = Spielstand.basis(AnzahlSpielstand_basis).Schiffe.Length - 1

                If Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_i) IsNot Nothing Then
                    ReDim Preserve Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_i + 1)
                    ReDim Preserve Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Schiffe(_i + 1)

                    _i = Spielstand.basis(AnzahlSpielstand_basis).Schiffe.Length - 1
                End If

                Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Schiffe
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Schiffe(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Schiffe
                Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_i).ZeileCraftBeginn = ZeilenIndex
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Schiffe(_i).ZeileCraftBeginn = ZeilenIndex

            Case "PRODUCTIONS"

                Dim _i As Integer = Spielstand.basis(AnzahlSpielstand_basis).Produktionen.Length - 1

                If Spielstand.basis(AnzahlSpielstand_basis).Produktionen(_i) IsNot Nothing Then
                    ReDim Preserve Spielstand.basis(AnzahlSpielstand_basis).Produktionen(_i + 1)
                    ReDim Preserve Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Produktionen(_i + 1)
                    _i = Spielstand.basis(AnzahlSpielstand_basis).Produktionen.Length - 1
                End If

                Spielstand.basis(AnzahlSpielstand_basis).Produktionen(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Produktionen
                Spielstand.basis(AnzahlSpielstand_basis).Produktionen(_i).ZeileProduktionsBeginn = ZeilenIndex
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Produktionen(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Produktionen
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Produktionen(_i).ZeileProduktionsBeginn = ZeilenIndex

            Case "IDS"

                Dim _i As Integer = Spielstand.IDs.Length - 1

                If Spielstand.IDs(Spielstand.IDs.Length - 1) IsNot Nothing Then
                    ' Unlike the other cases, each IDs array grows from its own length. The shared
                    ' index _i on the next lines assumes both arrays were the same length.
                    ReDim Preserve Spielstand.IDs(Spielstand.IDs.Length)
                    ReDim Preserve Enhanced.SpielstandEnhanced.IDs(Enhanced.SpielstandEnhanced.IDs.Length)
                    _i = Spielstand.IDs.Length - 1
                End If

                Spielstand.IDs(_i) = New Klasse_Spielstand.Klasse_IDs
                Enhanced.SpielstandEnhanced.IDs(_i) = New Klasse_Spielstand.Klasse_IDs


            Case "CRAFTWEAPONS"

                ' Weapons, items and vehicles always go to the last craft of the last base, so the
                ' craft has to be added with "CRAFTS" first.
                Dim _sc As Integer = Spielstand.basis(AnzahlSpielstand_basis).Schiffe.Length - 1 'Zähler für Crafts
                Dim _is As Integer = Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_sc).craftweapons.Length - 1

                If Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_sc).craftweapons(_is) IsNot Nothing Then
                    ReDim Preserve Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_sc).craftweapons(_is + 1)
                    ReDim Preserve Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Schiffe(_sc).craftweapons(_is + 1)
                    _is = Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_sc).craftweapons.Length - 1
                End If

                Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_sc).craftweapons(_is) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Schiffe.klasse_craftweapons
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Schiffe(_sc).craftweapons(_is) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Schiffe.klasse_craftweapons
                Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_sc).craftweapons(_is).ZeileCraftWeaponBeginn = ZeilenIndex
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Schiffe(_sc).craftweapons(_is).ZeileCraftWeaponBeginn = ZeilenIndex

            Case "CRAFTITEMS"

                Dim _c As Integer = Spielstand.basis(AnzahlSpielstand_basis).Schiffe.Length - 1
                Dim _i As Integer = Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_c).craftitems.Length - 1

                If Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_c).craftitems(_i) IsNot Nothing Then
                    ReDim Preserve Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_c).craftitems(_i + 1)
                    ReDim Preserve Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Schiffe(_c).craftitems(_i + 1)
                    _i = Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_c).craftitems.Length - 1
                End If

                ' Craft items and vehicles record no row index, so ZeilenIndex is unused for them.
                Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_c).craftitems(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Schiffe.Klasse_craftItems
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Schiffe(_c).craftitems(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Schiffe.Klasse_craftItems

            Case "CRAFTVEHICLE"

                Dim _c As Integer = Spielstand.basis(AnzahlSpielstand_basis).Schiffe.Length - 1
                Dim _i As Integer = Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_c).craftvehicle.Length - 1

                If Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_c).craftvehicle(_i) IsNot Nothing Then
                    ReDim Preserve Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_c).craftvehicle(_i + 1)
                    ReDim Preserve Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Schiffe(_c).craftvehicle(_i + 1)
                    _i = Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_c).craftvehicle.Length - 1
                End If

                Spielstand.basis(AnzahlSpielstand_basis).Schiffe(_c).craftvehicle(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Schiffe.Klasse_craftVehicles
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Schiffe(_c).craftvehicle(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Schiffe.Klasse_craftVehicles

            Case "TRANSFERS"

                Dim _i As Integer = Spielstand.basis(AnzahlSpielstand_basis).Transfers.Length - 1

                If Spielstand.basis(AnzahlSpielstand_basis).Transfers(_i) IsNot Nothing Then
                    ReDim Preserve Spielstand.basis(AnzahlSpielstand_basis).Transfers(_i + 1)
                    ReDim Preserve Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Transfers(_i + 1)
                    _i = Spielstand.basis(AnzahlSpielstand_basis).Transfers.Length - 1
                End If

                Spielstand.basis(AnzahlSpielstand_basis).Transfers(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Transfers
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Transfers(_i) = New Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Transfers
                Spielstand.basis(AnzahlSpielstand_basis).Transfers(_i).TransferZeilenBeginn = ZeilenIndex
                Enhanced.SpielstandEnhanced.basis(AnzahlSpielstand_basis).Transfers(_i).TransferZeilenBeginn = ZeilenIndex

            Case Else
                Case_else_meldung("Form1 - Neue_Basis_Unterkategorie_instanzieren (1)")
        End Select

    End Sub

    ''' <summary>
    ''' Fixed row counts for the three grids. The two general grids are kept at the same size.
    ''' </summary>
    Sub Datagrid_rowcount_setzen()

        Settings.datagridview_openxcom.RowCount = 1
        Me.DataGrid_general.RowCount = 4
        Enhanced.DataGrid_general.RowCount = 4

    End Sub

    ''' <summary>
    ''' Looks up Wert as a key in lines of the form key: "text" and returns the text between the
    ''' quotes. Example: for the line STR_X: "Foo", the search starts Wert.Length + 3 characters
    ''' after the match (": " plus the quote), Lines(0) gives Foo", and cutting at the quote leaves
    ''' Foo.
    ''' </summary>
    Function Übersetzung(ByVal Wert As String) As String
        Dim Textfeld As New TextBox
        If Dateiinhalt_GameLanguage.Contains(Wert & ": " & Chr(34)) Then
            Textfeld.Text = Dateiinhalt_GameLanguage.Substring(Dateiinhalt_GameLanguage.IndexOf(Wert & ": " & Chr(34)) + Wert.Length + 3)
            ' The TextBox only splits the rest of the file into lines so that the value ends at
            ' the line break.
            Textfeld.Text = Textfeld.Lines(0)
            ' Without a closing quote on the line, the whole rest of the line is returned.
            If Textfeld.Text.Contains(Chr(34)) Then
                Textfeld.Text = Textfeld.Text.Substring(0, Textfeld.Text.IndexOf(Chr(34)))
            End If
            Return Textfeld.Text
        ElseIf Wert.ToUpper = "ENGINEERS" Then   'Bullshitübersetzung abfangen
            Return Übersetzung("STR_ENGINEERS")
        ElseIf Wert.ToLower = "scientists" Then   'Bullshitübersetzung abfangen
            Return Übersetzung("STR_SCIENTISTS")
        ElseIf Wert.ToLower = "soldier" Then   'Bullshitübersetzung abfangen
            Return Übersetzung("STR_SOLDIER")
        ElseIf Wert.ToLower = "aquanaut" Then   'Bullshitübersetzung abfangen
            Return Übersetzung("STR_AQUANAUT")
        Else
            Return Wert
        End If

    End Function

    ''' <summary>
    ''' Reverse lookup: finds the exact entry ": "Wert"" and replaces Wert with its key. Returns
    ''' False and leaves Wert untouched when no entry matches. When several keys share the same
    ''' text, the first one in the file wins.
    ''' </summary>
    Function ÜbersetzungZurück(ByRef Wert As String) As Boolean

        Dim _txtbx As New TextBox
        If Dateiinhalt_GameLanguage.Contains(": " & Chr(34) & Wert & Chr(34)) Then
            Dim _Suchbegriff As String = ": " & Chr(34) & Wert & Chr(34)
            ' Everything before the match ends with the key's own line. Example: "...\n  STR_X"
            ' gives the last line "  STR_X", which is trimmed to STR_X.
            _txtbx.Text = Dateiinhalt_GameLanguage.Substring(0, Dateiinhalt_GameLanguage.IndexOf(_Suchbegriff))
            _txtbx.Text = _txtbx.Lines(_txtbx.Lines.Count - 1)
            _txtbx.Text = _txtbx.Text.Trim
            Wert = _txtbx.Text
            Return True
        End If

        Return False
    End Function

#End Region

#Region "Start"

    ''' <summary>
    ''' Every ruleset entry of both game versions; read from the game folder at the start and
    ''' after the Settings window closes.
    ''' </summary>
    Public Rulesets() As Klasse_Ruleset = New Klasse_Ruleset() {}

    Public ReadOnly Property Programmversion As String
        Get
            Return "Version " & My.Application.Info.Version.ToString(3)
        End Get
    End Property

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Sprache = New Klasse_GuiLanguage
        Spielstand = New Klasse_Spielstand
        ReDim str_months(12)
        txtbx_DateiinhaltOriginal = New TextBox
        Dateiinhalt_Savefile_original = New List(Of String)

        Splash.Show()
        Splash.Label_Status.Text = Sprache.Initializing
        Splash.Refresh()

        If Splash.CreateLanguageFile = False Then End

        Datagrid_rowcount_setzen()
        If Splash.File_Exists("GUILANGUAGE", My.Settings.Gui_Language) = False Then
            Sel_Lang.ShowDialog()
        Else
            Splash.GUISpracheEinlesen()
            SpracheAnwenden()
        End If

        ' Settings insists on the path and both game languages before it lets itself be closed.
        If Splash.File_Exists("OPENXCOMPATH", "") = False OrElse My.Settings.Game_Language_XCOM1 = "" OrElse My.Settings.Game_Language_XCOM2 = "" Then
            Settings.ShowDialog()
        End If

        Splash.Label_Status.Text = Sprache.ProcessingRulesets
        Splash.Refresh()
        Rulesets_einlesen()

        Settings.IconsSetzen()
        PlayMusic()
        Splash.Close()
        TS_ReOpen.Enabled = File.Exists(My.Settings.Path_Savefile)
    End Sub

    ''' <summary>
    ''' Reads the .rul files of standard/xcom1 and standard/xcom2 beside openxcom.exe, line by line
    ''' like the savegame, into one Klasse_Ruleset per entry of the sections used here.
    ''' </summary>
    Sub Rulesets_einlesen()
        Dim Liste As New List(Of Klasse_Ruleset)
        Dim Spielordner As String = Path.GetDirectoryName(My.Settings.Path_OpenXCom)

        For Version As Integer = 1 To 2
            Dim Ordner As String = Path.Combine(Spielordner, "standard", "xcom" & Version)
            Dim Dateien() As String = New String() {}
            If Directory.Exists(Ordner) Then Dateien = Directory.GetFiles(Ordner, "*.rul")
            If Dateien.Length = 0 Then
                MessageBox.Show(Sprache.MissingRuleset, Sprache.CaptionInformation, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            For Each Datei As String In Dateien
                Dim Kategorie As String = String.Empty
                Dim Eintrag As Klasse_Ruleset = Nothing

                For Each Zeile As String In File.ReadAllLines(Datei)
                    Dim Wert As String = String.Empty
                    If Zeile.Contains(": ") Then Wert = Zeile.Substring(Zeile.IndexOf(": ") + 2)

                    Select Case True
                        Case Not Zeile.StartsWith(" ") AndAlso Zeile.EndsWith(":")
                            Kategorie = Zeile.Substring(0, Zeile.Length - 1)
                            Eintrag = Nothing
                        Case Zeile.StartsWith("  - type: ") AndAlso (Kategorie = "craftWeapons" Or Kategorie = "crafts" Or Kategorie = "armors" Or Kategorie = "facilities"),
                             Zeile.StartsWith("  - name: ") AndAlso Kategorie = "manufacture"
                            Eintrag = New Klasse_Ruleset With {.Kategorie = Kategorie, .Name = Wert, .XCOM_Version = Version}
                            Liste.Add(Eintrag)
                        Case Eintrag Is Nothing
                        Case Zeile.StartsWith("    ammoMax: ") AndAlso Kategorie = "craftWeapons",
                             Zeile.StartsWith("    fuelMax: ") AndAlso Kategorie = "crafts",
                             Zeile.StartsWith("    time: ") AndAlso Kategorie = "manufacture"
                            Eintrag.Value = CInt(Wert)
                        Case Zeile.StartsWith("    space: ") AndAlso Kategorie = "manufacture"
                            Eintrag.Space = CInt(Wert)
                        Case Zeile.StartsWith("    personnel: ") AndAlso Kategorie = "facilities"
                            Eintrag.Personnel = CInt(Wert)
                        Case Zeile.StartsWith("    workshops: ") AndAlso Kategorie = "facilities"
                            Eintrag.Workshops = CInt(Wert)
                        Case Zeile.StartsWith("    labs: ") AndAlso Kategorie = "facilities"
                            Eintrag.Labs = CInt(Wert)
                    End Select
                Next
            Next
        Next

        Rulesets = Liste.ToArray
    End Sub

    Sub PlayMusic()
        If My.Settings.PlayMusic Then
            My.Computer.Audio.Play(My.Resources.Sound, AudioPlayMode.BackgroundLoop)
        Else
            My.Computer.Audio.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Asks for openxcom.exe and takes the game's language folders from its folder.
    ''' </summary>
    Sub Pfade_setzen_manuell()
        Dim Datei As String = My.Settings.Path_OpenXCom
        OpenFileDialog1.Title = Sprache.CaptionOpenXCOMexe
        If Open_File_Dialog("openxcom.exe|openxcom.exe", Datei) Then
            My.Settings.Path_OpenXCom = Datei
            Dim Spielordner As String = Path.GetDirectoryName(Datei)
            My.Settings.Path_GameLanguage_XCOM1 = Path.Combine(Spielordner, "standard", "xcom1", "Language")
            My.Settings.Path_GameLanguage_XCOM2 = Path.Combine(Spielordner, "standard", "xcom2", "Language")
            My.Settings.Path_GameLanguage_Settings = Path.Combine(Spielordner, "common", "Language")
            PFADE_ANZEIGEN()
        End If
        OpenFileDialog1.Title = String.Empty
    End Sub

#End Region

#Region "Menu"

    ''' <summary>
    ''' Reads Path_Savefile afresh into Spielstand and the Enhanced copy and enables what needs a
    ''' read savegame. Open, Reopen and Undo all run through here.
    ''' </summary>
    Friend Sub Savefile_laden()
        Label_Ausblenden.Text = Sprache.ProcessingSaveFile
        Panel_Ausblenden.Visible = True
        Panel_Ausblenden.BringToFront()
        Panel_Ausblenden.Refresh()

        Spielstand = New Klasse_Spielstand
        Enhanced.SpielstandEnhanced = New Klasse_Spielstand
        Dateiinhalt_Savefile_original.Clear()
        Enhanced.DateiinhaltSavefileEditedEnhanced.Clear()

        Savefile_eingelesen = SAVEFILE_EINLESEN() AndAlso GameLanguage_einlesen()
        Basisraum_setzen()
        SpracheNachLadenAnwenden()
        INFOS_SPIELSTAND_ANZEIGEN()

        TS_Save.Enabled = Savefile_eingelesen
        TS_SaveAs.Enabled = Savefile_eingelesen
        TS_Undo.Enabled = Savefile_eingelesen
        TS_EnhancedMode.Enabled = Savefile_eingelesen
        Button_cheaten.Enabled = Savefile_eingelesen
        Enhanced.TS_Save.Enabled = Savefile_eingelesen
        Enhanced.TS_SaveAs.Enabled = Savefile_eingelesen
        CheckBox_Option_HealBleeding.Enabled = Savefile_eingelesen AndAlso Spielstand.Battlescape
        CheckBox_Option_KillAllAliens.Enabled = CheckBox_Option_HealBleeding.Enabled
        CheckBox_Option_ShowAllAliens.Enabled = CheckBox_Option_HealBleeding.Enabled
        TS_ReOpen.Enabled = File.Exists(My.Settings.Path_Savefile)

        Panel_Ausblenden.Visible = False
    End Sub

    ''' <summary>
    ''' Free living space and workshop space of every base: the personnel and workshops of its
    ''' finished facilities, as the rulesets of the save's version give them, the personnel less
    ''' its soldiers and its scientists and engineers, idle, at work or on their way to it.
    ''' </summary>
    Private Sub Basisraum_setzen()
        For Each Stand As Klasse_Spielstand In {Spielstand, Enhanced.SpielstandEnhanced}
            For Each Basis As Klasse_Spielstand.Klasse_Basis In Stand.basis
                If Basis Is Nothing Then Continue For
                Basis.Wohnraum = 0
                Basis.Werkstattraum = 0
                For Each Gebäude As Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Gebäude In Basis.Gebäude
                    If Gebäude Is Nothing OrElse Gebäude.Buildtime <> 0 Then Continue For
                    Dim Regel As Klasse_Ruleset = RulesetFinden("facilities", Gebäude.Type)
                    If Regel IsNot Nothing Then
                        Basis.Wohnraum += Regel.Personnel
                        Basis.Werkstattraum += Regel.Workshops
                    End If
                Next
                Basis.Wohnraum -= Basis.Soldaten.Count(Function(S) S IsNot Nothing) + Basis.Forscher + Basis.Ingenieure
                Basis.Wohnraum -= Basis.Forschungsprojekte.Sum(Function(F) If(F Is Nothing, 0, F.Assigned)) + Basis.Produktionen.Sum(Function(P) If(P Is Nothing, 0, P.Assigned))
                Basis.Wohnraum -= Basis.Transfers.Sum(Function(T) If(T IsNot Nothing AndAlso (T.ItemID = "scientists" OrElse T.ItemID = "engineers"), T.ItemQty, 0))
            Next
        Next
    End Sub

    Private Sub TS_Open_Click(sender As Object, e As EventArgs) Handles TS_Open.Click
        Dim Datei As String = My.Settings.Path_Savefile
        If Open_File_Dialog("Savegame (*.sav)|*.sav", Datei) Then
            My.Settings.Path_Savefile = Datei
            Savefile_laden()
        End If
    End Sub

    Private Sub TS_ReOpen_Click(sender As Object, e As EventArgs) Handles TS_ReOpen.Click
        Savefile_laden()
    End Sub

    ''' <summary>
    ''' Saving itself, backup and messages included, is the Enhanced window's.
    ''' </summary>
    Private Sub TS_Save_Click(sender As Object, e As EventArgs) Handles TS_Save.Click
        If Enhanced.DateiinhaltSavefileEditedEnhanced.SequenceEqual(Dateiinhalt_Savefile_original) Then
            MessageBox.Show(Sprache.NoChanges, Sprache.CaptionInformation, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Enhanced.TS_Save.PerformClick()
        End If
    End Sub

    Private Sub TS_SaveAs_Click(sender As Object, e As EventArgs) Handles TS_SaveAs.Click
        Enhanced.TS_SaveAs.PerformClick()
    End Sub

    Private Sub TS_Undo_Click(sender As Object, e As EventArgs) Handles TS_Undo.Click
        Savefile_laden()
        MessageBox.Show(Sprache.MessageUndo & vbNewLine & Sprache.MessageUndo1, Sprache.CaptionInformation, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub TS_EnhancedMode_Click(sender As Object, e As EventArgs) Handles TS_EnhancedMode.Click
        Me.Hide()
        Enhanced.ShowDialog()
        ' Quit in the Enhanced window ends the program; the main window, disabled while the dialog
        ' was open, is closed once it has ended.
        If Enhanced.Beenden Then
            Me.Close()
        Else
            Me.Show()
            INFOS_SPIELSTAND_ANZEIGEN()
        End If
    End Sub

    Private Sub TS_Settings_Click(sender As Object, e As EventArgs) Handles TS_Settings.Click
        Settings.ShowDialog()
        Rulesets_einlesen()
    End Sub

    Private Sub TS_Changelog_Click(sender As Object, e As EventArgs) Handles TS_Changelog.Click
        Changelog.ShowDialog()
    End Sub

    Private Sub TS_About_Click(sender As Object, e As EventArgs) Handles TS_About.Click
        Info.ShowDialog()
    End Sub

    Private Sub TS_Quit_Click(sender As Object, e As EventArgs) Handles TS_Quit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the savegame to Path_Savefile.bak. An existing backup is overwritten with
    ''' OverwriteBackup or after Yes; No keeps it and goes on. False only when the user stops
    ''' saving after a failed copy.
    ''' </summary>
    Function BackupErstellen(ByRef MessageboxText As String) As Boolean
        Dim Backup As String = My.Settings.Path_Savefile & ".bak"
        Try
            If File.Exists(Backup) AndAlso My.Settings.OverwriteBackup = False Then
                If MessageBox.Show(Sprache.OverwriteBackupQuestion, Sprache.CaptionConfirm, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Return True
            End If
            File.Copy(My.Settings.Path_Savefile, Backup, True)
            MessageboxText &= Sprache.BackupCreated & vbNewLine
            Return True
        Catch ex As Exception
            If MessageBox.Show(Sprache.BackupFailed & vbNewLine & Sprache.ContinueWithoutBackup, Sprache.CaptionError, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then Return True
            MessageBox.Show(Sprache.SaveCanceledByUser, Sprache.CaptionCancelByUser, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Try
    End Function

#End Region

#Region "Modifikationen"

    ''' <summary>
    ''' Messages already shown during one Apply, so that each option reports a missing line once.
    ''' </summary>
    Private Gemeldet As New List(Of String)

    Private Sub Melden(ByVal Text As String)
        If Not Gemeldet.Contains(Text) Then
            Gemeldet.Add(Text)
            MessageBox.Show(Text, Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' The first of the given line texts found in the edited savegame from Start on, within Anzahl
    ''' further lines (-1: to the end); -1 when none is there.
    ''' </summary>
    Private Function ZeileFinden(ByVal Texte() As String, ByVal Start As Integer, ByVal Anzahl As Integer) As Integer
        For Each Text As String In Texte
            Dim Index As Integer = Enhanced.IndexErmittelnEQUAL(Text, False, Start, Anzahl)
            If Index <> -1 Then Return Index
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Gives the found line the new value; False when it was not found.
    ''' </summary>
    Private Function ZeileSetzen(ByVal Index As Integer, ByVal Wert As String) As Boolean
        If Index = -1 Then Return False
        Dim Zeilen As List(Of String) = Enhanced.DateiinhaltSavefileEditedEnhanced
        Zeilen(Index) = WertManipulieren(ZeilenKategorieErmitteln(Zeilen(Index)), Wert)
        Return True
    End Function

    ''' <summary>
    ''' The ruleset entry of that category and name for the savegame's version.
    ''' </summary>
    Private Function RulesetFinden(ByVal Kategorie As String, ByVal Name As String) As Klasse_Ruleset
        Return Rulesets.FirstOrDefault(Function(R) R.Kategorie = Kategorie AndAlso R.Name = Name AndAlso R.XCOM_Version = Enhanced.SpielstandEnhanced.int_XCOM_Version)
    End Function

    ''' <summary>
    ''' Applies every checked option to the Enhanced window's copy of the savegame and its model, so
    ''' that Save, Save as and Undo work on the result.
    ''' </summary>
    Private Sub Button_cheaten_Click(sender As Object, e As EventArgs) Handles Button_cheaten.Click
        Dim Stand As Klasse_Spielstand = Enhanced.SpielstandEnhanced
        Dim Zeilen As List(Of String) = Enhanced.DateiinhaltSavefileEditedEnhanced
        Gemeldet.Clear()

        If CheckBox_Option_Geld.Checked Then
            ' A funds entry is a list item without a key, written as the Enhanced window writes it.
            Dim Index As Integer = Enhanced.IndexErmittelnEQUAL("funds:", False)
            If Index <> -1 Then Index = Enhanced.IndexErmittelnEQUAL("  - " & Stand.Geld_zur_Verfügung, False, Index + 1)
            If Index <> -1 Then
                Zeilen(Index) = "  - " & CustomUpDown_Option_Geld.Value.ToString
                Stand.Geld_zur_Verfügung = CInt(CustomUpDown_Option_Geld.Value)
            End If
        End If

        If CheckBox_Option_Schwierigkeit.Checked Then
            If ZeileSetzen(Enhanced.IndexErmittelnEQUAL("difficulty: " & Stand.Schwierigkeitsgrad_int, False), (CInt(CustomUpDown_Option_Schwierigkeit.Value) - 1).ToString) Then
                Stand.Schwierigkeitsgrad_int = CInt(CustomUpDown_Option_Schwierigkeit.Value) - 1
            End If
        End If

        If CheckBox_Option_Warnung_vom_Rat_zurücksetzen.Checked Then
            If ZeileSetzen(Enhanced.IndexErmittelnEQUAL("warned: " & Stand.Warnung_vom_Rat.ToString.ToLower, False), "false") Then Stand.Warnung_vom_Rat = False
        End If

        If CheckBox_Option_SetClock.Checked Then
            Dim Index As Integer = Enhanced.IndexErmittelnEQUAL("time:", False)
            Do While Index <> -1 AndAlso Index + 1 < Zeilen.Count AndAlso Zeilen(Index + 1).StartsWith("  ")
                Index += 1
                If Zeilen(Index).StartsWith("  hour: ") Then ZeileSetzen(Index, "23") : Stand.int_Zeit_Hour = 23
                If Zeilen(Index).StartsWith("  minute: ") Then ZeileSetzen(Index, "30") : Stand.int_Zeit_Minute = 30
            Loop
        End If

        For Each Basis As Klasse_Spielstand.Klasse_Basis In Stand.basis
            If Basis Is Nothing Then Continue For

            If CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen.Checked AndAlso Basis.Schiffe(0) IsNot Nothing Then
                For Each Schiff As Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Schiffe In Basis.Schiffe
                    If ZeileSetzen(ZeileFinden({"        damage: " & Schiff.Damage, "      - damage: " & Schiff.Damage}, Schiff.ZeileCraftBeginn, 20), "0") Then Schiff.Damage = 0
                    Dim Tank As Klasse_Ruleset = RulesetFinden("crafts", Schiff.Type)
                    If Tank Is Nothing Then
                        Melden(Sprache.MaxFuelNotFound)
                    ElseIf ZeileSetzen(ZeileFinden({"        fuel: " & Schiff.Fuel, "      - fuel: " & Schiff.Fuel}, Schiff.ZeileCraftBeginn, 20), Tank.Value.ToString) Then
                        Schiff.Fuel = Tank.Value
                    End If
                    If Not Schiff.HasWeapon Then Continue For
                    For Each Waffe As Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Schiffe.klasse_craftweapons In Schiff.craftweapons
                        ' Type "0" is an empty slot.
                        If Waffe Is Nothing OrElse Waffe.Type = "0" Then Continue For
                        Dim Munition As Klasse_Ruleset = RulesetFinden("craftWeapons", Waffe.Type)
                        If Munition Is Nothing Then
                            Melden(Sprache.MaxAmmoNotFound)
                            Continue For
                        End If
                        If ZeileSetzen(ZeileFinden({"            ammo: " & Waffe.Ammo, "          - ammo: " & Waffe.Ammo}, Waffe.ZeileCraftWeaponBeginn, 3), Munition.Value.ToString) Then Waffe.Ammo = Munition.Value
                        If ZeileSetzen(ZeileFinden({"            rearming: " & Waffe.rearming, "          - rearming: " & Waffe.rearming}, Waffe.ZeileCraftWeaponBeginn, 3), "false") Then Waffe.rearming = "false"
                    Next
                Next
            End If

            If CheckBox_Option_Forschung_beschleunigen.Checked AndAlso Basis.Forschungsprojekte(0) IsNot Nothing Then
                For Each Projekt As Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Forschungsprojekte In Basis.Forschungsprojekte
                    If ZeileSetzen(ZeileFinden({"        spent: " & Projekt.Spent, "      - spent: " & Projekt.Spent}, Projekt.ZeileForschungsBeginn, 4), (Projekt.Cost - 1).ToString) Then
                        Projekt.Spent = Projekt.Cost - 1
                    Else
                        Melden(Sprache.UnexpectedResearch)
                    End If
                Next
            End If

            If CheckBox_Option_SpeedUpNextProduction.Checked AndAlso Basis.Produktionen(0) IsNot Nothing Then
                For Each Produktion As Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Produktionen In Basis.Produktionen
                    Dim Regel As Klasse_Ruleset = RulesetFinden("manufacture", Produktion.Item)
                    If Regel Is Nothing Then
                        Melden(Sprache.UnexpectedProduktion)
                        Continue For
                    End If
                    ' The last value before the unit being worked on is done, as the Enhanced window's
                    ' "SpentMaximum" works it out.
                    Dim Spent As Integer = Regel.Value - 1
                    If Produktion.Spent >= Regel.Value Then
                        Spent = Regel.Value * Produktion.Amount - 1
                        While Spent >= Produktion.Spent + Regel.Value
                            Spent -= Regel.Value
                        End While
                    End If
                    If ZeileSetzen(ZeileFinden({"        spent: " & Produktion.Spent, "      - spent: " & Produktion.Spent}, Produktion.ZeileProduktionsBeginn, 5), Spent.ToString) Then
                        Produktion.Spent = Spent
                    Else
                        Melden(Sprache.UnexpectedProduktion)
                    End If
                Next
            End If

            If CheckBox_Option_TransfersUndEinkäufebeschleunigen.Checked AndAlso Basis.Transfers(0) IsNot Nothing Then
                For Each Transfer As Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Transfers In Basis.Transfers
                    If ZeileSetzen(ZeileFinden({"      - hours: " & Transfer.hours, "        hours: " & Transfer.hours}, Transfer.TransferZeilenBeginn, 0), "1") Then
                        Transfer.hours = 1
                    Else
                        Melden(Sprache.UnexpectedTransfer)
                    End If
                Next
            End If

            If CheckBox_Option_GebäudeFertigstellen.Checked AndAlso Basis.Gebäude(0) IsNot Nothing Then
                For Each Gebäude As Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Gebäude In Basis.Gebäude
                    If ZeileSetzen(ZeileFinden({"      - buildTime: " & Gebäude.Buildtime, "        buildTime: " & Gebäude.Buildtime}, Gebäude.Zeilenbeginn, 3), "0") Then Gebäude.Buildtime = 0
                Next
            End If

            If (CheckBox_Option_SoldatenHeilen.Checked Or CheckBox_Option_Soldaten_trainieren.Checked) AndAlso Basis.Soldaten(0) IsNot Nothing Then
                For Each Soldat As Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Soldaten In Basis.Soldaten
                    If CheckBox_Option_SoldatenHeilen.Checked AndAlso ZeileSetzen(ZeileFinden({"        recovery: " & Soldat.recovery, "      - recovery: " & Soldat.recovery}, Soldat.ZeileSoldatenBeginn, -1), "0") Then
                        Soldat.recovery = 0
                    End If
                    If CheckBox_Option_Soldaten_trainieren.Checked Then
                        Dim Wert As Integer = CInt(CustomUpDown_Option_Soldaten_trainieren.Value)
                        For Each Feld As Reflection.FieldInfo In GetType(Klasse_Spielstand.Klasse_Basis.Klasse_Basis_Soldaten.Klasse_Basis_Soldaten_stats).GetFields()
                            If ZeileSetzen(Enhanced.IndexErmittelnEQUAL("          " & Feld.Name & ": " & CInt(Feld.GetValue(Soldat.Currentstats)), False, Soldat.ZeileCurrentStats, 11), Wert.ToString) Then
                                Feld.SetValue(Soldat.Currentstats, Wert)
                            End If
                        Next
                    End If
                Next
            End If
        Next

        If Stand.Battlescape AndAlso (CheckBox_Option_HealBleeding.Checked Or CheckBox_Option_KillAllAliens.Checked Or CheckBox_Option_ShowAllAliens.Checked) Then
            Schlacht_ändern()
        End If

        ' Last, as a line put in moves every later line.
        If Checkbox_option_IronmanStatus_wechseln.Checked Then
            Enhanced.IronmanSetzen(Not Stand.Ironman, False)
        End If

        INFOS_SPIELSTAND_ANZEIGEN()
        TS_Undo.Enabled = True
        MessageBox.Show(Sprache.Finished, Sprache.CaptionInformation, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' The battle options, over each "    - id: " entry under battleGame's units, whose fields
    ''' stand six spaces in: the players' units have faction 0, the aliens faction 1.
    ''' </summary>
    Private Sub Schlacht_ändern()
        Dim Zeilen As List(Of String) = Enhanced.DateiinhaltSavefileEditedEnhanced
        Dim Index As Integer = Enhanced.IndexErmittelnEQUAL("  units:", False, Math.Max(0, Enhanced.IndexErmittelnEQUAL("battleGame:", False)))
        If Index = -1 Then Exit Sub

        Index += 1
        Do While Index < Zeilen.Count AndAlso Zeilen(Index).StartsWith("    - id: ")
            Dim Felder As New Dictionary(Of String, Integer)
            Dim Ende As Integer = Index + 1
            Do While Ende < Zeilen.Count AndAlso Zeilen(Ende).StartsWith("      ")
                If Zeilen(Ende).Contains(": ") Then Felder(ZeilenKategorieErmitteln(Zeilen(Ende)).Trim) = Ende
                Ende += 1
            Loop

            Dim Fraktion As String = ""
            If Felder.ContainsKey("faction:") Then Fraktion = Zeilen(Felder("faction:")).Substring(Zeilen(Felder("faction:")).IndexOf(": ") + 2)
            If Fraktion = "0" AndAlso CheckBox_Option_HealBleeding.Checked AndAlso Felder.ContainsKey("fatalWounds:") Then
                ZeileSetzen(Felder("fatalWounds:"), "[0, 0, 0, 0, 0, 0]")
            End If
            If Fraktion = "1" AndAlso CheckBox_Option_KillAllAliens.Checked Then
                If Felder.ContainsKey("health:") Then ZeileSetzen(Felder("health:"), "0")
                If Felder.ContainsKey("status:") Then ZeileSetzen(Felder("status:"), "6")
            End If
            If Fraktion = "1" AndAlso CheckBox_Option_ShowAllAliens.Checked AndAlso Felder.ContainsKey("visible:") Then
                ZeileSetzen(Felder("visible:"), "true")
            End If
            Index = Ende
        Loop
    End Sub

#End Region

End Class
