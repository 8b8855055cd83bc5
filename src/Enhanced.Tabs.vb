' Fills the single detail tab of a base editor form with one record of the loaded save game,
' chosen by the category of the selected tree node. TabSelektieren swaps the shown page, copies
' SubIndex into the index field of that category and calls the matching fill method. Each fill
' method reads basis(BasisIndex) together with its category index, and most take their title from
' TreeView1.SelectedNode. The up-down controls get Minimum and Maximum before Value, so the saved
' value lands inside the new range. Each fill method sets form_Load to True while it fills the
' controls and back to False before it returns.
Partial Public Class Enhanced
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kat picks both the page (TPage index) and the fill method, e.g. "Item" gives page 6 and
    ''' TabGegenständeAnzeigen. Each category first copies SubIndex into its own index field,
    ''' because the fill method reads that field rather than SubIndex.
    ''' </summary>
    Private Sub TabSelektieren(ByVal Kat As String)
        Dim SeitenIndex As Integer = 0
        ' The page at index 0 is removed and the page for the chosen category is added back, so
        ' one detail page is shown at a time. An unknown category leaves SeitenIndex at 0 and adds
        ' TPage(0).
        TabControlBasisAuflistung.TabPages.RemoveAt(0)
        Select Case Kat
            Case "Soldat"
                SeitenIndex = 1
                SoldatenIndex = SubIndex
                TabSoldatAnzeigen()

            Case "Schiff"
                SeitenIndex = 2
                RaumschiffIndex = SubIndex
                TabRaumschiffAnzeigen()

            Case "Item"
                SeitenIndex = 6
                ItemIndex = SubIndex
                TabGegenständeAnzeigen()

            Case "Produktion"
                SeitenIndex = 4
                ProduktionIndex = SubIndex
                TabProduktionenAnzeigen()

            Case "Forschungsprojekt"
                SeitenIndex = 3
                ForschungsIndex = SubIndex
                TabForschungAnzeigen()

            Case "Transfer"
                SeitenIndex = 5
                TransferIndex = SubIndex
                TabTransfersAnzeigen()

            Case "Gebäude"
                SeitenIndex = 7
                GebäudeIndex = SubIndex
                TabGebäudeAnzeigen()

            ' Scientists and engineers share page 8 and differ only in the label text. SubIndex is
            ' not copied here, because TabPersonalAnzeigen reads SubIndex itself (1 for
            ' scientists, 2 for engineers).
            Case "Wissenschaftler"
                Label_Personal.Text = Form1.Übersetzung("STR_SCIENTISTS").ToUpper & ":"
                SeitenIndex = 8
                TabPersonalAnzeigen()
            Case "Ingenieure"
                Label_Personal.Text = Form1.Übersetzung("STR_ENGINEERS").ToUpper & ":"
                SeitenIndex = 8
                TabPersonalAnzeigen()
        End Select
        ' The page is added only after its controls are filled.
        TabControlBasisAuflistung.TabPages.Add(TPage(SeitenIndex))
    End Sub


    ''' <summary>
    ''' Sets the build time range to 0 up to the saved build time, so the editor can only shorten
    ''' it. Example: a building with 12 left allows 0 to 12.
    ''' </summary>
    Private Sub TabGebäudeAnzeigen()
        form_Load = True
        Label_Gebäude_Item.Text = TreeView1.SelectedNode.Text.ToUpper
        CustomUpDown_Gebäude_Buildtime.Minimum = 0
        CustomUpDown_Gebäude_Buildtime.Maximum = SpielstandEnhanced.basis(BasisIndex).Gebäude(GebäudeIndex).Buildtime
        CustomUpDown_Gebäude_Buildtime.Value = SpielstandEnhanced.basis(BasisIndex).Gebäude(GebäudeIndex).Buildtime
        form_Load = False
    End Sub

    ''' <summary>
    ''' Fills the transfer page from Transfers(TransferIndex); ItemID decides whether the transfer
    ''' carries a soldier, staff or goods.
    ''' </summary>
    Private Sub TabTransfersAnzeigen()
        form_Load = True
        LabelTransfers_Item.Text = TreeView1.SelectedNode.Text.ToUpper

        ' Both quantity and delivery time start at 1, so a transfer cannot be set to zero items or
        ' zero hours.
        CustomUpDown_transfersQuantity.Minimum = 1
        CustomUpDownTransfersDeliveryTime.Minimum = 1

        ' An empty ItemID marks a soldier transfer. The title is replaced by the soldier's name
        ' and the quantity is pinned at 1, since one transfer holds one soldier.
        If SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemID = String.Empty Then
            LabelTransfers_Item.Text = SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).Soldat.Name.ToUpper
            CustomUpDown_transfersQuantity.Maximum = 1
            CustomUpDown_transfersQuantity.Value = 1
        Else
            If SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemID = "scientists" Then
                ' The upper bound for scientists is the free living space plus the people already
                ' in this transfer. Soldiers and staff, at work or on their way, have already been
                ' taken off the free space. Example: 13 free places and a transfer of 5 give 18.
                CustomUpDown_transfersQuantity.Maximum = SpielstandEnhanced.basis(BasisIndex).Wohnraum + SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty
                CustomUpDown_transfersQuantity.Value = SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty
            ElseIf SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemID = "engineers" Then
                ' Engineers use the same bound as scientists: free living space plus the people
                ' already in this transfer.
                CustomUpDown_transfersQuantity.Maximum = SpielstandEnhanced.basis(BasisIndex).Wohnraum + SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty
                CustomUpDown_transfersQuantity.Value = SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty
            Else
                ' Transfers of other items are not limited by living space and get a fixed ceiling
                ' of 999.
                CustomUpDown_transfersQuantity.Maximum = 999
                CustomUpDown_transfersQuantity.Value = SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty

            End If
        End If
        ' Raises the delivery time ceiling to the control's current value whenever that value is
        ' above it.
        If CustomUpDownTransfersDeliveryTime.Value > CustomUpDownTransfersDeliveryTime.Maximum Then
            CustomUpDownTransfersDeliveryTime.Maximum = CustomUpDownTransfersDeliveryTime.Value
        End If
        CustomUpDownTransfersDeliveryTime.Value = SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).hours

        form_Load = False
    End Sub

    ''' <summary>
    ''' int_Rank is used directly as the combo box index, so the order of the rank items must follow
    ''' the rank numbers.
    ''' </summary>
    Private Sub SoldatenRangAnzeigen()
        ComboBox_SoldierRang.SelectedIndex = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).int_Rank
    End Sub

    ''' <summary>
    ''' SubIndex chooses the staff kind: 1 is scientists (Forscher), 2 is engineers (Ingenieure).
    ''' The range runs from 0 to the free living space plus the current staff of that kind. Example:
    ''' Wohnraum 10 and Forscher 20 allow 0 to 30.
    ''' </summary>
    Private Sub TabPersonalAnzeigen()
        form_Load = True

        If SubIndex = 1 Then
            CustomUpDown_Personal.Minimum = 0
            CustomUpDown_Personal.Maximum = SpielstandEnhanced.basis(BasisIndex).Wohnraum + SpielstandEnhanced.basis(BasisIndex).Forscher
            CustomUpDown_Personal.Value = SpielstandEnhanced.basis(BasisIndex).Forscher
        ElseIf SubIndex = 2 Then
            CustomUpDown_Personal.Minimum = 0
            CustomUpDown_Personal.Maximum = SpielstandEnhanced.basis(BasisIndex).Wohnraum + SpielstandEnhanced.basis(BasisIndex).Ingenieure
            CustomUpDown_Personal.Value = SpielstandEnhanced.basis(BasisIndex).Ingenieure
        Else
            ' Any other SubIndex only shows an error box, and the control keeps its previous range
            ' and value.
            MessageBox.Show(Form1.Sprache.InformDev & vbNewLine & "Enhanced: TabPersonalAnzeigen: SubIndex = " & SubIndex, Form1.Sprache.UnexpectedError, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
        form_Load = False
    End Sub

    ''' <summary>
    ''' Copies one soldier's name, rank, look, gender, armour, counters and current stats into the
    ''' soldier page. It then builds the recovery, psi training and craft labels.
    ''' </summary>
    Private Sub TabSoldatAnzeigen()
        form_Load = True
        TextBoxSoldierName.Text = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Name
        ComboBox_SoldierRang.SelectedIndex = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).int_Rank
        ComboBoxSoldierLook.SelectedIndex = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Look
        ' Gender 0 is male and 1 is female. Any other value is reported through Case_else_meldung,
        ' and the gender box keeps its previous selection.
        If SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).int_Gender = 0 Then
            ComboBox_SoldierGender.SelectedItem = Form1.Sprache.Male
        ElseIf SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).int_Gender = 1 Then
            ComboBox_SoldierGender.SelectedItem = Form1.Sprache.Female
        Else
            Form1.Case_else_meldung("GENDER: " & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).int_Gender & " in TabSoldatAnzeigen")
        End If
        ' Armour is selected by its translated text, so the combo box must hold the translated
        ' names.
        ComboBoxSoldierArmor.SelectedItem = Form1.Übersetzung(SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Armor)
        CustomUpDownSoldierMissions.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Missions
        CustomUpDownSoldierAbschüsse.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Kills
        CustomUpDownSoldierZeiteinheiten.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.tu
        CustomUpDownSoldierAusdauer.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.stamina
        CustomUpDownSoldierGesundheit.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.health
        CustomUpDownSoldierReaktion.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.reactions
        CustomUpDownSoldierSchussgenauigkeit.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.firing
        CustomUpDownSoldierWurfgenauigkeit.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.throwing
        CustomUpDownSoldierNahkampfgenauigkeit.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.melee
        CustomUpDownSoldierStärke.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.strength
        CustomUpDownSoldierPsionischeStärke.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.psiStrength
        CustomUpDownSoldierPsionischeFähigkeiten.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.psiSkill
        CustomUpDownSoldierMut.Value = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Currentstats.bravery
        ' Only a recovery of exactly 1 uses the singular day text; 0 and every larger number use
        ' the plural text.
        If SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).recovery = 1 Then
            LabelSoldierWundheilungDays.Text = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).recovery & " " & Form1.Sprache.OneDay
        Else
            LabelSoldierWundheilungDays.Text = SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).recovery & " " & Form1.Sprache.FewDays
        End If
        If Not SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).psiTraining Then
            LabelSoldierPsiTrainingYesNo.Text = Form1.Übersetzung("STR_NO")
        Else
            LabelSoldierPsiTrainingYesNo.Text = Form1.Übersetzung("STR_YES")
        End If
        ' An empty Craft means the soldier sits in no craft. Otherwise the label shows the
        ' translated craft type with CraftID in brackets, e.g. "Skyranger (2)".
        If SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Craft = "" Then
            LabelSoldierCraftName.Text = Form1.Sprache.Unassigned
        Else
            LabelSoldierCraftName.Text = Form1.Übersetzung(SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).Craft) & " (" & SpielstandEnhanced.basis(BasisIndex).Soldaten(SoldatenIndex).CraftID & ")"
        End If
        form_Load = False
        ' The soldier picture is drawn after form_Load is back to False.
        SoldatenbildAnzeigen()
    End Sub

    Private Sub TabProduktionenAnzeigen()
        form_Load = True
        ' A result of -1 from the "Check" calculation marks an inconsistent production. Yes runs
        ' the correction and then the normal fill below. No, like a production without a ruleset,
        ' disables the tab and pins the controls to the saved values.
        Dim OhneRegel As Boolean = IndexProduktionErmitteln() = -1
        ' OrElse skips the "Check" calculation for a production without a ruleset.
        If OhneRegel OrElse ProduktionenBerechnungen("Check") = -1 Then
            ' Not OhneRegel keeps the question away from productions without a ruleset; those go
            ' straight to the locked branch.
            If Not OhneRegel AndAlso MessageBox.Show(Form1.Sprache.IncorrectProduction, Form1.Sprache.CaptionError, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ProduktionenBerechnungen("Korrektur")
            Else
                TabControlBasisAuflistung.Enabled = False
                ' In the locked branch the assigned maximum equals the saved value. Spent has
                ' minimum = maximum = saved value, so neither can be raised.
                CustomUpDownProductionAssigned.Maximum = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Assigned
                CustomUpDownProductionAssigned.Value = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Assigned
                CustomUpDownProductionsAmount.Minimum = 0
                CustomUpDownProductionsAmount.Value = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Amount
                CustomUpDownProductionSpent.Minimum = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent
                CustomUpDownProductionSpent.Maximum = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent
                CustomUpDownProductionSpent.Value = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent
                ' form_Load must be reset before the early exit, otherwise it would stay True.
                form_Load = False
                Exit Sub
            End If
        End If

        LabelPRODUCTIONNAME.Text = TreeView1.SelectedNode.Text.ToUpper
        ' ProduktionenBerechnungen is called with a mode string and returns the number for that
        ' mode: workshop space for the assigned maximum, and the lower and upper limits for amount
        ' and spent.
        CustomUpDownProductionAssigned.Maximum = ProduktionenBerechnungen("Werkstattraum")
        CustomUpDownProductionAssigned.Value = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Assigned
        CustomUpDownProductionsAmount.Minimum = ProduktionenBerechnungen("AmountMinimum")
        CustomUpDownProductionsAmount.Value = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Amount
        CustomUpDownProductionSpent.Minimum = ProduktionenBerechnungen("SpentMinimum")
        CustomUpDownProductionSpent.Maximum = ProduktionenBerechnungen("SpentMaximum")
        CustomUpDownProductionSpent.Value = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent

        CheckBoxProductionsInfinite.Checked = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Infinite
        CheckBoxProductionsSell.Checked = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Sell

        ' The "VerbleibendeZeit" mode runs after Assigned, Amount and Spent are set; its return
        ' value is not used here.
        ProduktionenBerechnungen("VerbleibendeZeit")
        form_Load = False
    End Sub

    ''' <summary>
    ''' Fills the research page from Forschungsprojekte(ForschungsIndex).
    ''' </summary>
    Private Sub TabForschungAnzeigen()
        form_Load = True
        LabelResearchRESEARCHName.Text = TreeView1.SelectedNode.Text.ToUpper
        ' The assigned maximum is the scientists already on the project plus Forscher. Example: 5
        ' assigned and 3 in Forscher allow up to 8.
        CustomUpDownResearchAssigend.Maximum = SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).Assigned + SpielstandEnhanced.basis(BasisIndex).Forscher
        CustomUpDownResearchAssigend.Value = SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).Assigned
        LabelResearch_CostCost.Text = SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).Cost.ToString
        ' Spent is capped at one below Cost, e.g. Cost 300 allows 0 to 299, so the saved progress
        ' always stays short of completion.
        CustomUpDownResearchSpent.Maximum = SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).Cost - 1
        CustomUpDownResearchSpent.Value = SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).Spent
        form_Load = False
    End Sub

    Private Sub TabGegenständeAnzeigen()
        form_Load = True
        LabelItems_Item.Text = TreeView1.SelectedNode.Text.ToUpper
        ' Only the stored amount is shown; no bounds are set here.
        CustomUpDownItemsStored.Value = SpielstandEnhanced.basis(BasisIndex).Items(ItemIndex).Anzahl
        form_Load = False
    End Sub

    ''' <summary>
    ''' ComboBoxenTABRaumschiffFüllen runs first, so the weapon selections further down pick from
    ''' lists built for this craft. The fuel ceiling comes from GetMaxFuel with the craft type and
    ''' its current fuel.
    ''' </summary>
    Private Sub TabRaumschiffAnzeigen()
        form_Load = True
        ComboBoxenTABRaumschiffFüllen(SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).HasWeapon)
        CustomUpDownCraftFuel.Maximum = GetMaxFuel(SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Type, SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Fuel)
        CustomUpDownCraftFuel.Value = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Fuel
        ' Ammo controls are disabled and zeroed first, so a craft without weapons shows 0 in
        ' locked controls.
        CustomUpDownCraftAmmo1.Enabled = False
        CustomUpDownCraftAmmo2.Enabled = False
        CustomUpDownCraftAmmo1.Value = 0
        CustomUpDownCraftAmmo2.Value = 0
        If SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).HasWeapon Then
            CustomUpDownCraftAmmo1.Enabled = True
            CustomUpDownCraftAmmo2.Enabled = True
            ' The ammo ceiling is set in layers, and the last one that applies wins. It starts at
            ' 1000, then becomes the saved ammo when that is not 0, then the ruleset value for the
            ' weapon type. Example: saved 40 with ruleset 60 gives 60; saved 40 without a ruleset
            ' entry gives 40; saved 0 without an entry gives 1000.
            CustomUpDownCraftAmmo1.Maximum = 1000
            CustomUpDownCraftAmmo2.Maximum = 1000

            If SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(0).Ammo <> 0 Then
                CustomUpDownCraftAmmo1.Maximum = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(0).Ammo
            End If
            If SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(1) IsNot Nothing Then
                CustomUpDownCraftAmmo2.Maximum = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(1).Ammo
            End If
            ' Only an entry with both the weapon's type name and the save's XCOM version counts,
            ' and the first such entry ends the search.
            For i = 0 To Form1.Rulesets.Length - 1
                If Form1.Rulesets(i).Name = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(0).Type AndAlso _
                Form1.Rulesets(i).XCOM_Version = SpielstandEnhanced.int_XCOM_Version Then
                    CustomUpDownCraftAmmo1.Maximum = Form1.Rulesets(i).Value
                    Exit For
                End If
            Next
            For i = 0 To Form1.Rulesets.Length - 1
                If Form1.Rulesets(i).Name = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(1).Type AndAlso _
                    Form1.Rulesets(i).XCOM_Version = SpielstandEnhanced.int_XCOM_Version Then
                    CustomUpDownCraftAmmo2.Maximum = Form1.Rulesets(i).Value
                    Exit For
                End If
            Next

            CustomUpDownCraftAmmo1.Value = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(0).Ammo
            CustomUpDownCraftAmmo2.Value = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(1).Ammo
        End If
        CustomUpDownCraftDamage.Value = SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).Damage
        ' ShowCraftStatus runs after Damage is set.
        ShowCraftStatus()

        ComboBoxCraftCraftweapon1.Enabled = False
        ComboBoxCraftCraftweapon2.Enabled = False
        If SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).HasWeapon Then
            ComboBoxCraftCraftweapon1.Enabled = True
            ComboBoxCraftCraftweapon2.Enabled = True
            ' A type of "0" leaves the weapon box with the selection that
            ' ComboBoxenTABRaumschiffFüllen gave it; any other type is selected by its translated
            ' name.
            If SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(0).Type <> "0" Then
                ComboBoxCraftCraftweapon1.SelectedItem = Form1.Übersetzung(SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(0).Type)
            End If
            If SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(1).Type <> "0" Then
                ComboBoxCraftCraftweapon2.SelectedItem = Form1.Übersetzung(SpielstandEnhanced.basis(BasisIndex).Schiffe(RaumschiffIndex).craftweapons(1).Type)
            End If
        End If
        form_Load = False
    End Sub

End Class
