' Applies the current language's texts from Sprache to the main form and to the Settings,
' Changelog and Enhanced forms, and reads a savegame file into memory. SAVEFILE_EINLESEN decodes
' the file into txtbx_DateiinhaltOriginal, passes each line to AUSWERTUNG_SAVEFILE, and appends it
' to two parallel line lists: Dateiinhalt_Savefile_original here and
' Enhanced.DateiinhaltSavefileEditedEnhanced. Spielstand.IndexAktuelleZeile tracks positions in
' those lists rather than in the file, because "rearming: false" lines may be inserted or replaced
' along the way. SpracheAnwenden ends by calling SpracheNachLadenAnwenden, whose texts depend on
' Spielstand.int_XCOM_Version, so those texts are only correct after a savegame has been read.
Imports System.IO
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Savegame lines in the order they are read, plus any "rearming: false" lines inserted during
    ''' reading; positions stored in rearmingZeile index into this list and into
    ''' Enhanced.DateiinhaltSavefileEditedEnhanced.
    ''' </summary>
    Dim Dateiinhalt_Savefile_original As List(Of String)
    ''' <summary>
    ''' Holds the whole decoded file text; its Lines property supplies the lines that
    ''' SAVEFILE_EINLESEN walks through.
    ''' </summary>
    Dim txtbx_DateiinhaltOriginal As TextBox

    ''' <summary>
    ''' Controls used by the file menu, the cheat options and the help menu; SpracheAnwenden sets
    ''' their texts.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents TS_Menu As ToolStripDropDownButton
    Friend WithEvents TS_Open As ToolStripMenuItem
    Friend WithEvents TS_Save As ToolStripMenuItem
    Friend WithEvents TS_SaveAs As ToolStripMenuItem
    Friend WithEvents TS_Settings As ToolStripMenuItem
    Friend WithEvents TS_Quit As ToolStripMenuItem
    Friend WithEvents Checkbox_option_IronmanStatus_wechseln As CheckBox
    Friend WithEvents CheckBox_Option_Soldaten_trainieren As CheckBox
    Friend WithEvents CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen As CheckBox
    Friend WithEvents CheckBox_Option_Schwierigkeit As CheckBox
    Friend WithEvents CheckBox_Option_Warnung_vom_Rat_zurücksetzen As CheckBox
    Friend WithEvents CheckBox_Option_TransfersUndEinkäufebeschleunigen As CheckBox
    Friend WithEvents CheckBox_Option_Forschung_beschleunigen As CheckBox
    Friend WithEvents CheckBox_Option_SpeedUpNextProduction As CheckBox
    Friend WithEvents CheckBox_Option_Geld As CheckBox
    Friend WithEvents CheckBox_Option_GebäudeFertigstellen As CheckBox
    Friend WithEvents GroupBox_Modifications As GroupBox
    Friend WithEvents TS_EnhancedMode As ToolStripButton
    Friend WithEvents CheckBox_Option_HealBleeding As CheckBox
    Friend WithEvents Button_cheaten As Button
    Friend WithEvents TS_Undo As ToolStripButton
    Friend WithEvents Label_beta As Label
    Friend WithEvents CheckBox_Option_SetClock As CheckBox
    Friend WithEvents TS_Help As ToolStripDropDownButton
    Friend WithEvents TS_About As ToolStripMenuItem
    Friend WithEvents TS_Changelog As ToolStripMenuItem
    Friend WithEvents CheckBox_Option_SoldatenHeilen As CheckBox
    Friend WithEvents CheckBox_Option_KillAllAliens As CheckBox
    Friend WithEvents Panel_Ausblenden As Panel
    Friend WithEvents Label_KillAliensNoRecovery As Label
    Friend WithEvents TS_ReOpen As ToolStripMenuItem
    Friend WithEvents Label_BattlegameCheats As Label
    Friend WithEvents CheckBox_Option_ShowAllAliens As CheckBox

    ''' <summary>
    ''' Copies every localized string onto the controls. Some labels and checkboxes are positioned
    ''' from the width of the control to their left, so each text is assigned before the position
    ''' that depends on it is computed.
    ''' </summary>
    Sub SpracheAnwenden()
        GroupBox_Spielstand.Text = Sprache.SavegameDetails
        GroupBox_Modifications.Text = Sprache.Modifications
        ' Month names fill slots 1 to 12, so month numbers can index str_months directly; slot 0
        ' is not set here.
        str_months(1) = Sprache.Jan
        str_months(2) = Sprache.Feb
        str_months(3) = Sprache.Mar
        str_months(4) = Sprache.Apr
        str_months(5) = Sprache.May
        str_months(6) = Sprache.Jun
        str_months(7) = Sprache.Jul
        str_months(8) = Sprache.Aug
        str_months(9) = Sprache.Sep
        str_months(10) = Sprache.Oct
        str_months(11) = Sprache.Nov
        str_months(12) = Sprache.Dec

        TS_Settings.Text = Sprache.Settings
        TS_Open.Text = Sprache.Open
        TS_Save.Text = Sprache.Save
        TS_SaveAs.Text = Sprache.SaveAs
        TS_ReOpen.Text = Sprache.ReOpen
        TS_Menu.Text = Sprache.Menu
        TS_Quit.Text = Sprache.Quit
        TS_EnhancedMode.Text = Sprache.Enhancedmode
        TS_Undo.Text = Sprache.Undo
        TS_Help.Text = Sprache.Information
        TS_Changelog.Text = Sprache.Changelog
        TS_About.Text = Sprache.Information & " " & Sprache.About & " " & My.Application.Info.ProductName

        CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen.Text = Sprache.Repair_RefuelCrafts_ReloadCraftweapons
        CheckBox_Option_Geld.Text = Sprache.Funds_lower
        Checkbox_option_IronmanStatus_wechseln.Text = Sprache.SwitchIronman
        CheckBox_Option_Forschung_beschleunigen.Text = Sprache.CompleteResearch
        CheckBox_Option_SpeedUpNextProduction.Text = Sprache.SpeedUpPNextProduction
        CheckBox_Option_Schwierigkeit.Text = Sprache.DifficultyLevel
        CheckBox_Option_Warnung_vom_Rat_zurücksetzen.Text = Sprache.RemoveWarning
        CheckBox_Option_TransfersUndEinkäufebeschleunigen.Text = Sprache.SpeedUpTransfers
        CheckBox_Option_HealBleeding.Text = Sprache.HealBleadingWounds
        CheckBox_Option_GebäudeFertigstellen.Text = Sprache.FinishBuildings
        CheckBox_Option_SetClock.Text = Sprache.SetClock
        CheckBox_Option_SoldatenHeilen.Text = Sprache.HealWoundedSoldiers
        CheckBox_Option_KillAllAliens.Text = Sprache.KillAllAliens
        CheckBox_Option_ShowAllAliens.Text = Sprache.ShowAllAliens
        Button_cheaten.Text = Sprache.Apply
        ' Places the beta label 5 pixels before the right edge of the craft checkbox, using that
        ' checkbox's width after its new text was set.
        Label_beta.Left = CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen.Left + CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen.Width - 5
        Label_KillAliensNoRecovery.Text = Sprache.KillAllAliensNoRecovery

        ' Puts the note 10 pixels to the right of the kill-all-aliens checkbox, so it follows that
        ' checkbox's localized width.
        Label_KillAliensNoRecovery.Left = CheckBox_Option_KillAllAliens.Left + CheckBox_Option_KillAllAliens.Width + 10
        Label_BattlegameCheats.Text = Sprache.BattlegameCheats

        '*********PAGE 2*************
        Settings.CheckBox_CreateBackup.Text = Sprache.MenuCreateBackup
        Settings.CheckBox_OverwriteBackup.Text = Sprache.OverwriteBackup
        Settings.CheckBox_SupressMessageBoxes.Text = Sprache.SupressMessageBoxes
        ' Lines the Settings checkboxes up left to right with 5-pixel gaps. Each position reads
        ' the width of the box before it, so these assignments have to stay in this order and come
        ' after the texts.
        Settings.CheckBox_OverwriteBackup.Left = Settings.CheckBox_CreateBackup.Left + Settings.CheckBox_CreateBackup.Width + 5
        Settings.CheckBox_SupressMessageBoxes.Left = Settings.CheckBox_OverwriteBackup.Left + Settings.CheckBox_OverwriteBackup.Width + 5

        Settings.Text = Sprache.Settings

        Settings.CheckBox_BackgroundMusic.Text = Sprache.PlayMusic
        ' Music checkbox goes after the suppress-messages box, which was positioned just above;
        ' moving this line earlier would use the old position.
        Settings.CheckBox_BackgroundMusic.Left = Settings.CheckBox_SupressMessageBoxes.Left + Settings.CheckBox_SupressMessageBoxes.Width + 5

        '********PAGE3***************
        Settings.GroupBox_paths.Text = Sprache.Settings
        Settings.Label_Background_XCOM1.Text = Sprache.Backgroundimage & " XCOM1"
        Settings.Label_Background_Image_XCOM2.Text = Sprache.Backgroundimage & " XCOM2"
        Settings.Label_Background_Image_Unknown_XCOMVersion.Text = Sprache.Backgroundimage & " " & Sprache.UnknownVersion
        ' The same double-click hint goes on all three background picture boxes.
        Settings.ToolTip1.SetToolTip(Settings.PictureBox_XCOM1, Sprache.DoubleKlickToSelect)
        Settings.ToolTip1.SetToolTip(Settings.PictureBox_XCOM2, Sprache.DoubleKlickToSelect)
        Settings.ToolTip1.SetToolTip(Settings.PictureBox_Unknown, Sprache.DoubleKlickToSelect)

        Settings.Label1_Icon.Text = Sprache.Icon
        ' The icon combobox is refilled while the language is applied, not only when the Settings
        ' form is built.
        Settings.Combobox_Icon_füllen()
        Settings.Groupbox_DisplayedName.Text = Sprache.ChangeDisplayedNameCaption
        Settings.RB_Automatisch.Text = Sprache.ChangeDisplayedNameAutomatically
        Settings.RB_Manuell.Text = Sprache.ChangeDisplayedNameManually
        Settings.RB_NichtAendern.Text = Sprache.ChangeDisplayedNameNever


        ' Radio buttons are chained left to right as "never", "automatic", "manual", each 10
        ' pixels after the previous one's width.
        Settings.RB_Automatisch.Left = Settings.RB_NichtAendern.Left + Settings.RB_NichtAendern.Size.Width + 10
        Settings.RB_Manuell.Left = Settings.RB_Automatisch.Left + Settings.RB_Automatisch.Size.Width + 10


        '********PAGE5***************
        Changelog.Text = Sprache.Changelog

        '*********PAGE 6*************
        Enhanced.TabPage_crafts.Text = Sprache.Crafts
        Enhanced.TabPage_items.Text = Sprache.Items
        Enhanced.TabPage_productions.Text = Sprache.Productions
        Enhanced.TabPage_Research.Text = Sprache.Research
        Enhanced.TabPage_general.Text = Sprache.General
        Enhanced.TabPage_buildings.Text = Sprache.BaseFacilities
        Enhanced.TabPage_transfers.Text = Sprache.Transfers
        Enhanced.Label_funds.Text = Sprache.Funds_lower
        Enhanced.Label_DifficultyLevel.Text = Sprache.DifficultyLevel
        Enhanced.Label_Ironman.Text = Sprache.IRONMAN & ":"
        Enhanced.Label_SetWarning.Text = Sprache.SetWarning
        Enhanced.Label_Savegame.Text = Sprache.SavegameDetails
        Enhanced.GroupBox_Modifications.Text = Sprache.Modifications
        Enhanced.LabelSoldierName.Text = Sprache.SoldierNAME & ":"
        Enhanced.LabelSoldierRang.Text = Sprache.SoldierRANK & ":"
        Enhanced.LabelSoldierGender.Text = Sprache.GENDER & ":"
        Enhanced.LabelSoldierLook.Text = Sprache.LOOK & ":"
        Enhanced.LabelSoldierArmor.Text = Sprache.ARMOR & ":"
        Enhanced.Label_SoldierAusdauer.Text = Sprache.STAMINA & ":"
        Enhanced.Label_SoldierGesundheit.Text = Sprache.HEALTH & ":"
        Enhanced.Label_SoldierMut.Text = Sprache.BRAVERY & ":"
        Enhanced.Label_SoldierNahkampfgenauigkeit.Text = Sprache.MELEEACC & ":"
        Enhanced.Label_SoldierPsyionischeStärke.Text = Sprache.PsiStrength_Upper & ":"
        Enhanced.Label_SoldierPsyonischeFähigkeiten.Text = Sprache.PsiSkill_Upper & ":"
        Enhanced.Label_SoldierReaktion.Text = Sprache.REACTIONS & ":"
        Enhanced.Label_SoldierSchussgenauigkeit.Text = Sprache.FIREACC & ":"
        Enhanced.Label_SoldierStärke.Text = Sprache.STRENGTH & ":"
        Enhanced.Label_SoldierWurfgenauigkeit.Text = Sprache.THROWACC & ":"
        Enhanced.Label_SoldierZeiteinheiten.Text = Sprache.TIMEUNITS & ":"
        Enhanced.LabelSoldierMissions.Text = Sprache.MISSIONS & ":"
        Enhanced.LabelSoldierWundheilung.Text = Sprache.WOUNDRECOVERY & ":"
        Enhanced.LabelSoldierPsiTraining.Text = Sprache.PsiTraining & ":"
        Enhanced.LabelSoldierAbschüsse.Text = Sprache.KILLS & ":"
        Enhanced.LabelSoldierCraft.Text = Sprache.CRAFT & ":"
        Enhanced.LabelCraftCraftweapon1.Text = Sprache.CRAFTWEAPON & " 1:"
        Enhanced.LabelCraftCraftweapon2.Text = Sprache.CRAFTWEAPON & " 2:"
        Enhanced.LabelCraftAmmo1.Text = Sprache.AMMO & ":"
        Enhanced.LabelCraftAmmo2.Text = Sprache.AMMO & ":"
        Enhanced.LabelCraftFuel.Text = Sprache.FUEL & ":"
        Enhanced.LabelCraftDamage.Text = Sprache.DAMAGE & ":"
        Enhanced.LabelCraftStatus.Text = Sprache.STATUS & ":"
        Enhanced.LabelResearch_ASSIGNED.Text = Sprache.ASSIGNEDSCIENTISTS & ":"
        Enhanced.LabelResearch_Cost.Text = Sprache.SPENTREQUIRED & ":"
        Enhanced.LabelResearch_Spent.Text = Sprache.SPENTSOFAR & ":"
        Enhanced.LabelItems_Stored.Text = Sprache.STORED & ":"
        Enhanced.TS_Save.Text = Sprache.Save
        Enhanced.TS_SaveAs.Text = Sprache.SaveAs
        Enhanced.TS_Menu.Text = Sprache.Menu
        Enhanced.TS_Quit.Text = Sprache.Quit

        Enhanced.TS_Help.Text = Sprache.Information
        Enhanced.TS_Changelog.Text = Sprache.Changelog
        Enhanced.TS_About.Text = Sprache.Information & " " & Sprache.About & " " & My.Application.Info.ProductName
        Enhanced.LabelProductions_ASSIGNED.Text = Sprache.ASSIGNEDENGINEERS & ":"
        Enhanced.LabelProductions_AMOUNT.Text = Sprache.AMOUNT & ":"
        Enhanced.LabelProductions_INFINITE.Text = Sprache.INFINITE & ":"
        Enhanced.LabelProductions_SPENT.Text = Sprache.SPENTSOFAR & ":"
        Enhanced.LabelProductions_SELL.Text = Sprache.SELL & ":"
        Enhanced.LabelProductions_Remaining.Text = Sprache.REMAININGTIME & ":"
        Enhanced.LabelTransfers_Quantity.Text = Sprache.QUANTITY & ":"
        Enhanced.LabelTransfersDeliveryTime.Text = Sprache.DELIVERYTIME & ":"
        Enhanced.Label_Gebäude_Buildtime.Text = Sprache.BUILDTIME & ":"
        ' Spielstand must be set before this call, because these texts depend on
        ' int_XCOM_Version.
        SpracheNachLadenAnwenden()
    End Sub
    ''' <summary>
    ''' Sets the texts that depend on the loaded savegame. Version 2 gets the aquanaut wording and
    ''' any other value gets the soldier wording.
    ''' </summary>
    Private Sub SpracheNachLadenAnwenden()
        '*****MAINFORM*****
        If Spielstand.int_XCOM_Version = 2 Then
            CheckBox_Option_Soldaten_trainieren.Text = Sprache.SetAllAquanautsStatsTo
            Enhanced.TabPage_Soldiers.Text = Sprache.Aquanauts
        Else
            CheckBox_Option_Soldaten_trainieren.Text = Sprache.SetAllSoldiersStatsTo
            Enhanced.TabPage_Soldiers.Text = Sprache.Soldiers
        End If

        ' Row headers are set only when the grid has rows. Once filled, the grid is expected to
        ' have at least four rows, since rows 0 to 3 are addressed directly.
        If Enhanced.DataGrid_general.Rows.Count > 0 Then
            Enhanced.DataGrid_general.Columns(0).HeaderCell.Value = Sprache.CURRENTSTATS
            Enhanced.DataGrid_general.Rows(0).HeaderCell.Value = Sprache.DETAILS
            Enhanced.DataGrid_general.Rows(1).HeaderCell.Value = Sprache.FUNDSUpper
            Enhanced.DataGrid_general.Rows(2).HeaderCell.Value = Sprache.DIFFICULTY_LEVEL_Upper
            Enhanced.DataGrid_general.Rows(3).HeaderCell.Value = Sprache.WARNING_BY_THE_COUNCIL
        End If

        ' Same header texts for this form's own general grid, under the same four-row expectation.
        If DataGrid_general.Rows.Count > 0 Then
            DataGrid_general.Columns(0).HeaderCell.Value = Sprache.CURRENTSTATS
            DataGrid_general.Rows(0).HeaderCell.Value = Sprache.DETAILS
            DataGrid_general.Rows(1).HeaderCell.Value = Sprache.FUNDSUpper
            DataGrid_general.Rows(2).HeaderCell.Value = Sprache.DIFFICULTY_LEVEL_Upper
            DataGrid_general.Rows(3).HeaderCell.Value = Sprache.WARNING_BY_THE_COUNCIL
        End If
    End Sub

    ''' <summary>
    ''' Shows the stored OpenXCom path in the first cell of the Settings grid. When
    ''' Splash.File_Exists reports false for a saved game-language setting, that setting is cleared
    ''' to an empty string.
    ''' </summary>
    Sub PFADE_ANZEIGEN()
        Settings.datagridview_openxcom(0, 0).Value = My.Settings.Path_OpenXCom
        If Splash.File_Exists("GAMELANGUAGE_XCOM1", My.Settings.Game_Language_XCOM1) = False Then
            My.Settings.Game_Language_XCOM1 = ""
        End If
        If Splash.File_Exists("GAMELANGUAGE_XCOM2", My.Settings.Game_Language_XCOM2) = False Then
            My.Settings.Game_Language_XCOM2 = ""
        End If
    End Sub
    ''' <summary>
    ''' Shows the open dialog with the given filter and starts from the folder of the current value.
    ''' On OK it writes the chosen path back through the ByRef argument and returns True. On any
    ''' other result it returns False and leaves the argument unchanged.
    ''' </summary>
    Function Open_File_Dialog(ByVal filter As String, ByRef gewählte_Datei As String) As Boolean
        OpenFileDialog1.Filter = filter
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.RestoreDirectory = False
        OpenFileDialog1.FileName = gewählte_Datei
        ' The initial folder is everything before the last backslash, so a current value of
        ' D:\dir\file.sav opens in D:\dir. A bare file name leaves InitialDirectory as it was.
        If gewählte_Datei.Contains("\") Then
            OpenFileDialog1.InitialDirectory = gewählte_Datei.Substring(0, gewählte_Datei.LastIndexOf("\"))
        End If
        If OpenFileDialog1.ShowDialog <> DialogResult.OK Then
            Return False
        Else
            gewählte_Datei = OpenFileDialog1.FileName
            Return True
        End If
    End Function

    ''' <summary>
    ''' Reads the savegame at My.Settings.Path_Savefile into the line lists and the Spielstand
    ''' objects. Returns True only when the file was read without an exception and an XCOM version
    ''' other than 0 was detected. Every failure path shows a message box before returning False.
    ''' </summary>
    Private Function SAVEFILE_EINLESEN() As Boolean
        ' A missing file also clears the stored path, so that path is not offered again.
        If System.IO.File.Exists(My.Settings.Path_Savefile) = False Then
            My.Settings.Path_Savefile = String.Empty
            MessageBox.Show(Sprache.FileNotFound, Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Try
            'CUSTOM ENCODING
            Dim custEnc As Encoding = GetCurrentEncoding(My.Settings.Path_Savefile)
            ' The encoding found by GetCurrentEncoding is used to read the text and is also kept
            ' on Spielstand.Encoding.
            Using sr As New StreamReader(My.Settings.Path_Savefile, custEnc)
                Spielstand.Encoding = custEnc
                txtbx_DateiinhaltOriginal.Text = sr.ReadToEnd
                sr.Close()
            End Using

            ' Starts at -1 so the increment at the top of the loop gives the first line index 0.
            Spielstand.IndexAktuelleZeile = -1
            Dim yaml As IO.FileInfo 'genutzt um das lastwrite-datum herauszufinden


            Dim i As Integer
            For Each akt_zeile In txtbx_DateiinhaltOriginal.Lines
                Spielstand.IndexAktuelleZeile += 1
                ' Keeps the window responsive while a long file is processed line by line.
                My.Application.DoEvents()
                ' Reset before each line; when it is True after AUTSWERTUNG_SAVEFILE returns, the
                ' line just parsed concerns the last craft weapon of the last craft of the last
                ' base, and the rearming bookkeeping below applies.
                tmpRearming = False
                AUSWERTUNG_SAVEFILE(akt_zeile, Spielstand.IndexAktuelleZeile)

                If tmpRearming Then
                    ' i, j and k point at the newest base, craft and craft weapon. These are the
                    ' entries the current line was just parsed into.
                    i = Spielstand.basis.Count - 1
                    Dim j = Spielstand.basis(i).Schiffe.Length - 1
                    Dim k = Spielstand.basis(i).Schiffe(j).craftweapons.Length - 1
                    If akt_zeile.Contains("rearming: ") = False Then
                        Dateiinhalt_Savefile_original.Add(akt_zeile)
                        Enhanced.DateiinhaltSavefileEditedEnhanced.Add(akt_zeile)
                        '*** Texteditor und Spielstand updaten
                        'TEXTEDITOR geht nur bei einer vorhandenen zeile --> neue einfügen, deshalb muss index erhöht werden
                        If Spielstand.basis(i).Schiffe(j).craftweapons(k).rearmingZeile = -1 Then
                            Spielstand.IndexAktuelleZeile += 1
                            Dateiinhalt_Savefile_original.Add("            rearming: false")
                            Enhanced.DateiinhaltSavefileEditedEnhanced.Add("            rearming: false")
                            Spielstand.basis(i).Schiffe(j).craftweapons(k).rearmingZeile = Spielstand.IndexAktuelleZeile
                            Enhanced.SpielstandEnhanced.basis(i).Schiffe(j).craftweapons(k).rearmingZeile = Spielstand.IndexAktuelleZeile
                            '*** spielstand im speicher updaten
                            Spielstand.basis(i).Schiffe(j).craftweapons(k).rearming = "false"
                            Enhanced.SpielstandEnhanced.basis(i).Schiffe(j).craftweapons(k).rearming = "false"
                        Else
                            ' Reached when the weapon already has a recorded rearming line;
                            ' nothing is inserted in that case.
                            MessageBox.Show("Interesting savegame, please send it to the developer")
                        End If
                    Else
                        ' The line is itself the rearming line, so its own index is recorded as
                        ' the weapon's rearmingZeile in both copies.
                        Dateiinhalt_Savefile_original.Add(akt_zeile)
                        Enhanced.DateiinhaltSavefileEditedEnhanced.Add(akt_zeile)
                        Spielstand.basis(i).Schiffe(j).craftweapons(k).rearmingZeile = Spielstand.IndexAktuelleZeile
                        Enhanced.SpielstandEnhanced.basis(i).Schiffe(j).craftweapons(k).rearmingZeile = Spielstand.IndexAktuelleZeile
                    End If
                Else


                    '--------------------------------------------------------------------
                    ' Kann eingelesen werden oder ist es eine eigene Variable mit speziellem Aufbau ? 
                    '--------------------------------------------------------------------
                    If akt_zeile.Contains("rearming: ") = False Then
                        Dateiinhalt_Savefile_original.Add(akt_zeile)
                        Enhanced.DateiinhaltSavefileEditedEnhanced.Add(akt_zeile)

                    Else
                        ' A "rearming: " line that arrives later overwrites the line recorded in
                        ' rearmingZeile, usually an inserted "rearming: false", instead of being
                        ' appended. This relies on that line having been recorded for the newest
                        ' weapon.
                        i = Spielstand.basis.Count - 1
                        Dim j = Spielstand.basis(i).Schiffe.Length - 1
                        Dim k = Spielstand.basis(i).Schiffe(j).craftweapons.Length - 1
                        Dim zeile As Integer = Spielstand.basis(i).Schiffe(j).craftweapons(k).rearmingZeile
                        Dateiinhalt_Savefile_original(zeile) = akt_zeile

                        Enhanced.DateiinhaltSavefileEditedEnhanced(zeile) = akt_zeile
                        ' No list entry was added for this file line. Stepping the index back
                        ' keeps the next increment equal to the list length again; in the example
                        ' above, a real rearming line read after index 12 replaces index 11, and
                        ' the next line still gets 13.
                        Spielstand.IndexAktuelleZeile -= 1 'zeilennummer wurde ja schon aufgrund der plattform-eigenarten von windows (unix-codierung beeinflusst zählung nicht) eins nach oben erhöht
                    End If
                End If
            Next

            '*************lastwrite yaml
            'LASTWRITE HERAUSFINDEN
            yaml = New IO.FileInfo(My.Settings.Path_Savefile)
            ' LastWrite becomes the date, four spaces, then hour and minute padded to two digits
            ' each. For example, a write at 9:05 ends in "09:05". The result is copied to the
            ' Enhanced copy of the savegame.
            With Spielstand
                .LastWrite = yaml.LastWriteTime.ToString("yyyy-MM-dd    ")

                If yaml.LastWriteTime.Hour < 10 Then
                    .LastWrite &= "0" & yaml.LastWriteTime.Hour.ToString & ":"
                Else
                    .LastWrite &= yaml.LastWriteTime.Hour.ToString & ":"
                End If
                If yaml.LastWriteTime.Minute < 10 Then
                    .LastWrite &= "0" & yaml.LastWriteTime.Minute.ToString
                Else
                    .LastWrite &= yaml.LastWriteTime.Minute.ToString
                End If
                Enhanced.SpielstandEnhanced.LastWrite = Spielstand.LastWrite
                'int_XCOM_Version ermitteln
                '--------------------------
                If Spielstand.int_XCOM_Version = 0 Then
                    MessageBox.Show(Sprache.CantDetermine, Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                Else
                    Return True
                End If
            End With

        Catch ex As Exception
            ' Any exception during decoding or parsing reports the list index reached, which can
            ' differ from the file line number when lines were inserted. It also hides
            ' Panel_Ausblenden before returning False.
            MessageBox.Show(Sprache.FileNotProcessed & vbNewLine & Sprache.Line & ": " & Spielstand.IndexAktuelleZeile, Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Panel_Ausblenden.Visible = False
            Return False
        End Try
    End Function


End Class
