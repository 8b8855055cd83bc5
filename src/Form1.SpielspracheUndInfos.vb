' Loads the game's language text and fills the savegame info panel on this form and on the
' Enhanced form. GameLanguage_einlesen picks two .yml files by the save's XCOM version, reads each
' with the encoding GetCurrentEncoding detects, and joins them into Dateiinhalt_GameLanguage.
' INFOS_SPIELSTAND_ANZEIGEN acts only once Savefile_eingelesen is True, writing rows 0 to 3 of
' both DataGrid_general grids with texts from Übersetzung and picking a picture by version. Both
' depend on Spielstand.int_XCOM_Version being 1 or 2, and on Sprache being set for their texts.
Imports System.IO
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Variables"

    ''' <summary>
    ''' Gate for INFOS_SPIELSTAND_ANZEIGEN; while it is False that method changes nothing on either
    ''' form.
    ''' </summary>
    Public Savefile_eingelesen As Boolean

    ''' <summary>
    ''' Supplies the error texts, the captions and the group box title; its members are read with no
    ''' null check, so it must be set before either method runs.
    ''' </summary>
    Public Sprache As Klasse_GuiLanguage

    ''' <summary>
    ''' Indexed directly by Spielstand.int_Zeit_month with no bounds check, so it needs an entry for
    ''' every month value a save can hold.
    ''' </summary>
    Dim str_months() As String

    Friend WithEvents PictureBox_Info As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox_Spielstand As System.Windows.Forms.GroupBox

#End Region


