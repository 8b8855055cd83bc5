' Keeps the save file's text lines and the parsed base model in step while the user edits base
' values on the form. Each handler runs only when form_Load is False, Form1.Savefile_eingelesen is
' set and SubIndex is not -1. It builds the exact line text that the current model value should
' have and finds it with IndexErmittelnEQUAL, starting from a line number stored in the model. It
' rewrites that line through Form1.ZeilenKategorieErmitteln and Form1.WertManipulieren, and only
' then copies the new value into the model. If the line is not found, the control is set back to
' the model value while form_Load is raised, so the handler does not run again; some edits also
' update free scientists, free engineers, Wohnraum or the production times.
Partial Public Class Enhanced
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A plain holder that pairs an Original string with its Übersetzt string. It has no logic of
    ''' its own.
    ''' </summary>
    Public Class Klasse_Rüstung
        Public Original As String
        Public Übersetzt As String
    End Class

    ''' <summary>
    ''' The same two-string shape as Klasse_Rüstung, kept as a separate type for the Raumschiffwaffe
    ''' entries.
    ''' </summary>
    Public Class Klasse_Raumschiffwaffe
        Public Original As String
        Public Übersetzt As String
    End Class

    ''' <summary>
    ''' Writes a new number of scientists assigned to the selected research project into the save
    ''' text. It then gives the difference back to, or takes it from, the base's free scientists, so
    ''' assigned plus free stays the same total.
    ''' </summary>
    Private Sub CustomUpDownResearchAssigend_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownResearchAssigend.ValueChanged
        ' form_Load is raised whenever code sets the control itself, so only real user edits get
        ' past this check.
        If form_Load = False Then
            If Form1.Savefile_eingelesen Then
                ' SubIndex of -1 means no entry is selected, so BasisIndex and ForschungsIndex
                ' cannot be relied on to point at anything.
                If SubIndex <> -1 Then
                    'ZeilenIndex abrufen
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).ZeileForschungsBeginn
                    'Zeilen Index ermitteln
                    Dim Index As Integer = IndexErmittelnEQUAL("        assigned: " & SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).Assigned, False, ZeileStart, 4)
                    ' The same key can appear in the variant written with a leading "- ", so a
                    ' second search is made from the same start line when the indented form is
                    ' absent.
                    If Index = -1 Then
                        Index = IndexErmittelnEQUAL("      - assigned: " & SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).Assigned, True, ZeileStart, 4)
                    End If
                    If Index <> -1 Then
                        ' Free scientists after the edit are the old assigned count plus the old
                        ' free count minus the new assigned count. For example, assigned 5 and
                        ' free 10 with the control set to 8 gives 5 + 10 - 8 = 7. This must be
                        ' worked out before the model's Assigned is overwritten.
                        Dim Scientists As Integer = SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).Assigned + SpielstandEnhanced.basis(BasisIndex).Forscher _
                            - CInt(CustomUpDownResearchAssigend.Value)

                        'Wert manipulieren
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(Index))
                        ' The search text was built from the old model value, so the line is
                        ' replaced first and the model is updated after it. Swapping that order
                        ' would make the next edit search for a value that is not in the text.
                        DateiinhaltSavefileEditedEnhanced.Item(Index) = Form1.WertManipulieren(Key,
                            CustomUpDownResearchAssigend.Value.ToString)
                        ' The model now holds the new value, so the next change on this control
                        ' will search for this value.
                        SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).Assigned = CustomUpDownResearchAssigend.Value

                        'jetzt noch die freien Forscher aktualisieren
                        ZeileStart = SpielstandEnhanced.basis(BasisIndex).ForscherZeilenIndex
                        ' The search uses the free count that has not yet been updated, which is
                        ' what the text still contains. For that reason Forscher is assigned only
                        ' after the line is rewritten.
                        Dim IndexForscher As Integer = IndexErmittelnEQUAL("    scientists: " & SpielstandEnhanced.basis(BasisIndex).Forscher, False, ZeileStart, 0)
                        If IndexForscher <> -1 Then
                            'Wert manipulieren
                            Key = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(IndexForscher))
                            DateiinhaltSavefileEditedEnhanced.Item(IndexForscher) = Form1.WertManipulieren(Key, Scientists.ToString)
                            SpielstandEnhanced.basis(BasisIndex).Forscher = Scientists
                        Else
                            ' This is reached after the assigned line and the model have already
                            ' been changed. Only the free-scientist line and Forscher are left as
                            ' they were.
                            MessageBox.Show(Form1.Sprache.InformDev & vbNewLine & "Enhanced: CustomUpDownResearchAssigend: Index2 = -1", Form1.Sprache.UnexpectedError, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Else
                        ' No matching line means the text and the model disagree. The control is
                        ' put back to the model value, and the raised flag keeps this assignment
                        ' from running the handler again.
                        form_Load = True
                        CustomUpDownResearchAssigend.Value = SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).Assigned
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the research points spent on the selected project. It uses the same search as the
    ''' assigned handler but changes no other value.
    ''' </summary>
    Private Sub CustomUpDownResearchSpent_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownResearchSpent.ValueChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen Then
                If SubIndex <> -1 Then
                    'ZeilenIndex abrufen
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).ZeileForschungsBeginn
                    'Zeilen Index ermitteln
                    Dim Index As Integer = IndexErmittelnEQUAL("        spent: " & SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).Spent, False, ZeileStart, 4)
                    ' This is the fallback search for the "- spent:" form, made from the same
                    ' start line as the first search.
                    If Index = -1 Then
                        Index = IndexErmittelnEQUAL("      - spent: " & SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).Spent, True, ZeileStart, 4)
                    End If
                    If Index <> -1 Then
                        'Wert manipulieren
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(Index))
                        DateiinhaltSavefileEditedEnhanced.Item(Index) = Form1.WertManipulieren(Key,
                            CustomUpDownResearchSpent.Value.ToString)
                        ' The model is updated only after the text line has been rewritten, so the
                        ' two match for the next search.
                        SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).Spent = CustomUpDownResearchSpent.Value

                    Else
                        form_Load = True
                        CustomUpDownResearchSpent.Value = SpielstandEnhanced.basis(BasisIndex).Forschungsprojekte(ForschungsIndex).Spent
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Changes the stored quantity of the selected item in the base. The line is found by its own
    ''' form, which is the item's Name followed by ": " and the current Anzahl, so the name must
    ''' match the save text exactly.
    ''' </summary>
    Private Sub CustomUpDownItemsStored_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownItemsStored.ValueChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen Then
                If SubIndex <> -1 Then
                    'ZeilenIndex abrufen
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Items(ItemIndex).ZeileItemBeginn
                    'Zeilen Index ermitteln
                    Dim Index As Integer = IndexErmittelnEQUAL("      " & SpielstandEnhanced.basis(BasisIndex).Items(ItemIndex).Name & ": " & SpielstandEnhanced.basis(BasisIndex).Items(ItemIndex).Anzahl, True, ZeileStart, 0)
                    If Index <> -1 Then
                        'Wert manipulieren
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(Index))
                        DateiinhaltSavefileEditedEnhanced.Item(Index) = Form1.WertManipulieren(Key,
                            CustomUpDownItemsStored.Value.ToString)
                        ' Anzahl now holds the new count, and the next edit searches for that
                        ' count.
                        SpielstandEnhanced.basis(BasisIndex).Items(ItemIndex).Anzahl = CustomUpDownItemsStored.Value
                    Else
                        form_Load = True
                        CustomUpDownItemsStored.Value = SpielstandEnhanced.basis(BasisIndex).Items(ItemIndex).Anzahl
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the number of engineers assigned to the selected production and moves the difference
    ''' into the base's free engineers, in the same way as the research handler. The remaining-time
    ''' recalculation at the end runs whether the line was found or the control was reset.
    ''' </summary>
    Private Sub CustomUpDownProductionAssigned_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownProductionAssigned.ValueChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen Then
                If SubIndex <> -1 Then
                    'ZeilenIndex abrufen
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).ZeileProduktionsBeginn
                    'Zeilen Index ermitteln
                    Dim Index As Integer = IndexErmittelnEQUAL("        assigned: " & SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Assigned, True, ZeileStart, 5)
                    ' The free engineers are worked out as the old assigned count plus the old
                    ' free count minus the new value. For example, assigned 2 and free 6 with the
                    ' control set to 5 gives 2 + 6 - 5 = 3.
                    If Index <> -1 Then
                        'Freie Ingenieure ermitteln
                        Dim Engineers As Integer = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Assigned + SpielstandEnhanced.basis(BasisIndex).Ingenieure _
                            - CInt(CustomUpDownProductionAssigned.Value)
                        'Wert manipulieren
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(Index))
                        DateiinhaltSavefileEditedEnhanced.Item(Index) = Form1.WertManipulieren(Key,
                            CustomUpDownProductionAssigned.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Assigned = CustomUpDownProductionAssigned.Value

                        'jetzt noch die freien Ingenieure aktualisieren
                        ZeileStart = SpielstandEnhanced.basis(BasisIndex).IngenieureZeilenIndex
                        ' This searches for the free-engineers line by its old value, which is why
                        ' Ingenieure is assigned only after the rewrite below.
                        Dim IndexIngenieure As Integer = IndexErmittelnEQUAL("    engineers: " & SpielstandEnhanced.basis(BasisIndex).Ingenieure, False, ZeileStart, 0)
                        If IndexIngenieure <> -1 Then
                            'Wert manipulieren
                            Key = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(IndexIngenieure))
                            DateiinhaltSavefileEditedEnhanced.Item(IndexIngenieure) = Form1.WertManipulieren(Key, Engineers.ToString)
                            SpielstandEnhanced.basis(BasisIndex).Ingenieure = Engineers
                        Else
                            ' Here the assigned line has already been rewritten, and only the
                            ' free-engineer count is left unchanged.
                            MessageBox.Show(Form1.Sprache.InformDev & vbNewLine & "Enhanced: CustomUpDownProductionAssigned: Index2 = -1", Form1.Sprache.UnexpectedError, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Else
                        ' This puts the control back to the model value without running the
                        ' handler again.
                        form_Load = True
                        CustomUpDownProductionAssigned.Value = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Assigned
                        form_Load = False
                    End If
                    'sonstige Berechnungen anstoßen
                    ProduktionenBerechnungen("VerbleibendeZeit")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the work already spent on the selected production. Because spent work feeds the
    ''' remaining time, ProduktionenBerechnungen is called afterwards, even when the control was
    ''' reset.
    ''' </summary>
    Private Sub CustomUpDownProductionSpent_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownProductionSpent.ValueChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen Then
                If SubIndex <> -1 Then
                    'ZeilenIndex abrufen
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).ZeileProduktionsBeginn
                    'Zeilen Index ermitteln
                    Dim Index As Integer = IndexErmittelnEQUAL("        spent: " & SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent, True, ZeileStart, 5)
                    ' Only the indented form is searched here. Unlike the research handlers, there
                    ' is no fallback to a "- " variant.
                    If Index <> -1 Then
                        'Wert manipulieren
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(Index))
                        DateiinhaltSavefileEditedEnhanced.Item(Index) = Form1.WertManipulieren(Key,
                            CustomUpDownProductionSpent.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent = CustomUpDownProductionSpent.Value
                    Else
                        form_Load = True
                        CustomUpDownProductionSpent.Value = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Spent
                        form_Load = False
                    End If
                    'sonstige Berechnungen anstoßen
                    ProduktionenBerechnungen("VerbleibendeZeit")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the number of units the selected production should make, then runs the same
    ''' remaining-time recalculation as the other production handlers.
    ''' </summary>
    Private Sub CustomUpDownProductionsAmount_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownProductionsAmount.ValueChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen Then
                If SubIndex <> -1 Then
                    'ZeilenIndex abrufen
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).ZeileProduktionsBeginn
                    'Zeilen Index ermitteln
                    Dim Index As Integer = IndexErmittelnEQUAL("        amount: " & SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Amount, True, ZeileStart, 5)
                    If Index <> -1 Then
                        'Wert manipulieren
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(Index))
                        DateiinhaltSavefileEditedEnhanced.Item(Index) = Form1.WertManipulieren(Key,
                            CustomUpDownProductionsAmount.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Amount = CustomUpDownProductionsAmount.Value
                    Else
                        form_Load = True
                        CustomUpDownProductionsAmount.Value = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Amount
                        form_Load = False
                    End If
                    'sonstige Berechnungen anstoßen
                    ProduktionenBerechnungen("VerbleibendeZeit")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the production's infinite flag. Both the text and the model keep it as the lowercase
    ''' string "true" or "false", so the line looks the same as the rest of the file.
    ''' </summary>
    Private Sub CheckBoxProductionsInfinite_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxProductionsInfinite.CheckedChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen Then
                If SubIndex <> -1 Then
                    'ZeilenIndex abrufen
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).ZeileProduktionsBeginn
                    'Zeilen Index ermitteln
                    Dim Index As Integer = IndexErmittelnEQUAL("        infinite: " & SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Infinite, True, ZeileStart, 5)
                    If Index <> -1 Then
                        'Wert manipulieren
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(Index))
                        DateiinhaltSavefileEditedEnhanced.Item(Index) = Form1.WertManipulieren(Key,
                            CheckBoxProductionsInfinite.Checked.ToString.ToLower)
                        ' The model keeps the flag as text, not as a Boolean. Later searches build
                        ' "infinite: " plus this string, so it must stay lowercase.
                        SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Infinite = CheckBoxProductionsInfinite.Checked.ToString.ToLower
                    Else
                        form_Load = True
                        ' The stored string is turned into a Boolean by Visual Basic's implicit
                        ' conversion, so "true" and "false" set the check box directly.
                        CheckBoxProductionsInfinite.Checked = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Infinite
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the production's sell flag. If the line is missing from the text, it is added instead
    ''' of the control being reset.
    ''' </summary>
    Private Sub CheckBoxProductionsSell_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxProductionsSell.CheckedChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen Then
                If SubIndex <> -1 Then
                    'ZeilenIndex abrufen
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).ZeileProduktionsBeginn
                    'Zeilen Index ermitteln
                    Dim Index As Integer = 0
                    ' The search text comes from the model. Only the exact string "true" searches
                    ' for the true line, and any other value searches for "sell: false".
                    If SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Sell = "true" Then
                        Index = IndexErmittelnEQUAL("        sell: true", False, ZeileStart, 5)
                    Else
                        Index = IndexErmittelnEQUAL("        sell: false", False, ZeileStart, 5)
                    End If
                    If Index <> -1 Then
                        'Wert manipulieren
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(Index))
                        DateiinhaltSavefileEditedEnhanced.Item(Index) = Form1.WertManipulieren(Key,
                            CheckBoxProductionsSell.Checked.ToString.ToLower)
                        SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Sell = CheckBoxProductionsSell.Checked.ToString.ToLower
                    Else
                        'Zeile einfügen, da sie aufgrund diverser Änderungen fehlt
                        Index = SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).ZeileProduktionsBeginn + 1
                        ' The new line is placed directly after the production's first line, at
                        ' ZeileProduktionsBeginn + 1, with the same eight-space indent the
                        ' searches above expect.
                        DateiinhaltSavefileEditedEnhanced.Insert(Index, "        sell: " & CheckBoxProductionsSell.Checked.ToString.ToLower)
                        SpielstandEnhanced.basis(BasisIndex).Produktionen(ProduktionIndex).Sell = CheckBoxProductionsSell.Checked.ToString.ToLower
                        ' The insert moves every later line down by one, so stored line numbers
                        ' past Index no longer match the list. This call is passed the insert
                        ' position and a shift of 1.
                        ZeilenIndexAktualisieren(Index, 1)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Changes the base's free scientists or free engineers, chosen by SubIndex. Wohnraum moves by
    ''' the opposite amount, so adding staff uses up space and removing staff frees it.
    ''' </summary>
    Private Sub CustomUpDown_Personal_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDown_Personal.ValueChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen Then
                If SubIndex <> -1 Then
                    ' Differenz stays 0 unless one of the two known SubIndex branches sets it.
                    Dim ZeileStart, Index, Differenz As Integer
                    ZeileStart = 0 : Index = 0 : Differenz = 0
                    ' SubIndex 1 edits scientists and SubIndex 2 edits engineers. Any other value
                    ' is reported as an error and changes nothing.
                    If SubIndex = 1 Then
                        'Differenzberechnung
                        Differenz = CInt(CustomUpDown_Personal.Value) - SpielstandEnhanced.basis(BasisIndex).Forscher
                        'Index ermitteln
                        ZeileStart = SpielstandEnhanced.basis(BasisIndex).ForscherZeilenIndex
                        'Zeile ermitteln
                        Index = IndexErmittelnEQUAL("    scientists: " & SpielstandEnhanced.basis(BasisIndex).Forscher, True, ZeileStart, 0)
                        ' Differenz is the new count minus the old count. For example, raising
                        ' Forscher from 10 to 13 gives 3, which lowers Wohnraum by 3, while
                        ' lowering it to 8 gives -2 and raises Wohnraum by 2.
                        If Index <> -1 Then
                            'Wert manipulieren
                            Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(Index))
                            DateiinhaltSavefileEditedEnhanced.Item(Index) = Form1.WertManipulieren(Key, CustomUpDown_Personal.Value.ToString)
                            'PersonalZahl updaten
                            SpielstandEnhanced.basis(BasisIndex).Forscher = CustomUpDown_Personal.Value
                            'Wohnraum updaten
                            SpielstandEnhanced.basis(BasisIndex).Wohnraum -= Differenz
                        Else
                            ' Nothing was written, so Forscher, Wohnraum and the text all stay as
                            ' they were; only the control is put back.
                            form_Load = True
                            CustomUpDown_Personal.Value = SpielstandEnhanced.basis(BasisIndex).Forscher
                            form_Load = False
                        End If
                    ElseIf SubIndex = 2 Then
                        'Differenzberechnung
                        Differenz = CInt(CustomUpDown_Personal.Value) - SpielstandEnhanced.basis(BasisIndex).Ingenieure
                        'Index ermitteln
                        ZeileStart = SpielstandEnhanced.basis(BasisIndex).IngenieureZeilenIndex
                        'Zeile ermitteln
                        Index = IndexErmittelnEQUAL("    engineers: " & SpielstandEnhanced.basis(BasisIndex).Ingenieure, True, ZeileStart, 0)
                        ' This works the same way as the scientist branch, using the
                        ' free-engineers line and Ingenieure.
                        If Index <> -1 Then
                            'Wert manipulieren
                            Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(Index))
                            DateiinhaltSavefileEditedEnhanced.Item(Index) = Form1.WertManipulieren(Key, CustomUpDown_Personal.Value.ToString)
                            'PersonalZahl updaten
                            SpielstandEnhanced.basis(BasisIndex).Ingenieure = CustomUpDown_Personal.Value
                            'Wohnraum updaten
                            SpielstandEnhanced.basis(BasisIndex).Wohnraum -= Differenz
                        Else
                            form_Load = True
                            CustomUpDown_Personal.Value = SpielstandEnhanced.basis(BasisIndex).Ingenieure
                            form_Load = False
                        End If
                    Else
                        ' Any other SubIndex value has no staff line to edit, so the user is shown
                        ' a message that includes the actual SubIndex value.
                        MessageBox.Show(Form1.Sprache.InformDev & vbNewLine & "Enhanced: CustomUpDown_Personal_ValueChanged: SubIndex = " & SubIndex, Form1.Sprache.UnexpectedError, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the hours of the selected transfer. This handler tries the "- hours:" form first and
    ''' the indented form second, the reverse of the order used for research.
    ''' </summary>
    Private Sub CustomUpDownTransfersDeliveryTime_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDownTransfersDeliveryTime.ValueChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen Then
                If SubIndex <> -1 Then
                    Dim ZeileStart, Index As Integer
                    'ZeilenIndex abrufen
                    ZeileStart = SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).TransferZeilenBeginn
                    'Zeilen Index ermitteln
                    Index = IndexErmittelnEQUAL("      - hours: " & SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).hours, False, ZeileStart, 0)
                    ' The second search uses the indented form, starting from the same
                    ' TransferZeilenBeginn.
                    If Index = -1 Then
                        Index = IndexErmittelnEQUAL("        hours: " & SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).hours, True, ZeileStart, 0)
                    End If
                    If Index <> -1 Then
                        'Wert manipulieren
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(Index))
                        DateiinhaltSavefileEditedEnhanced.Item(Index) = Form1.WertManipulieren(Key,
                            CustomUpDownTransfersDeliveryTime.Value.ToString)
                        ' The model is updated only after the text line has changed, so the next
                        ' search uses the value that is now in the text.
                        SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).hours = CustomUpDownTransfersDeliveryTime.Value
                    Else
                        form_Load = True
                        CustomUpDownTransfersDeliveryTime.Value = SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).hours
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the quantity of the selected transfer. The key to look for depends on the transfer's
    ''' ItemID, because staff transfers and item transfers are written under different keys in the
    ''' text.
    ''' </summary>
    Private Sub CustomUpDown_transfersQuantity_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDown_transfersQuantity.ValueChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen Then
                If SubIndex <> -1 Then
                    Dim ZeileStart, Index, Differenz As Integer
                    'ZeilenIndex abrufen
                    ZeileStart = SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).TransferZeilenBeginn
                    'Zeilen Index ermitteln
                    Index = 0 : Differenz = 0
                    ' For staff transfers, Differenz is the new quantity minus the old one. For
                    ' example, a transfer of 4 scientists raised to 6 gives 2, which later lowers
                    ' Wohnraum by 2.
                    Select Case SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemID
                        Case "scientists"
                            Differenz = CInt(CustomUpDown_transfersQuantity.Value) - SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty
                            Index = IndexErmittelnEQUAL("        scientists: " & SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty, False, ZeileStart, 1)
                        Case "engineers"
                            Differenz = CInt(CustomUpDown_transfersQuantity.Value) - SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty
                            Index = IndexErmittelnEQUAL("        engineers: " & SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty, False, ZeileStart, 1)
                        ' For any other ItemID the quantity sits under "itemQty:". Differenz stays
                        ' 0, so Wohnraum is not touched.
                        Case Else 'kann ja auch Geräte und Waffen betreffen
                            Index = IndexErmittelnEQUAL("        itemQty: " & SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty, False, ZeileStart, 2)
                    End Select
                    ' The fallback repeats the same three cases with the "- " form. The first
                    ' search's other arguments are kept, and only the True flag changes.
                    If Index = -1 Then
                        Select Case SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemID
                            Case "scientists"
                                Index = IndexErmittelnEQUAL("      - scientists: " & SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty, True, ZeileStart, 1)
                            Case "engineers"
                                Index = IndexErmittelnEQUAL("      - engineers: " & SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty, True, ZeileStart, 1)
                            Case Else 'kann ja auch Geräte und Waffen betreffen
                                Index = IndexErmittelnEQUAL("      - itemQty: " & SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty, True, ZeileStart, 2)
                        End Select
                    End If
                    If Index <> -1 Then
                        'Wert manipulieren
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(Index))
                        DateiinhaltSavefileEditedEnhanced.Item(Index) = Form1.WertManipulieren(Key,
                            CustomUpDown_transfersQuantity.Value.ToString)
                        SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty = CustomUpDown_transfersQuantity.Value
                        'wohnraum updaten sofern nötig
                        Select Case SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemID
                            ' Only staff transfers use living space, so Wohnraum is adjusted just
                            ' for scientists and engineers.
                            Case "scientists", "engineers"
                                SpielstandEnhanced.basis(BasisIndex).Wohnraum -= Differenz
                        End Select
                    Else
                        ' No line was found for either form, so the control goes back to the
                        ' model's ItemQty, and neither the quantity nor Wohnraum changes.
                        form_Load = True
                        CustomUpDown_transfersQuantity.Value = SpielstandEnhanced.basis(BasisIndex).Transfers(TransferIndex).ItemQty
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the build time of the selected building. The "- buildTime:" form is tried first,
    ''' starting from the building's Zeilenbeginn.
    ''' </summary>
    Private Sub CustomUpDown_Gebäude_Buildtime_ValueChanged(sender As Object, e As EventArgs) Handles CustomUpDown_Gebäude_Buildtime.ValueChanged
        If form_Load = False Then
            If Form1.Savefile_eingelesen Then
                If SubIndex <> -1 Then
                    'ZeilenIndex abrufen
                    Dim ZeileStart As Integer = SpielstandEnhanced.basis(BasisIndex).Gebäude(GebäudeIndex).Zeilenbeginn
                    'Zeilen Index ermitteln
                    Dim Index As Integer = IndexErmittelnEQUAL("      - buildTime: " & SpielstandEnhanced.basis(BasisIndex).Gebäude(GebäudeIndex).Buildtime, False, ZeileStart, 3)
                    ' If the "- " form is not found, the indented form is searched next with the
                    ' same start line.
                    If Index = -1 Then
                        Index = IndexErmittelnEQUAL("        buildTime: " & SpielstandEnhanced.basis(BasisIndex).Gebäude(GebäudeIndex).Buildtime, True, ZeileStart, 3)
                    End If
                    If Index <> -1 Then
                        'Wert manipulieren
                        Dim Key As String = Form1.ZeilenKategorieErmitteln(DateiinhaltSavefileEditedEnhanced.Item(Index))
                        DateiinhaltSavefileEditedEnhanced.Item(Index) = Form1.WertManipulieren(Key,
                            CustomUpDown_Gebäude_Buildtime.Value.ToString)
                        ' Buildtime now holds the new value, which the next edit will search for.
                        SpielstandEnhanced.basis(BasisIndex).Gebäude(GebäudeIndex).Buildtime = CustomUpDown_Gebäude_Buildtime.Value
                    Else
                        ' This puts the control back to the model value without running the
                        ' handler again.
                        form_Load = True
                        CustomUpDown_Gebäude_Buildtime.Value = SpielstandEnhanced.basis(BasisIndex).Gebäude(GebäudeIndex).Buildtime
                        form_Load = False
                    End If
                End If
            End If
        End If
    End Sub
End Class
