' Handles the Enhanced window's menu commands and its edits of general settings, soldiers and
' craft status for a loaded save file. The file is held twice: as a list of text lines,
' DateiinhaltSavefileEditedEnhanced, and as a parsed model, SpielstandEnhanced. Most edit handlers
' find the line that holds the model's current value, rewrite that line, and then update the
' model. The two must stay in step, or later searches will not match. The form_Load flag stops
' handlers from acting while it is true. Inserting a line requires a call to
' ZeilenIndexAktualisieren, and Save writes the line list out exactly as it stands.
Imports System.IO
Imports System.Text

Partial Public Class Enhanced
    Inherits System.Windows.Forms.Form

#Region "Menüleiste"

    ''' <summary>
    ''' Saves a copy under a chosen file name. Depending on the ChangeDisplayedName setting, the
    ''' copy can carry a different "name: " line. The edited line list is changed only for the
    ''' duration of the write and is then put back.
    ''' </summary>
    Private Sub TS_SaveAs_Click(sender As Object, e As EventArgs) Handles TS_SaveAs.Click
        If Form1.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Stays empty when the setting is neither AUTOMATISCH nor MANUELL, and the empty value
            ' is what skips the rename step below.
            Dim change_DisplayedName As String = ""
            ' The inner name is captured before any change, because it is the value the name line
            ' is restored to after the write.
            Dim memory_Name_Save_Inner_String As String = SpielstandEnhanced.Name_Save_Inner_String
            ' Stays -1 unless a name line is actually rewritten, and that is what allows the
            ' restore step to run afterwards.
            Dim Index_von_Name As Integer = -1

            ' The setting is compared in upper case, so "automatisch" or "Manuell" also select a
            ' mode. In automatic mode the file name becomes the display name, for example a chosen
            ' path ending in "Campaign2.sav" gives "Campaign2".
            If My.Settings.ChangeDisplayedName.ToUpper = "AUTOMATISCH" Then
                change_DisplayedName = Path.GetFileNameWithoutExtension(Form1.SaveFileDialog1.FileName)
            ElseIf My.Settings.ChangeDisplayedName.ToUpper = "MANUELL" Then

                ' Manual mode asks again until the input box returns something other than an empty
                ' string, so cancelling the box simply shows it again. The box is prefilled with
                ' the current inner name.
                Do While change_DisplayedName Is ""
                    change_DisplayedName = InputBox(Form1.Sprache.EnterDisplayName, Form1.Sprache.EnterDisplayName, SpielstandEnhanced.Name_Save_Inner_String)
                Loop
            End If

            If Not change_DisplayedName = "" And Not SpielstandEnhanced.Name_Save_Inner_String Is change_DisplayedName Then
                ' Only the first six lines (0 to 5) are searched for the "name: " header, and the
                ' first line starting with it is replaced.
                For i = 0 To 5
                    If DateiinhaltSavefileEditedEnhanced(i).StartsWith("name: ") Then
                        DateiinhaltSavefileEditedEnhanced(i) = "name: " & change_DisplayedName
                        Index_von_Name = i
                        Exit For
                    End If
                Next
            End If

            ' The file is written from the line list as it is at this point, including the
            ' temporary display name. The result decides between the success and failure messages.
            If Save(Form1.SaveFileDialog1.FileName) = True Then
                MessageBox.Show(Form1.Sprache.SaveAs & " " & Form1.Sprache.successfully, Form1.Sprache.SaveAs, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(Form1.Sprache.SaveAs & " " & Form1.Sprache.failed, Form1.Sprache.SaveAs, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            ' Restores the name line to the inner name captured earlier, whether or not the save
            ' succeeded. The in-memory lines therefore keep the original name, and only the
            ' written file carries the new display name.
            If Not Index_von_Name = -1 AndAlso (My.Settings.ChangeDisplayedName.ToUpper = "AUTOMATISCH" Or My.Settings.ChangeDisplayedName.ToUpper = "MANUELL") Then
                DateiinhaltSavefileEditedEnhanced(Index_von_Name) = "name: " & memory_Name_Save_Inner_String
            End If
        End If
    End Sub

    ''' <summary>
    ''' Joins all lines with AppendLine, so each line, including the last, ends with
    ''' Environment.NewLine. The result is written to Dateiname, overwriting any existing file
    ''' because the append flag is False. It uses the encoding taken from Form1.Spielstand. Any
    ''' exception during the write is swallowed and reported as False, and True means the write
    ''' finished.
    ''' </summary>
    Private Function Save(ByVal Dateiname As String) As Boolean
        Dim out As New StringBuilder

        ' An empty line list yields an empty output string, and that empty content is still
        ' written and reported as success.
        For i = 0 To DateiinhaltSavefileEditedEnhanced.Count - 1
            out.AppendLine(DateiinhaltSavefileEditedEnhanced(i))
        Next

        Try
            Using outfile As New StreamWriter(Dateiname, False, Form1.Spielstand.Encoding)
                outfile.Write(out.ToString)
                outfile.Close()
            End Using
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    Private Sub TS_Quit_Click(sender As Object, e As EventArgs) Handles TS_Quit.Click
        ' Beenden is set before either Close call, so it is already true while both forms run
        ' their closing code.
        Beenden = True
        Form1.Close()
        Me.Close()
    End Sub

    Private Sub TS_Changelog_Click(sender As Object, e As EventArgs) Handles TS_Changelog.Click
        ' This form is hidden while the modal dialog is open and shown again only after ShowDialog
        ' returns.
        Me.Hide()
        Changelog.ShowDialog()
        Me.Show()
    End Sub

    Private Sub TS_About_Click(sender As Object, e As EventArgs) Handles TS_About.Click
        Me.Hide()
        Info.ShowDialog()
        Me.Show()
    End Sub