#Region "GameLanguage"
    ''' <summary>
    ''' Returns True only when both files exist and both reads succeed. Example: version 2 with
    ''' Game_Language_XCOM2 set to "de" reads de.yml from Path_GameLanguage_XCOM2, then de.yml from
    ''' Path_GameLanguage_Settings, and appends the second text directly after the first with no
    ''' separator.
    ''' </summary>
    Function GameLanguage_einlesen() As Boolean
        Dim Dateipfad As String = ""
        Dim Dateipfad_Settings As String = ""

        If Spielstand.int_XCOM_Version = 1 Then
            Dateipfad = Path.Combine(My.Settings.Path_GameLanguage_XCOM1, My.Settings.Game_Language_XCOM1 & ".yml")
            Dateipfad_Settings = Path.Combine(My.Settings.Path_GameLanguage_Settings, My.Settings.Game_Language_XCOM1 & ".yml")
        ElseIf Spielstand.int_XCOM_Version = 2 Then
            Dateipfad = Path.Combine(My.Settings.Path_GameLanguage_XCOM2, My.Settings.Game_Language_XCOM2 & ".yml")
            Dateipfad_Settings = Path.Combine(My.Settings.Path_GameLanguage_Settings, My.Settings.Game_Language_XCOM2 & ".yml")
        Else
            ' Any version other than 1 or 2 is reported through Case_else_meldung and returns
            ' False before the file system is touched.
            Case_else_meldung("Sprachdatei_einlesen; Spielstand.XCOM1_or_XCOM2: " & Spielstand.int_XCOM_Version)
            Return False
        End If

        ' Both checks are evaluated; if either file is missing, FileNotFound is shown and
        ' Dateiinhalt_GameLanguage is left unchanged.
        If File.Exists(Dateipfad) And File.Exists(Dateipfad_Settings) Then
            Dim Kodierung As Encoding = GetCurrentEncoding(Dateipfad)
            Try

                Using reader As New StreamReader(Dateipfad, Kodierung)
                    ' Plain assignment drops text from any earlier call, so repeated loads do not
                    ' pile up; only the settings file below is appended.
                    Dateiinhalt_GameLanguage = reader.ReadToEnd
                    reader.Close()
                End Using


                ' Detected again because the settings file may use a different encoding than the
                ' language file.
                Kodierung = GetCurrentEncoding(Dateipfad_Settings)

                Using reader As New StreamReader(Dateipfad_Settings, Kodierung)
                    Dateiinhalt_GameLanguage += reader.ReadToEnd
                    reader.Close()
                End Using


                Return True
            Catch ex As Exception
                MessageBox.Show(Sprache.FileNotProcessed, Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try
        Else
            MessageBox.Show(Sprache.FileNotFound, Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Reading one character makes StreamReader check for a byte order mark, so CurrentEncoding
    ''' reports the detected encoding, or UTF-8 when there is no mark; a missing path yields
    ''' Encoding.Default.
    ''' </summary>
    Private Function GetCurrentEncoding(ByVal DateiPfad As String) As Encoding
        If Not File.Exists(DateiPfad) Then Return Encoding.Default
        Dim reader As New StreamReader(DateiPfad)
        reader.Read()
        Dim enc As Encoding = reader.CurrentEncoding
        reader.Close()


        Return enc
    End Function

#End Region

    ''' <summary>
    ''' Both grids share one row layout: row 0 status, row 1 money, row 2 difficulty, row 3 council
    ''' warning. The Enhanced grid takes its mission, turn and money from
    ''' Enhanced.SpielstandEnhanced, but every other value from Spielstand.
    ''' </summary>
    Public Sub INFOS_SPIELSTAND_ANZEIGEN()
        If Savefile_eingelesen Then
            DataGrid_general.Visible = True
            Enhanced.DataGrid_general.Visible = True
            GroupBox_Spielstand.Text = Sprache.SavegameDetails & " - " & Spielstand.Name_Save_Inner_String & " - " & Spielstand.LastWrite
            Enhanced.Label_Savegame.Text = GroupBox_Spielstand.Text

            ' Centres the label in the first tab page; a page width of 600 and a label width of
            ' 200 give Left = 200.
            Enhanced.Label_Savegame.Left = CInt((Enhanced.TabControlBasisAuflistung.TabPages(0).Width - Enhanced.Label_Savegame.Width) / 2)

            Dim Zeit_Spiel As String

            ' Hour and minute are padded to two digits, so day 5, hour 9, minute 7 gives "5.
            ' <month> <year>, 09:07".
            Zeit_Spiel = Spielstand.int_Zeit_Day & ". " & str_months(Spielstand.int_Zeit_month) & " " & Spielstand.int_Zeit_Year & ", "
            If Spielstand.int_Zeit_Hour < 10 Then
                Zeit_Spiel += "0" & Spielstand.int_Zeit_Hour.ToString & ":"
            Else
                Zeit_Spiel += Spielstand.int_Zeit_Hour.ToString & ":"
            End If
            If Spielstand.int_Zeit_Minute < 10 Then
                Zeit_Spiel += "0" & Spielstand.int_Zeit_Minute.ToString
            Else
                Zeit_Spiel += Spielstand.int_Zeit_Minute.ToString
            End If
            ' Battlescape shows the mission and turn; the turn number follows the STR_TURN text
            ' with no space. Otherwise the geoscape time is shown. Ironman adds " [IRONMAN]" in
            ' both cases.
            If Spielstand.Battlescape = True Then
                If Spielstand.Ironman = True Then
                    DataGrid_general.Item(0, 0).Value = Übersetzung("STR_BATTLESCAPE") & ": " & Übersetzung(Spielstand.Aktuelle_Mission) & ", " & Übersetzung("STR_TURN") & Spielstand.Battlescape_Zug & " [IRONMAN]"
                    Enhanced.DataGrid_general.Item(0, 0).Value = Übersetzung("STR_BATTLESCAPE") & ": " & Übersetzung(Enhanced.SpielstandEnhanced.Aktuelle_Mission) & ", " & Übersetzung("STR_TURN") & Enhanced.SpielstandEnhanced.Battlescape_Zug & " [IRONMAN]"
                Else
                    DataGrid_general.Item(0, 0).Value = Übersetzung("STR_BATTLESCAPE") & ": " & Übersetzung(Spielstand.Aktuelle_Mission) & ", " & Übersetzung("STR_TURN") & Spielstand.Battlescape_Zug
                    Enhanced.DataGrid_general.Item(0, 0).Value = Übersetzung("STR_BATTLESCAPE") & ": " & Übersetzung(Enhanced.SpielstandEnhanced.Aktuelle_Mission) & ", " & Übersetzung("STR_TURN") & Enhanced.SpielstandEnhanced.Battlescape_Zug
                End If

            Else
                If Spielstand.Ironman = True Then
                    DataGrid_general.Item(0, 0).Value = Übersetzung("STR_GEOSCAPE") & ": " & Zeit_Spiel & " [IRONMAN]"
                    Enhanced.DataGrid_general.Item(0, 0).Value = Übersetzung("STR_GEOSCAPE") & ": " & Zeit_Spiel & " [IRONMAN]"
                Else
                    DataGrid_general.Item(0, 0).Value = Übersetzung("STR_GEOSCAPE") & ": " & Zeit_Spiel
                    Enhanced.DataGrid_general.Item(0, 0).Value = Übersetzung("STR_GEOSCAPE") & ": " & Zeit_Spiel
                End If

            End If


            DataGrid_general.Item(0, 1).Value = Spielstand.Geld_zur_Verfügung.ToString
            Enhanced.DataGrid_general.Item(0, 1).Value = Enhanced.SpielstandEnhanced.Geld_zur_Verfügung.ToString
            ' Only values 0 to 4 match a case; any other value leaves row 2 with whatever text it
            ' already held.
            Select Case Spielstand.Schwierigkeitsgrad_int
                Case 0
                    DataGrid_general.Item(0, 2).Value = Übersetzung("STR_1_BEGINNER")
                    Enhanced.DataGrid_general.Item(0, 2).Value = Übersetzung("STR_1_BEGINNER")
                Case 1
                    DataGrid_general.Item(0, 2).Value = Übersetzung("STR_2_EXPERIENCED")
                    Enhanced.DataGrid_general.Item(0, 2).Value = Übersetzung("STR_2_EXPERIENCED")
                Case 2
                    DataGrid_general.Item(0, 2).Value = Übersetzung("STR_3_VETERAN")
                    Enhanced.DataGrid_general.Item(0, 2).Value = Übersetzung("STR_3_VETERAN")
                Case 3
                    DataGrid_general.Item(0, 2).Value = Übersetzung("STR_4_GENIUS")
                    Enhanced.DataGrid_general.Item(0, 2).Value = Übersetzung("STR_4_GENIUS")
                Case 4
                    DataGrid_general.Item(0, 2).Value = Übersetzung("STR_5_SUPERHUMAN")
                    Enhanced.DataGrid_general.Item(0, 2).Value = Übersetzung("STR_5_SUPERHUMAN")
            End Select

            If Spielstand.Warnung_vom_Rat = True Then
                DataGrid_general.Item(0, 3).Value = Übersetzung("STR_YES")
                Enhanced.DataGrid_general.Item(0, 3).Value = Übersetzung("STR_YES")
            ElseIf Spielstand.Warnung_vom_Rat = False Then
                DataGrid_general.Item(0, 3).Value = Übersetzung("STR_NO")
                Enhanced.DataGrid_general.Item(0, 3).Value = Übersetzung("STR_NO")
            End If

            ' An image file at the path in settings takes precedence over the built-in screenshot.
            ' An unknown version sets only BackgroundImage and leaves Image and ImageLocation as
            ' they were.
            If Spielstand.int_XCOM_Version = 1 Then
                If My.Computer.FileSystem.FileExists(My.Settings.Path_Image_XCOM1) = True Then
                    PictureBox_Info.ImageLocation = My.Settings.Path_Image_XCOM1
                    Enhanced.PictureBox_Info.ImageLocation = My.Settings.Path_Image_XCOM1
                Else
                    PictureBox_Info.Image = My.Resources.Pic_XCOM1_SCREENSHOT
                    Enhanced.PictureBox_Info.Image = My.Resources.Pic_XCOM1_SCREENSHOT
                End If
            ElseIf Spielstand.int_XCOM_Version = 2 Then
                If My.Computer.FileSystem.FileExists(My.Settings.Path_Image_XCOM2) = True Then
                    PictureBox_Info.ImageLocation = My.Settings.Path_Image_XCOM2
                    Enhanced.PictureBox_Info.ImageLocation = My.Settings.Path_Image_XCOM2
                Else
                    PictureBox_Info.Image = My.Resources.Pic_XCOM2_SCREENSHOT
                    Enhanced.PictureBox_Info.Image = My.Resources.Pic_XCOM2_SCREENSHOT
                End If
            Else
                PictureBox_Info.BackgroundImage = My.Resources.UnknownVersion
                Enhanced.PictureBox_Info.BackgroundImage = My.Resources.UnknownVersion
            End If
        End If


    End Sub

End Class
