' Helper routines for the Enhanced form. They pick the soldier picture from embedded resources,
' fill the soldier and craft combo boxes from the loaded rulesets and the save data, work out
' production limits and remaining time, and find lines in the edited save text. Most of them read
' shared state: SpielstandEnhanced for the parsed save, BasisIndex and ProduktionIndex for the
' selected base and production, and Form1 for rulesets and translations. The armor and
' craft-weapon fillers also build parallel arrays (Rüstung, Raumschiffwaffe), and each entry sits
' at the same index as its combo item. The menu handler saves to the configured path, making a
' backup first when the setting asks for one.
Imports System.Reflection
Imports System.Resources
Partial Public Class Enhanced
    Inherits System.Windows.Forms.Form

#Region "Allgemeines"

    ''' <summary>
    ''' Builds a resource key from the game version, armor, gender and look, then shows the matching
    ''' embedded bitmap. Example: version 1, personal armor, female, look 2 gives "XCOM1_MAN_1F2".
    ''' The routine does nothing while form_Load is True.
    ''' </summary>
    Private Sub SoldatenbildAnzeigen()
        If Not form_Load Then
            Dim Bildbezeichnung As String = ""
            Dim BildVariante As Boolean = False
            Dim Synthsuit As Boolean = False


            Bildbezeichnung = "XCOM" + SpielstandEnhanced.int_XCOM_Version.ToString + "_MAN_"

            ' With no armor selected, the picture is cleared and no key is built.
            If ComboBoxSoldierArmor.SelectedItem Is Nothing Then
                PictureBox_Soldier.Image = Nothing
                Exit Sub
            End If

            ' Each case compares against translated names, so the match depends on the current
            ' language, and the first case that fits wins. An armor name that matches no case adds
            ' no armor digit, so the key usually finds no resource and the picture stays empty.
            Select Case ComboBoxSoldierArmor.SelectedItem.ToString

                Case Form1.Übersetzung("STR_NONE_UC"), ""
                    Bildbezeichnung = Bildbezeichnung + "0"
                Case Form1.Übersetzung("STR_PERSONAL_ARMOR_UC"), Form1.Übersetzung("STR_PLASTIC_AQUA_ARMOR_UC")
                    Bildbezeichnung = Bildbezeichnung + "1"
                Case Form1.Übersetzung("STR_POWER_SUIT_UC"), Form1.Übersetzung("STR_ION_ARMOR_UC")
                    Bildbezeichnung = Bildbezeichnung + "2"
                    ' In version 1 without the final mod pack, power and flying suits use one
                    ' picture for every gender and look. BildVariante then stops the suffixes from
                    ' being added, giving keys such as "XCOM1_MAN_2".
                    If SpielstandEnhanced.int_XCOM_Version = 1 AndAlso SpielstandEnhanced.FinalModPack = False Then
                        BildVariante = True
                    End If
                Case Form1.Übersetzung("STR_FLYING_SUIT_UC"), Form1.Übersetzung("STR_MAGNETIC_ION_ARMOR_UC")
                    Bildbezeichnung = Bildbezeichnung + "3"
                    If SpielstandEnhanced.int_XCOM_Version = 1 AndAlso SpielstandEnhanced.FinalModPack = False Then
                        BildVariante = True
                    End If
                Case Form1.Übersetzung("STR_STORMTROOPER_ARMOR_UC")
                    Bildbezeichnung = Bildbezeichnung + "12"
                Case Form1.Übersetzung("STR_SYNTHSUIT_UC")
                    Bildbezeichnung = Bildbezeichnung + "13"
                    Synthsuit = True
                Case Form1.Übersetzung("STR_JUGGERNAUT_SUIT_UC")
                    Bildbezeichnung = Bildbezeichnung + "14"
                Case Form1.Übersetzung("STR_ALLOY_VEST_UC")
                    Bildbezeichnung = Bildbezeichnung + "11"
                Case Form1.Übersetzung("STR_ARMORED_VEST_UC")
                    Bildbezeichnung = Bildbezeichnung + "10"
                Case Form1.Übersetzung("STR_HAZMAT_ARMOR_UC")
                    Bildbezeichnung = Bildbezeichnung + "4"
                    ' Hazmat and toxi suits always use a single picture with no gender or look
                    ' suffix.
                    BildVariante = True
                Case Form1.Übersetzung("STR_TOXI_SUIT_UC")
                    Bildbezeichnung = Bildbezeichnung + "6"
                    BildVariante = True
                Case Form1.Übersetzung("STR_GRAVMODULE_ARMOR_UC")
                    Bildbezeichnung = Bildbezeichnung + "9"
                Case Form1.Übersetzung("STR_JUMP_ARMOR_UC")
                    Bildbezeichnung = Bildbezeichnung + "5"
            End Select

            ' The gender letter follows the combo order set in ComboBoxenTABSoldatenFüllen, where
            ' index 0 is male and index 1 is female. With no gender selected (index -1), no letter
            ' is added.
            If BildVariante = False Then
                'Geschlecht
                Select Case ComboBox_SoldierGender.SelectedIndex
                    Case 0
                        Bildbezeichnung = Bildbezeichnung + "M"
                    Case 1
                        Bildbezeichnung = Bildbezeichnung + "F"
                End Select
                '/Geschlecht

                If Synthsuit = False Then
                    'Look
                    Select Case CInt(ComboBoxSoldierLook.SelectedItem.ToString)
                        ' Only looks 0 to 3 add a digit. For the synthsuit the key stops after the
                        ' gender letter, for example "XCOM2_MAN_13M".
                        Case 0
                            Bildbezeichnung = Bildbezeichnung + "0"
                        Case 1
                            Bildbezeichnung = Bildbezeichnung + "1"
                        Case 2
                            Bildbezeichnung = Bildbezeichnung + "2"
                        Case 3
                            Bildbezeichnung = Bildbezeichnung + "3"
                    End Select
                    '/Look
                End If
            End If

            ' The picture is cleared first, so a key with no matching resource leaves the box
            ' empty rather than showing the previous soldier.
            PictureBox_Soldier.Image = Nothing
            Dim rm As ResourceManager = My.Resources.ResourceManager

            'Quelle: http://support.tigerbyte.net/index.php?/knowledgebase/article/1589/how-to-load-images-from-resources-into-picture-boxes-or-other-image-controls
            Using reader As New ResourceReader(Assembly.GetExecutingAssembly().GetManifestResourceStream(rm.BaseName + ".resources"))
                Dim enumerator As IDictionaryEnumerator = reader.GetEnumerator()

                ' The enumerator walks the resource entries in order and compares each key by
                ' exact text. The first match is cast to a Bitmap and the search stops.
                While enumerator.MoveNext()
                    If enumerator.Key.ToString() = Bildbezeichnung Then
                        PictureBox_Soldier.Image = DirectCast(enumerator.Value, Bitmap)
                        Exit While
                    End If
                End While
                reader.Close()
            End Using

            '/http://support.tigerbyte.net/index.php?/knowledgebase/article/1589/how-to-load-images-from-resources-into-picture-boxes-or-other-image-controls
        End If
    End Sub

    ''' <summary>
    ''' The gender and rank items are added in a fixed order, so each selected index stands for that
    ''' position. The armor list has two sources: first the armor rulesets for the current game
    ''' version, then any armor worn by soldiers in the save that is not already listed.
    ''' </summary>
    Private Sub ComboBoxenTABSoldatenFüllen()
        ComboBox_SoldierGender.Items.Clear()
        ComboBox_SoldierGender.Items.Add(Form1.Sprache.Male)
        ComboBox_SoldierGender.Items.Add(Form1.Sprache.Female)

        ComboBox_SoldierRang.Items.Clear()
        ComboBox_SoldierRang.Items.Add(Form1.Übersetzung("STR_ROOKIE"))
        ComboBox_SoldierRang.Items.Add(Form1.Übersetzung("STR_SQUADDIE"))
        ComboBox_SoldierRang.Items.Add(Form1.Übersetzung("STR_SERGEANT"))
        ComboBox_SoldierRang.Items.Add(Form1.Übersetzung("STR_CAPTAIN"))
        ComboBox_SoldierRang.Items.Add(Form1.Übersetzung("STR_COLONEL"))
        ComboBox_SoldierRang.Items.Add(Form1.Übersetzung("STR_COMMANDER"))

        ComboBoxSoldierArmor.Items.Clear()
        ' Rüstung is reset to a single empty slot. The grow step below enlarges the array only
        ' when its last slot is already filled, so the first entry goes into slot 0, and
        ' Rüstung(i) always belongs to combo item i.
        ReDim Rüstung(0)
        For R As Integer = 0 To Form1.Rulesets.Length - 1
            If Form1.Rulesets(R).Kategorie = "armors" AndAlso Form1.Rulesets(R).XCOM_Version = SpielstandEnhanced.int_XCOM_Version Then

                If Rüstung(Rüstung.Length - 1) IsNot Nothing Then ReDim Preserve Rüstung(Rüstung.Length)
                Rüstung(Rüstung.Length - 1) = New Klasse_Rüstung
                Rüstung(Rüstung.Length - 1).Original = Form1.Rulesets(R).Name
                Rüstung(Rüstung.Length - 1).Übersetzt = Form1.Übersetzung(Form1.Rulesets(R).Name)
                ComboBoxSoldierArmor.Items.Add(Rüstung(Rüstung.Length - 1).Übersetzt)

            End If
        Next

        'Rüstungen aus Soldaten (ohne unerwünschte doppelte Einträge)
        For B = 0 To SpielstandEnhanced.basis.Length - 1
            ' Missing bases and missing soldiers are skipped.
            If SpielstandEnhanced.basis(B) Is Nothing Then Continue For
            For S = 0 To SpielstandEnhanced.basis(B).Soldaten.Length - 1
                Dim vorhanden As String = String.Empty

                ' Each soldier's armor is compared with every Original name collected so far,
                ' including armors added from earlier soldiers. An unknown armor shared by several
                ' soldiers is therefore listed only once.
                For R As Integer = 0 To Rüstung.Length - 1
                    If SpielstandEnhanced.basis(B).Soldaten(S) IsNot Nothing AndAlso SpielstandEnhanced.basis(B).Soldaten(S).Armor = Rüstung(R).Original Then
                        vorhanden = "VORHANDEN"
                        Exit For
                    End If
                Next

                If vorhanden = String.Empty AndAlso SpielstandEnhanced.basis(B).Soldaten(S) IsNot Nothing Then

                    ' This uses the same grow-then-fill pattern as the ruleset pass, which keeps
                    ' the combo and Rüstung indexes aligned.
                    If Rüstung(Rüstung.Length - 1) IsNot Nothing Then ReDim Preserve Rüstung(Rüstung.Length)
                    Rüstung(Rüstung.Length - 1) = New Klasse_Rüstung
                    Rüstung(Rüstung.Length - 1).Original = SpielstandEnhanced.basis(B).Soldaten(S).Armor
                    Rüstung(Rüstung.Length - 1).Übersetzt = Form1.Übersetzung(SpielstandEnhanced.basis(B).Soldaten(S).Armor)
                    ComboBoxSoldierArmor.Items.Add(Rüstung(Rüstung.Length - 1).Übersetzt)
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Both weapon combos are always emptied. They are refilled only when CraftHasWeapon is True,
    ''' and then both receive the same list in the same order. When it is False, Raumschiffwaffe
    ''' keeps whatever it held before.
    ''' </summary>
    Private Sub ComboBoxenTABRaumschiffFüllen(CraftHasWeapon As Boolean)

        ComboBoxCraftCraftweapon1.Items.Clear()
        ComboBoxCraftCraftweapon2.Items.Clear()

        If CraftHasWeapon Then
            ' Raumschiffwaffe(i) stays aligned with item i of each weapon combo through the same
            ' grow-then-fill pattern used for armors.
            ReDim Raumschiffwaffe(0)
            For W As Integer = 0 To Form1.Rulesets.Length - 1
                If Form1.Rulesets(W).Kategorie = "craftWeapons" AndAlso Form1.Rulesets(W).XCOM_Version = SpielstandEnhanced.int_XCOM_Version Then

                    If Raumschiffwaffe(Raumschiffwaffe.Length - 1) IsNot Nothing Then ReDim Preserve Raumschiffwaffe(Raumschiffwaffe.Length)
                    Raumschiffwaffe(Raumschiffwaffe.Length - 1) = New Klasse_Raumschiffwaffe
                    Raumschiffwaffe(Raumschiffwaffe.Length - 1).Original = Form1.Rulesets(W).Name
                    Raumschiffwaffe(Raumschiffwaffe.Length - 1).Übersetzt = Form1.Übersetzung(Form1.Rulesets(W).Name)
                    ComboBoxCraftCraftweapon1.Items.Add(Raumschiffwaffe(Raumschiffwaffe.Length - 1).Übersetzt)
                    ComboBoxCraftCraftweapon2.Items.Add(Raumschiffwaffe(Raumschiffwaffe.Length - 1).Übersetzt)

                End If
            Next
        End If

    End Sub

    Private Sub Enhanced_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The tab pages are put back into their starting arrangement, and the tree and base tabs
        ' are hidden, before the form closes.
        TabPagesAusgangszustand()
        TreeView1.Visible = False
        TabControlBasisAuflistung.Visible = False
    End Sub

    Private Sub TabPagesAusgangszustand()
        'Letzter Tab wieder nach hinten; nach vorne bringen hat den Grund, dass man dann leichter weitere Tabs einfügen kann. Dann ist immer Abstand vorhanden (falls es man Einträge löscht)

        TabControlBasisAuflistung.TabPages.RemoveAt(0)

        ' After the page at position 0 is removed, every page held in TPage is appended in TPage
        ' order.
        For t As Integer = 0 To TPage.Count - 1
            TabControlBasisAuflistung.TabPages.Add(TPage(t))
        Next
    End Sub

    ''' <summary>
    ''' This finds the ruleset of the selected production for the current game version. If there is
    ''' none it shows a message and returns -1, and the production tab stays locked.
    ''' </summary>
    Private Function IndexProduktionErmitteln() As Integer

        ' Returns the first ruleset whose name equals the selected production's item and whose
        ' version matches the loaded save.
        For R As Integer = 0 To Form1.Rulesets.Length - 1
            'ONLY FOR CONTROLS
            If Form1.Rulesets(R).Name = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Item AndAlso Form1.Rulesets(R).XCOM_Version = SpielstandEnhanced.int_XCOM_Version Then
                Return R
            End If
        Next

        MessageBox.Show(Form1.Sprache.InformDev + vbNewLine + "Enhanced: ProduktionBenötigteZeitAuslesen", Form1.Sprache.UnexpectedError, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return -1
    End Function

    Private Function ProduktionenBerechnungen(Berechnung As String) As Integer

        Select Case Berechnung
            Case "Check"
                ' "Check" returns -1 once Spent reaches cost times Amount, and 0 otherwise. With
                ' cost 100 and Amount 3, Spent 300 gives -1 and Spent 299 gives 0.
                Dim Projektkosten As Integer = Form1.Rulesets(IndexProduktionErmitteln()).Value
                If SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent >= Projektkosten * SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Amount Then
                    Return -1
                Else
                    Return 0
                End If
            Case "Korrektur"
                Dim Projektkosten As Integer = Form1.Rulesets(IndexProduktionErmitteln()).Value
                ' "Korrektur" writes directly into the save data. It lowers Spent one step at a
                ' time until it falls below cost times Amount, then returns the new value. With
                ' cost 100 and Amount 3, Spent 350 becomes 299.
                While SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent >= Projektkosten * SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Amount
                    SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent -= 1
                End While
                Return SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent
            Case "Werkstattraum"
                Dim WerkstattraumVerfügbar As Integer = 0
                WerkstattraumVerfügbar = SpielstandEnhanced.basis(BasisIndex).Werkstattraum
                ' Every production in the base, including the selected one, takes off its item's
                ' Space and its assigned engineers. Example: workshop 50, with two productions of
                ' space 10 and 5 engineers, and space 10 and 3 engineers, leaves 50 - 15 - 13 =
                ' 22.
                For P As Integer = 0 To SpielstandEnhanced.basis(BasisIndex).Produktionen.Length - 1
                    For R As Integer = 0 To Form1.Rulesets.Length - 1
                        If Form1.Rulesets(R).Name = SpielstandEnhanced.basis(BasisIndex).Produktionen(P).Item AndAlso Form1.Rulesets(R).XCOM_Version = SpielstandEnhanced.int_XCOM_Version Then
                            WerkstattraumVerfügbar -= Form1.Rulesets(R).Space 'Mehrere Produktionen eines Produktes
                            WerkstattraumVerfügbar -= SpielstandEnhanced.basis(BasisIndex).Produktionen(P).Assigned
                        End If
                    Next
                Next
                ' This production's own Assigned was taken off above, so it is added back. The
                ' limit is its own engineers plus the free space or, where fewer, the base's free
                ' engineers.
                If WerkstattraumVerfügbar < SpielstandEnhanced.basis(BasisIndex).Ingenieure Then
                    Return WerkstattraumVerfügbar + SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Assigned
                Else
                    Return SpielstandEnhanced.basis(BasisIndex).Ingenieure + SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Assigned
                End If
            Case "AmountMinimum"
                Dim Projektkosten As Integer = Form1.Rulesets(IndexProduktionErmitteln()).Value
                ' Dividing with "/" gives a floating result, so Ceiling yields the smallest Amount
                ' whose total cost covers what is already spent. With Spent 250 and cost 100 the
                ' result is 3. With Spent 0 it is 0.
                Return CInt(Math.Ceiling(SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent / Projektkosten))
            Case "SpentMinimum"
                Dim Projektkosten As Integer = Form1.Rulesets(IndexProduktionErmitteln()).Value
                ' "SpentMinimum" rounds Spent down to a whole number of units. With cost 100,
                ' Spent 250 gives 200, and any Spent below one unit gives 0.
                If SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent < Projektkosten Then
                    Return 0
                Else
                    Dim Vorschlag As Integer = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent
                    While Vorschlag Mod Projektkosten <> 0
                        Vorschlag -= 1
                    End While
                    Return Vorschlag
                End If
            Case "SpentMaximum"
                Dim Projektkosten As Integer = Form1.Rulesets(IndexProduktionErmitteln()).Value
                Dim IST As Integer
                IST = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent
                ' "SpentMaximum" returns the last hour before the unit in progress completes.
                ' Below one unit that is cost - 1.
                If IST < Projektkosten Then
                    Return Projektkosten - 1
                Else
                    Dim Vorschlag As Integer = Projektkosten * SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Amount - 1
                    ' The search starts at the full total minus one and steps down one unit at a
                    ' time. It stops at the first value below Spent plus one unit. Example: cost
                    ' 100, Amount 5, Spent 250 gives 499, then 399, then 299.
                    While Vorschlag >= IST + Projektkosten
                        Vorschlag -= Projektkosten
                    End While
                    Return Vorschlag
                End If
            Case "VerbleibendeZeit"
                ' With no engineers assigned the time cannot be worked out, so the box shows "-"
                ' and the result is -1.
                If SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Assigned = 0 Then
                    TextBoxProductions_Remaining.Text = "-"
                    Return -1
                Else
                    Dim Stunden As Integer = Form1.Rulesets(IndexProduktionErmitteln()).Value * SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Amount - SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent
                    ' Remaining hours are divided by the number of engineers and rounded up.
                    ' Example: cost 100, Amount 3, Spent 250 and 10 engineers give ceil(50 / 10) =
                    ' 5.
                    Stunden = CInt(Math.Ceiling(Stunden / SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Assigned))
                    Dim Tage As Integer = 0
                    ' The hours are split into days and hours, with the hour part kept at 24 or
                    ' less. So 60 becomes "2 / 12", and 48 becomes "1 / 24" rather than "2 / 0".
                    Do Until Stunden <= 24
                        Stunden -= 24
                        Tage += 1
                    Loop
                    TextBoxProductions_Remaining.Text = Tage.ToString + " / " + Stunden.ToString
                    Return 0
                End If
            Case Else
                ' An unknown keyword shows an error naming that keyword and returns -1.
                MessageBox.Show(Form1.Sprache.InformDev + vbNewLine + "Enhanced: ProduktionenBerechnungen: case else: " + Berechnung, Form1.Sprache.UnexpectedError, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return -1
        End Select
    End Function

#Region "IndexErmitteln"

    ''' <summary>
    ''' Returns the index of the first line in DateiinhaltSavefileEditedEnhanced that equals Text
    ''' exactly, or -1. A StartIndex of -1 returns -1 straight away, so a failed earlier lookup
    ''' passed in as the start carries through. MeldungAnzeigen controls whether the "line not
    ''' found" message is shown.
    ''' </summary>
    Friend Function IndexErmittelnEQUAL(Text As String, Optional MeldungAnzeigen As Boolean = True, Optional StartIndex As Integer = 0, Optional AnzahlZeilen As Integer = -1) As Integer
        Dim BisZeile As Integer = 0

        If StartIndex = -1 Then
            If MeldungAnzeigen Then MessageBox.Show(Form1.Sprache.LineNotFound, Form1.Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End If

        If AnzahlZeilen = -1 Then
            BisZeile = DateiinhaltSavefileEditedEnhanced.Count - 1
        Else
            BisZeile = StartIndex + AnzahlZeilen
            If BisZeile > DateiinhaltSavefileEditedEnhanced.Count - 1 Then BisZeile = DateiinhaltSavefileEditedEnhanced.Count - 1
        End If

        For R As Integer = StartIndex To BisZeile
            If DateiinhaltSavefileEditedEnhanced(R) = Text Then
                Return R
            End If
        Next
        If MeldungAnzeigen Then MessageBox.Show(Form1.Sprache.LineNotFound, Form1.Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return -1
    End Function

    ''' <summary>
    ''' Scans from the first line and returns the first line that begins with Text, or -1 when there
    ''' is none.
    ''' </summary>
    Friend Function IndexErmittelnSTARTSWITH(Text As String, Optional MeldungAnzeigen As Boolean = True) As Integer
        For R As Integer = 0 To DateiinhaltSavefileEditedEnhanced.Count - 1
            If DateiinhaltSavefileEditedEnhanced(R).StartsWith(Text) Then
                Return R
            End If
        Next
        If MeldungAnzeigen Then MessageBox.Show(Form1.Sprache.LineNotFound, Form1.Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return -1
    End Function

    ''' <summary>
    ''' Returns the first line that contains Text anywhere. Unlike the two searches above, it always
    ''' shows the message when nothing is found.
    ''' </summary>
    Private Function IndexErmittelnCONTAINS(Text As String) As Integer
        For R As Integer = 0 To DateiinhaltSavefileEditedEnhanced.Count - 1
            If DateiinhaltSavefileEditedEnhanced(R).Contains(Text) Then
                Return R
            End If
        Next
        MessageBox.Show(Form1.Sprache.LineNotFound, Form1.Sprache.CaptionError, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return -1
    End Function

#End Region

#End Region

#Region "MenuStrip"

    ''' <summary>
    ''' Saves to the path stored in the settings. When backups are enabled and BackupErstellen
    ''' fails, the handler stops before writing anything.
    ''' </summary>
    Private Sub TS_Save_Click(sender As Object, e As EventArgs) Handles TS_Save.Click
        Dim MessageboxText As String = String.Empty

        Dim Pfad As String = My.Settings.Path_Savefile

        If My.Settings.CreateBackup Then
            If Form1.BackupErstellen(MessageboxText) = False Then Exit Sub
        End If

        ' On success, MessageboxText, which was passed to BackupErstellen, is placed in front of
        ' the success message. The failure message leaves it out.
        If Save(Pfad) Then
            MessageBox.Show(MessageboxText + Form1.Sprache.Save + " " + Form1.Sprache.successfully, Form1.Sprache.Save, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(Form1.Sprache.Save + " " + Form1.Sprache.failed, Form1.Sprache.Save, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

#End Region

End Class
