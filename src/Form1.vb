Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGrid_general As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Text searched by Übersetzung and ÜbersetzungZurück; both rely on its key: "text" line
    ''' layout.
    ''' </summary>
    Dim Dateiinhalt_GameLanguage As String
    Public Spielstand As Klasse_Spielstand

#Region "General"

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
        Dim A As New TextBox
        If Dateiinhalt_GameLanguage.Contains(Wert & ": " & Chr(34)) Then
            A.Text = Dateiinhalt_GameLanguage.Substring(Dateiinhalt_GameLanguage.IndexOf(Wert & ": " & Chr(34)) + Wert.Length + 3)
            ' The TextBox only splits the rest of the file into lines so that the value ends at
            ' the line break.
            A.Text = A.Lines(0)
            ' Without a closing quote on the line, the whole rest of the line is returned.
            If A.Text.Contains(Chr(34)) Then
                A.Text = A.Text.Substring(0, A.Text.IndexOf(Chr(34)))
            End If
            Return A.Text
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

End Class