#End Region


#Region "Basis spezifische Regionen"
    ''' <summary>
    ''' Writes the chosen level into the "difficulty: " line. The control counts from 1, while the
    ''' file and model count from 0, so a control value of 3 is written as "difficulty: 2".
    ''' </summary>
    Private Sub CustomUpDownLevelSelect_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownGeneralLevelSelect.ValueChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen = True Then
                ' The line is located by its full current text, built from the model value. If the
                ' model and file disagree, the search returns -1 and nothing is written.
                Dim line As Integer = IndexErmittelnEQUAL("difficulty: " & SpielstandEnhanced.Schwierigkeitsgrad_int, True, 0, -1)

                If Not line = -1 Then
                    DateiinhaltSavefileEditedEnhanced(line) = "difficulty: " & (Convert.ToInt32(CustomUpDownGeneralLevelSelect.Value) - 1).ToString
                    SpielstandEnhanced.Schwierigkeitsgrad_int = Convert.ToInt32(CustomUpDownGeneralLevelSelect.Value) - 1
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the new funds value into the file. The value is the first "  - " list entry following
    ''' the "funds:" key.
    ''' </summary>
    Private Sub CustomUpDownMoney_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownGeneralMoney.ValueChanged
        If Not form_Load = True Then
            If Form1.Savefile_eingelesen = True Then
                ' The search runs in two stages. First it finds the "funds:" key line, then it
                ' searches from the next line for the entry equal to the current model value. With
                ' funds of 500000, the second search looks for "  - 500000" at or after the key
                ' line plus one.
                Dim line As Integer = IndexErmittelnEQUAL("funds:", True, 0, -1)

                If Not line = -1 Then
                    line = IndexErmittelnEQUAL("  - " & SpielstandEnhanced.Geld_zur_Verfügung, True, line + 1, -1)

                    If Not line = -1 Then
                        ' Each failed stage shows the LineNotFound message. The model value is
                        ' changed only when the line was rewritten.
                        DateiinhaltSavefileEditedEnhanced(line) = "  - " & CustomUpDownGeneralMoney.Value.ToString
                        SpielstandEnhanced.Geld_zur_Verfügung = Convert.ToInt32(CustomUpDownGeneralMoney.Value)
                    Else
                        MessageBox.Show(Form1.Sprache.LineNotFound, Form1.Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                Else
                    MessageBox.Show(Form1.Sprache.LineNotFound, Form1.Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End If
    End Sub

#End Region

#Region "Allgemeine Einstellungen Checkbox"

    ''' <summary>
    ''' Passes True for MeldungAnzeigen, so a missing insertion point is reported to the user when
    ''' the checkbox is changed.
    ''' </summary>
    Private Sub CheckBox_Option_IronMan_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_General_Option_IronMan.CheckedChanged
        '1.Fall---  ironman: true
        '1.Fall---  ironman: false
        If Not form_Load = True Then
            If Form1.Savefile_eingelesen = True Then
                IronmanSetzen(CheckBox_General_Option_IronMan.Checked, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes Wert into the ironman line, or puts a new line in where there is none yet; the main
    ''' window's Switch IRONMAN writes through here too. MeldungAnzeigen as in IndexErmittelnEQUAL.
    ''' </summary>
    Friend Sub IronmanSetzen(ByVal Wert As Boolean, ByVal MeldungAnzeigen As Boolean)
        ' The lookup is by prefix, so the existing value does not matter. False suppresses the
        ' message here because a missing line is handled by inserting one. Wert is written in
        ' lower case ("true" or "false") to match the file's format.
        Dim Index As Integer = IndexErmittelnSTARTSWITH("ironman: ", False)

        If Not Index = -1 Then
            DateiinhaltSavefileEditedEnhanced(Index) = "ironman: " & Wert.ToString.ToLower
            SpielstandEnhanced.Ironman = Wert
        Else
            ' When there is no ironman line, the new line goes directly before the first line
            ' equal to "---", which pushes that line and everything below it down by one.
            Index = IndexErmittelnEQUAL("---", MeldungAnzeigen, 0, -1)

            If Not Index = -1 Then
                DateiinhaltSavefileEditedEnhanced.Insert(Index, "ironman: " & Wert.ToString.ToLower)
                SpielstandEnhanced.Ironman = Wert
                ' The insertion shifts every later line, so stored line positions greater than
                ' Index are moved by one. For example, inserting at 7 turns a stored position of
                ' 12 into 13.
                ZeilenIndexAktualisieren(Index, 1)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Flips the "warned: " line between "true" and "false". The line is found by its full current
    ''' text, built from the model's Warnung_vom_Rat value.
    ''' </summary>
    Private Sub CheckBox_Option_RemoveWarning_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_General_Option_SetWarning.CheckedChanged
        If Not form_Load = True Then
            If Form1.Savefile_eingelesen = True Then
                Dim index As Integer = IndexErmittelnEQUAL("warned: " & SpielstandEnhanced.Warnung_vom_Rat.ToString.ToLower, True, 0, -1)

                If Not index = -1 Then
                    DateiinhaltSavefileEditedEnhanced(index) = "warned: " & CheckBox_General_Option_SetWarning.Checked.ToString.ToLower
                    SpielstandEnhanced.Warnung_vom_Rat = CheckBox_General_Option_SetWarning.Checked
                End If
            End If
        End If
    End Sub

#End Region

#Region "Zeilenindex bei Hinzufügen einer Zeile anpassen"
    ''' <summary>
    ''' Keeps the stored line positions in the model in step after hinzugefügteZeilen lines are
    ''' inserted at Index. Only positions strictly greater than Index are moved; a position equal to
    ''' Index is left unchanged. The update covers researchers, engineers, soldiers (start, current
    ''' stats and initial stats), research projects, productions, items, transfers, buildings,
    ''' crafts, and the craft weapons with their rearming lines.
    ''' </summary>
    Friend Sub ZeilenIndexAktualisieren(ByVal Index As Integer, hinzugefügteZeilen As Integer) 'Aktualisiert alle Zeilenindex größer dem Index, da Zeile hinzugefügt wurde
        Dim BasisCount As Integer = -1
        For Each basis In SpielstandEnhanced.basis
            ' BasisCount is incremented before the Nothing check, so it stays equal to the
            ' position of basis in the array even when slots are skipped.
            BasisCount += 1
            If basis Is Nothing Then Continue For

            ' An element 0 of Nothing marks an empty array. The researcher and engineer indexes
            ' are shifted for every base.
            If SpielstandEnhanced.basis(BasisCount).ForscherZeilenIndex > Index Then
                SpielstandEnhanced.basis(BasisCount).ForscherZeilenIndex += hinzugefügteZeilen
            End If

            If SpielstandEnhanced.basis(BasisCount).IngenieureZeilenIndex > Index Then
                SpielstandEnhanced.basis(BasisCount).IngenieureZeilenIndex += hinzugefügteZeilen
            End If

            ' Each collection is only walked when its element 0 is set. Later elements are read
            ' without a check, so the loop relies on the arrays having no gaps after the first
            ' entry.
            If Not SpielstandEnhanced.basis(BasisCount).Soldaten(0) Is Nothing Then
                For i = 0 To SpielstandEnhanced.basis(BasisCount).Soldaten.Length - 1
                    If SpielstandEnhanced.basis(BasisCount).Soldaten(i).ZeileSoldatenBeginn > Index Then
                        SpielstandEnhanced.basis(BasisCount).Soldaten(i).ZeileSoldatenBeginn += hinzugefügteZeilen
                    End If

                    If SpielstandEnhanced.basis(BasisCount).Soldaten(i).ZeileCurrentStats > Index Then
                        SpielstandEnhanced.basis(BasisCount).Soldaten(i).ZeileCurrentStats += hinzugefügteZeilen
                    End If

                    If SpielstandEnhanced.basis(BasisCount).Soldaten(i).ZeileInitialStats > Index Then
                        SpielstandEnhanced.basis(BasisCount).Soldaten(i).ZeileInitialStats += hinzugefügteZeilen
                    End If
                Next

            End If

            If Not SpielstandEnhanced.basis(BasisCount).Forschungsprojekte(0) Is Nothing Then
                For i = 0 To SpielstandEnhanced.basis(BasisCount).Forschungsprojekte.Length - 1
                    If SpielstandEnhanced.basis(BasisCount).Forschungsprojekte(i).ZeileForschungsBeginn > Index Then
                        SpielstandEnhanced.basis(BasisCount).Forschungsprojekte(i).ZeileForschungsBeginn += hinzugefügteZeilen
                    End If
                Next
            End If

            If Not SpielstandEnhanced.basis(BasisCount).Produktionen(0) Is Nothing Then
                For i = 0 To SpielstandEnhanced.basis(BasisCount).Produktionen.Length - 1
                    If SpielstandEnhanced.basis(BasisCount).Produktionen(i).ZeileProduktionsBeginn > Index Then
                        SpielstandEnhanced.basis(BasisCount).Produktionen(i).ZeileProduktionsBeginn += hinzugefügteZeilen
                    End If
                Next
            End If

            If Not SpielstandEnhanced.basis(BasisCount).Items(0) Is Nothing Then
                For i = 0 To SpielstandEnhanced.basis(BasisCount).Items.Length - 1
                    If SpielstandEnhanced.basis(BasisCount).Items(i).ZeileItemBeginn > Index Then
                        SpielstandEnhanced.basis(BasisCount).Items(i).ZeileItemBeginn += hinzugefügteZeilen
                    End If
                Next
            End If

            If Not SpielstandEnhanced.basis(BasisCount).Transfers(0) Is Nothing Then
                For i = 0 To SpielstandEnhanced.basis(BasisCount).Transfers.Length - 1
                    If SpielstandEnhanced.basis(BasisCount).Transfers(i).TransferZeilenBeginn > Index Then
                        SpielstandEnhanced.basis(BasisCount).Transfers(i).TransferZeilenBeginn += hinzugefügteZeilen
                    End If
                Next
            End If

            If Not SpielstandEnhanced.basis(BasisCount).Gebäude(0) Is Nothing Then
                For i = 0 To SpielstandEnhanced.basis(BasisCount).Gebäude.Length - 1
                    If SpielstandEnhanced.basis(BasisCount).Gebäude(i).Zeilenbeginn > Index Then
                        SpielstandEnhanced.basis(BasisCount).Gebäude(i).Zeilenbeginn += hinzugefügteZeilen
                    End If
                Next
            End If

            If Not SpielstandEnhanced.basis(BasisCount).Schiffe(0) Is Nothing Then
                For schiff_Count = 0 To SpielstandEnhanced.basis(BasisCount).Schiffe.Length - 1
                    If SpielstandEnhanced.basis(BasisCount).Schiffe(schiff_Count).ZeileCraftBeginn > Index Then
                        SpielstandEnhanced.basis(BasisCount).Schiffe(schiff_Count).ZeileCraftBeginn += hinzugefügteZeilen
                    End If

                    ' Weapon positions are nested inside each craft, so they are checked per
                    ' craft, after the craft's own start line.
                    If Not SpielstandEnhanced.basis(BasisCount).Schiffe(schiff_Count).craftweapons(0) Is Nothing Then
                        For waffe_count = 0 To SpielstandEnhanced.basis(BasisCount).Schiffe(schiff_Count).craftweapons.Length - 1
                            If SpielstandEnhanced.basis(BasisCount).Schiffe(schiff_Count).craftweapons(waffe_count).ZeileCraftWeaponBeginn > Index Then
                                SpielstandEnhanced.basis(BasisCount).Schiffe(schiff_Count).craftweapons(waffe_count).ZeileCraftWeaponBeginn += hinzugefügteZeilen
                            End If

                            If SpielstandEnhanced.basis(BasisCount).Schiffe(schiff_Count).craftweapons(waffe_count).rearmingZeile > Index Then
                                SpielstandEnhanced.basis(BasisCount).Schiffe(schiff_Count).craftweapons(waffe_count).rearmingZeile += hinzugefügteZeilen
                            End If
                        Next

                    End If
                Next
            End If
        Next
    End Sub
#End Region

#Region "TreeView1"
    ''' <summary>
    ''' Swallows every keystroke while the form is loading, when no save is read in, or while
    ''' SubIndex is -1. As a result, typing cannot change the name when there is no target for the
    ''' edit.
    ''' </summary>
    Private Sub TextBoxSoldierName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxSoldierName.KeyPress
        If form_Load = True OrElse Form1.Savefile_eingelesen = False OrElse SubIndex = -1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the edited soldier name into that soldier's name line. It searches from the soldier's
    ''' first line for the current model name, using the current value of the line as the search
    ''' key.
    ''' </summary>
    Private Sub TextBoxSoldierName_TextChanged(sender As Object, e As EventArgs) Handles TextBoxSoldierName.TextChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen = True Then
                If Not SubIndex = -1 Then
                    Dim ZeilenindexSoldatenstart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileSoldatenBeginn
                    Dim ZeilenIndex As Integer
                    ' The name can appear either as a nested key with eight spaces or as the list
                    ' item's first key, "      - name: ". The nested form is tried silently first,
                    ' and only the second attempt shows a message if it also fails.
                    ZeilenIndex = IndexErmittelnEQUAL("        name: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Name, False, ZeilenindexSoldatenstart, -1)

                    If ZeilenIndex = -1 Then
                        ZeilenIndex = IndexErmittelnEQUAL("      - name: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Name, True, ZeilenindexSoldatenstart, -1)
                    End If

                    If Not ZeilenIndex = -1 Then
                        ' The line is rebuilt from the key that Form1.ZeilenKategorieErmitteln
                        ' reads from it, together with the new text, so its leading part is taken
                        ' from the existing line. The model and the selected tree node are then
                        ' renamed to match.
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(ZeilenIndex))
                        DateiinhaltSavefileEditedEnhanced(ZeilenIndex) = Form1.WertManipulieren(Key, TextBoxSoldierName.Text)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Name = TextBoxSoldierName.Text
                        TreeView1.SelectedNode.Text = TextBoxSoldierName.Text
                    Else
                        ' When the line cannot be found, the text box is reset to the model name.
                        ' form_Load is held true during the reset so that this handler does not
                        ' try to write again.
                        form_Load = True
                        TextBoxSoldierName.Text = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Name
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
#End Region

#Region "Labels für das Raumschiff"
    ''' <summary>
    ''' Works out a craft's status from its model values and shows it translated. Only the model's
    ''' Status is changed; no line of the file is touched here.
    ''' </summary>
    Private Sub ShowCraftStatus()
        Dim MaxFuel As Integer = GetMaxFuel(SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Type, 0)

        ' GetMaxFuel returns 0 when no maximum is known. In that case the current fuel is used as
        ' the maximum, so the fuel check below cannot choose refuelling.
        If MaxFuel = 0 Then
            MessageBox.Show(Form1.Sprache.MaxFuelNotFound, Form1.Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Information)
            MaxFuel = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Fuel
        End If

        ' A status of STR_OUT is kept as it is. Otherwise the first matching case wins: damage
        ' above 0 gives repairs, a rearming weapon in slot 0 or slot 1 gives rearming, fuel below
        ' the maximum gives refuelling, and anything else gives ready. For example, with damage 0,
        ' no weapon rearming, fuel 40 and a maximum of 60, the status becomes STR_REFUELLING.
        If Not SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Status = "STR_OUT" Then
            If SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Damage > 0 Then
                SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Status = "STR_REPAIRS"
            ElseIf SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).HasWeapon AndAlso SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(0).rearming = "true" Then
                SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Status = "STR_REARMING"
            ElseIf SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).HasWeapon AndAlso SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(1).rearming = "true" Then
                SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Status = "STR_REARMING"
            ElseIf SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Fuel < MaxFuel Then
                SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Status = "STR_REFUELLING"
            Else
                SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Status = "STR_READY"
            End If
        End If

        LabelCraftStatusStatus.Text = Form1.Übersetzung(SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Status)
    End Sub
#End Region

#Region "TreeView1 - Soldaten Seite"
    ''' <summary>
    ''' Writes the selected rank index as a number into the soldier's rank line. It uses the same
    ''' two-step search as the name: first the nested key, then the list item form, both starting at
    ''' the soldier's first line.
    ''' </summary>
    Private Sub ComboBox_SoldierRang_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_SoldierRang.SelectedIndexChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen = True Then
                If Not SubIndex = -1 Then
                    Dim ZeilenindexSoldatenstart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileSoldatenBeginn
                    Dim zeile As Integer = IndexErmittelnEQUAL("        rank: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).int_Rank, False, ZeilenindexSoldatenstart, -1)

                    If zeile = -1 Then
                        zeile = IndexErmittelnEQUAL("      - rank: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).int_Rank, True, ZeilenindexSoldatenstart, -1)
                    End If

                    If Not zeile = -1 Then
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(zeile))

                        ' The combo box position is stored directly, so the order of its items
                        ' must match the rank numbers used in the file.
                        DateiinhaltSavefileEditedEnhanced(zeile) = Form1.WertManipulieren(Key, ComboBox_SoldierRang.SelectedIndex.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).int_Rank = ComboBox_SoldierRang.SelectedIndex
                    Else
                        ' When the line cannot be found, the combo box is set back to the model
                        ' rank, with form_Load suppressing the re-entered handler.
                        form_Load = True
                        ComboBox_SoldierRang.SelectedIndex = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).int_Rank
                        form_Load = False
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the selected gender index into the soldier's gender line, using the same search and
    ''' fallback as the rank handler.
    ''' </summary>
    Private Sub ComboBox_SoldierGender_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_SoldierGender.SelectedIndexChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen = True Then
                If Not SubIndex = -1 Then
                    ' SoldatenbildAnzeigen is called before the line search, so it runs even when
                    ' the write then fails and the selection is reset.
                    SoldatenbildAnzeigen()
                    Dim ZeilenindexSoldatenstart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileSoldatenBeginn
                    Dim zeile As Integer = IndexErmittelnEQUAL("        gender: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).int_Gender, False, ZeilenindexSoldatenstart, -1)

                    If zeile = -1 Then
                        zeile = IndexErmittelnEQUAL("      - gender: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).int_Gender, True, ZeilenindexSoldatenstart, -1)
                    End If

                    If Not zeile = -1 Then
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(zeile))

                        DateiinhaltSavefileEditedEnhanced(zeile) = Form1.WertManipulieren(Key, ComboBox_SoldierGender.SelectedIndex.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).int_Gender = ComboBox_SoldierGender.SelectedIndex
                    Else
                        form_Load = True
                        ComboBox_SoldierGender.SelectedIndex = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).int_Gender
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the selected look index into the soldier's look line. The flow is the same as the
    ''' gender handler, including the early call to SoldatenbildAnzeigen.
    ''' </summary>
    Private Sub ComboBoxSoldierLook_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxSoldierLook.SelectedIndexChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen = True Then
                If Not SubIndex = -1 Then
                    SoldatenbildAnzeigen()
                    Dim ZeilenindexSoldatenstart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileSoldatenBeginn
                    Dim zeile As Integer = IndexErmittelnEQUAL("        look: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Look, False, ZeilenindexSoldatenstart, -1)

                    If zeile = -1 Then
                        zeile = IndexErmittelnEQUAL("      - look: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Look, True, ZeilenindexSoldatenstart, -1)
                    End If

                    If Not zeile = -1 Then
                        Dim key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(zeile))

                        DateiinhaltSavefileEditedEnhanced(zeile) = Form1.WertManipulieren(key, ComboBoxSoldierLook.SelectedIndex.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Look = ComboBoxSoldierLook.SelectedIndex
                    Else
                        form_Load = True
                        ComboBoxSoldierLook.SelectedIndex = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Look
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the chosen armor into the soldier's armor line. The combo box shows translated text,
    ''' so the file is given the matching original identifier from Rüstung rather than the text on
    ''' display.
    ''' </summary>
    Private Sub ComboBoxSoldierArmor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxSoldierArmor.SelectedIndexChanged
        'armor: STR_LIGHT_ARMOR_LOYALTY
        'armor: STR_POWER_SUIT_LOYALTY

        If form_Load = False Then
            If Form1.Savefile_eingelesen = True Then
                If Not SubIndex = -1 Then
                    SoldatenbildAnzeigen()
                    Dim ZeilenindexSoldatenstart As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileSoldatenBeginn
                    Dim zeile As Integer = IndexErmittelnEQUAL("        armor: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Armor, False, ZeilenindexSoldatenstart, -1)

                    If zeile = -1 Then
                        zeile = IndexErmittelnEQUAL("      - armor: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Armor, True, ZeilenindexSoldatenstart, -1)
                    End If

                    If Not zeile = -1 Then
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(zeile))
                        ' Searches Rüstung for the entry whose translation equals the selected
                        ' text. If none matches, the line and the model stay unchanged and no
                        ' message is shown.
                        For i = 0 To Rüstung.Length - 1
                            If Rüstung(i).Übersetzt = ComboBoxSoldierArmor.SelectedItem.ToString Then
                                DateiinhaltSavefileEditedEnhanced(zeile) = Form1.WertManipulieren(Key, Rüstung(i).Original)
                                SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Armor = Rüstung(i).Original
                                Exit For
                            End If
                        Next
                    Else
                        ' The reset selects the item by the translated form of the stored armor
                        ' identifier, because that is the text the combo box holds.
                        form_Load = True
                        ComboBoxSoldierArmor.SelectedItem = Form1.Übersetzung(SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Armor)
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes time units into the soldier's current stats. The search starts at ZeileCurrentStats
    ''' rather than at the soldier's first line, and looks for the ten-space "tu: " line holding the
    ''' model value.
    ''' </summary>
    Private Sub CustomUpDownSoldierZeiteinheiten_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownSoldierZeiteinheiten.ValueChanged
        If Not form_Load = True Then
            If Form1.Savefile_eingelesen = True Then
                If Not SubIndex = -1 Then
                    Dim ZeilenindexCurrentstats As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileCurrentStats
                    ' Unlike the soldier's first-level keys, the stats lines are looked up only
                    ' once, with the message enabled, and 11 is passed as the last argument. The
                    ' same call shape is used by the melee and stamina handlers below.
                    Dim zeile As Integer = IndexErmittelnEQUAL("          tu: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.tu, True, ZeilenindexCurrentstats, 11)

                    If Not zeile = -1 Then
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(zeile))
                        DateiinhaltSavefileEditedEnhanced(zeile) = Form1.WertManipulieren(Key, CustomUpDownSoldierZeiteinheiten.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.tu = Convert.ToInt32(CustomUpDownSoldierZeiteinheiten.Value)
                    Else
                        ' When the line cannot be found, the control is reset to the model value
                        ' without re-entering this handler.
                        form_Load = True
                        CustomUpDownSoldierZeiteinheiten.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.tu
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes melee accuracy into the soldier's current stats, using the same search from
    ''' ZeileCurrentStats as the time units handler.
    ''' </summary>
    Private Sub CustomUpDownSoldierNahkampfgenauigkeit_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownSoldierNahkampfgenauigkeit.ValueChanged
        'melee: 30

        If Not form_Load = True Then
            If Form1.Savefile_eingelesen = True Then
                If Not SubIndex = -1 Then
                    Dim ZeilenindexCurrentstats As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileCurrentStats
                    Dim zeile As Integer = IndexErmittelnEQUAL("          melee: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.melee, True, ZeilenindexCurrentstats, 11)

                    If Not zeile = -1 Then
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(zeile))
                        DateiinhaltSavefileEditedEnhanced(zeile) = Form1.WertManipulieren(Key, CustomUpDownSoldierNahkampfgenauigkeit.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.melee = Convert.ToInt32(CustomUpDownSoldierNahkampfgenauigkeit.Value)
                    Else
                        form_Load = True
                        CustomUpDownSoldierNahkampfgenauigkeit.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.melee
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes stamina into the soldier's current stats. The search and the reset on failure follow
    ''' the time units handler.
    ''' </summary>
    Private Sub CustomUpDownSoldierAusdauer_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownSoldierAusdauer.ValueChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen = True Then
                If Not SubIndex = -1 Then
                    Dim ZeilenindexCurrentstats As Integer = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).ZeileCurrentStats
                    Dim zeile As Integer = IndexErmittelnEQUAL("          stamina: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.stamina, True, ZeilenindexCurrentstats, 11)

                    If Not zeile = -1 Then
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced(zeile))
                        ' The new value is written as text from the control, and only after that
                        ' is the model converted to an integer. Both must hold the same number, or
                        ' the next search, which is built from the model value, will not find this
                        ' line.
                        DateiinhaltSavefileEditedEnhanced(zeile) = Form1.WertManipulieren(Key, CustomUpDownSoldierAusdauer.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.stamina = Convert.ToInt32(CustomUpDownSoldierAusdauer.Value)
                    Else
                        form_Load = True
                        CustomUpDownSoldierAusdauer.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.stamina
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
#End Region

End Class
