' Builds and drives the base browser of the Enhanced editor window. On load, every tab page is
' cached in TPage and all but the first are removed from the tab control, and the progress bar's
' maximum is set to the number of bases and entries in the loaded save game (SpielstandEnhanced).
' On first show, TreeViewfüllen builds a tree with a General node, then one node per base, its
' category nodes and their entries, advancing the same progress bar. Each node gets a coded Name
' that TreeView1_AfterSelect parses back into BasisIndex, SubIndex and Kategorie to pick the tab
' to show.
Imports OPENXCOM_Trainer.Klasse_Spielstand

Partial Public Class Enhanced
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in this class can subscribe to these controls'
    ''' events.
    ''' </summary>
    Private WithEvents CustomUpDown_Personal As OPENXCOM_Trainer.CustomUpDown
    Private WithEvents CustomUpDownTransfersDeliveryTime As OPENXCOM_Trainer.CustomUpDown
    Private WithEvents CustomUpDown_transfersQuantity As OPENXCOM_Trainer.CustomUpDown
    Private WithEvents CustomUpDown_Gebäude_Buildtime As OPENXCOM_Trainer.CustomUpDown

    Private Sub Enhanced_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The bar is reset here and is advanced by TreeViewfüllen once the form is shown.
        Me.CustomProgressbar1.Visible = True
        Me.CustomProgressbar1.Value = 0

        Me.TabPage_Personal.Text = Form1.Übersetzung("STR_PERSONNEL")

        ' Every page is cached in TPage before any are removed, so pages taken out of the control
        ' can be added back later; TabAllgemeinAnzeigen re-adds TPage(0).
        For index As Integer = 0 To Me.TabControlBasisAuflistung.TabCount - 1
            Me.TPage(index) = Me.TabControlBasisAuflistung.TabPages.Item(index)
        Next

        ' The loop bound is evaluated once, so with 5 tabs RemoveAt(1) runs 4 times and only the
        ' first page stays in the control.
        For index As Integer = 1 To Me.TabControlBasisAuflistung.TabCount - 1
            Me.TabControlBasisAuflistung.TabPages.RemoveAt(1)
        Next

        'Progressbar...
        ProgressBarBerechnen()

        ComboBoxenTABSoldatenFüllen()

    End Sub

    Private Sub Enhanced_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' form_Load is cleared before the tree is built; TabAllgemeinAnzeigen sets it to True only
        ' while it writes values into the General controls.
        Me.form_Load = False

        'Treeview is loading
        TreeViewfüllen()

        ' The tree and tab control are shown only after the tree is fully built.
        Me.TreeView1.Visible = True
        Me.TabControlBasisAuflistung.Visible = True
    End Sub

    ''' <summary>
    ''' Sets MaxValue to the number of ticks TreeViewfüllen will make: one per base plus one per
    ''' element in each list. For example, two bases, one with 3 soldiers and 1 craft and the other
    ''' with 5 items, give 2 + 3 + 1 + 5 = 11.
    ''' </summary>
    Private Sub ProgressBarBerechnen()
        Me.CustomProgressbar1.MaxValue = 0

        For Each X As Klasse_Basis In Me.SpielstandEnhanced.basis
            ' Null base slots are skipped, so they add nothing to the maximum.
            If X Is Nothing Then Continue For
            Me.CustomProgressbar1.MaxValue += 1

            'Soldaten
            If Not X.Soldaten(0) Is Nothing Then
                For Each Y As Klasse_Basis.Klasse_Basis_Soldaten In X.Soldaten
                    Me.CustomProgressbar1.MaxValue += 1
                Next
            End If

            'Schiffe
            If Not X.Schiffe(0) Is Nothing Then
                For Each Y As Klasse_Basis.Klasse_Basis_Schiffe In X.Schiffe
                    Me.CustomProgressbar1.MaxValue += 1
                Next
            End If

            'Items
            If Not X.Items(0) Is Nothing Then
                For Each Y As Klasse_Basis.Klasse_Basis_Items In X.Items
                    Me.CustomProgressbar1.MaxValue += 1
                Next
            End If

            'Produktionen
            If Not X.Produktionen(0) Is Nothing Then
                For Each Y As Klasse_Basis.Klasse_Basis_Produktionen In X.Produktionen
                    Me.CustomProgressbar1.MaxValue += 1
                Next
            End If

            'Forschungsprojekte
            If Not X.Forschungsprojekte(0) Is Nothing Then
                For Each Y As Klasse_Basis.Klasse_Basis_Forschungsprojekte In X.Forschungsprojekte
                    Me.CustomProgressbar1.MaxValue += 1
                Next
            End If

            'Transfers
            If Not X.Transfers(0) Is Nothing Then
                For Each Y As Klasse_Basis.Klasse_Basis_Transfers In X.Transfers
                    Me.CustomProgressbar1.MaxValue += 1
                Next
            End If

            'Gebäude
            If Not X.Gebäude(0) Is Nothing Then
                For Each Y As Klasse_Basis.Klasse_Basis_Gebäude In X.Gebäude
                    Me.CustomProgressbar1.MaxValue += 1
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' With Subindex left at -1, the top-level node at BasisIndex is renamed. Otherwise the entry
    ''' at BasisIndex &gt; Subindex &gt; Nodesindex is renamed, so Nodesindex must also be given.
    ''' </summary>
    Private Sub TreeviewNodesBenennen(Text As String, BasisIndex As Integer, Optional Subindex As Integer = -1, Optional Nodesindex As Integer = -1)
        If Subindex = -1 Then
            Me.TreeView1.Nodes(BasisIndex).Name = Text
        Else
            Me.TreeView1.Nodes(BasisIndex).Nodes(Subindex).Nodes(Nodesindex).Name = Text
        End If
    End Sub

    Private Sub TreeViewfüllen()
        ' With no bases the tree is left empty, the general tab is shown at once and the progress
        ' bar stays as Enhanced_Load left it.
        Me.TreeView1.Nodes.Clear()
        If Not Me.SpielstandEnhanced.basis(0) Is Nothing Then
            Dim BasisIndex As Integer, Subindex As Integer, Subsubindex As Integer

            Me.CustomProgressbar1.Visible = True

            BasisIndex = 0
            Subindex = 0

            'Add General...
            Me.TreeView1.Nodes.Add(Form1.Sprache.General)
            ' The General node sits at tree position 0, which is why base nodes start at position
            ' 1.
            TreeviewNodesBenennen("Allgemein", BasisIndex)

            Me.CustomProgressbar1.Value = 0

            ' Each base adds one tick and each listed entry adds one more, matching the count made
            ' by ProgressBarBerechnen. DoEvents lets the bar repaint while the tree is being
            ' built.
            For Each Basis As Klasse_Basis In SpielstandEnhanced.basis
                Me.CustomProgressbar1.Value += 1
                Application.DoEvents()

                Subindex = 0
                BasisIndex += 1

                Me.TreeView1.Nodes.Add(Basis.Name)
                ' A base node's Name is its zero-based index while its tree position is one
                ' higher. For example, the third base is Nodes(3) and is named "2".
                TreeviewNodesBenennen((BasisIndex - 1).ToString, BasisIndex)

                'Soldatengruppe hinzufügen
                Select Case SpielstandEnhanced.int_XCOM_Version
                    Case 1
                        If Not Basis.Soldaten(0) Is Nothing Then
                            Me.TreeView1.Nodes(BasisIndex).Nodes.Add(Form1.Sprache.Soldiers)
                        End If

                        If Not Basis.Schiffe(0) Is Nothing Then
                            Me.TreeView1.Nodes(BasisIndex).Nodes.Add(Form1.Sprache.Crafts)
                        End If
                    Case 2
                        If Not Basis.Soldaten(0) Is Nothing Then
                            Me.TreeView1.Nodes(BasisIndex).Nodes.Add(Form1.Sprache.Aquanauts)
                        End If
                        If Not Basis.Schiffe(0) Is Nothing Then
                            Me.TreeView1.Nodes(BasisIndex).Nodes.Add(Form1.Sprache.FlyingSub)
                        End If
                End Select

                If Not Basis.Items(0) Is Nothing Then
                    Me.TreeView1.Nodes(BasisIndex).Nodes.Add(Form1.Sprache.Items)
                End If

                If Not Basis.Produktionen(0) Is Nothing Then
                    Me.TreeView1.Nodes(BasisIndex).Nodes.Add(Form1.Sprache.Productions)
                End If

                If Not Basis.Forschungsprojekte(0) Is Nothing Then
                    Me.TreeView1.Nodes(BasisIndex).Nodes.Add(Form1.Sprache.Research)
                End If

                If Not Basis.Transfers(0) Is Nothing Then
                    Me.TreeView1.Nodes(BasisIndex).Nodes.Add(Form1.Sprache.Transfers)
                End If

                If Not Basis.Gebäude(0) Is Nothing Then
                    Me.TreeView1.Nodes(BasisIndex).Nodes.Add(Form1.Sprache.BaseFacilities)
                End If

                ' The personnel category is always added last, after whichever other categories
                ' exist for this base.
                Me.TreeView1.Nodes(BasisIndex).Nodes.Add(Form1.Übersetzung("STR_PERSONNEL"))

                'Soldaten
                If Not Basis.Soldaten(0) Is Nothing Then
                    Subsubindex = 0

                    For Each Soldat As Klasse_Basis.Klasse_Basis_Soldaten In Basis.Soldaten
                        Me.TreeView1.Nodes(BasisIndex).Nodes(Subindex).Nodes.Add(Soldat.Name)
                        ' Entry names have the form "<base>-<kind>:<n>". For example, the fourth
                        ' soldier of the first base is named "0-Soldat:3", which
                        ' TreeView1_AfterSelect splits back into its parts.
                        TreeviewNodesBenennen((BasisIndex - 1).ToString & "-" & "Soldat:" & CStr(Subsubindex), BasisIndex, Subindex, Subsubindex)
                        Subsubindex += 1
                        Me.CustomProgressbar1.Value += 1
                        Application.DoEvents()
                    Next

                    Subindex += 1
                End If

                'Schiffe
                If Not Basis.Schiffe(0) Is Nothing Then
                    Subsubindex = 0

                    For Each Schiff As Klasse_Basis.Klasse_Basis_Schiffe In Basis.Schiffe
                        Me.TreeView1.Nodes(BasisIndex).Nodes(Subindex).Nodes.Add(Form1.Übersetzung(Schiff.Type) & "(" & Schiff.ID & ")")
                        TreeviewNodesBenennen((BasisIndex - 1).ToString & "-" & "Schiff:" & CStr(Subsubindex), BasisIndex, Subindex, Subsubindex)
                        Subsubindex += 1
                        Me.CustomProgressbar1.Value += 1
                        Application.DoEvents()
                    Next

                    Subindex += 1
                End If

                'Items
                If Not Basis.Items(0) Is Nothing Then
                    Subsubindex = 0

                    For Each Eigenschaften As Klasse_Basis.Klasse_Basis_Items In Basis.Items
                        Me.TreeView1.Nodes(BasisIndex).Nodes(Subindex).Nodes.Add(Form1.Übersetzung(Eigenschaften.Name))
                        TreeviewNodesBenennen((BasisIndex - 1).ToString & "-" & "Item:" & CStr(Subsubindex), BasisIndex, Subindex, Subsubindex)
                        Subsubindex += 1
                        Me.CustomProgressbar1.Value += 1

                        Application.DoEvents()
                    Next

                    Subindex += 1
                End If

                'Produktionen
                If Not Basis.Produktionen(0) Is Nothing Then
                    Subsubindex = 0

                    For Each Produktion As Klasse_Basis.Klasse_Basis_Produktionen In Basis.Produktionen
                        Me.TreeView1.Nodes(BasisIndex).Nodes(Subindex).Nodes.Add(Form1.Übersetzung(Produktion.Item))
                        TreeviewNodesBenennen((BasisIndex - 1).ToString & "-" & "Produktion:" & CStr(Subsubindex), BasisIndex, Subindex, Subsubindex)
                        Subsubindex += 1
                        Me.CustomProgressbar1.Value += 1
                        Application.DoEvents()
                    Next

                    Subindex += 1
                End If

                'Forschungsprojekte
                If Not Basis.Forschungsprojekte(0) Is Nothing Then
                    Subsubindex = 0

                    For Each Forschungsprojekt As Klasse_Basis.Klasse_Basis_Forschungsprojekte In Basis.Forschungsprojekte
                        Me.TreeView1.Nodes(BasisIndex).Nodes(Subindex).Nodes.Add(Form1.Übersetzung(Forschungsprojekt.Project))
                        TreeviewNodesBenennen((BasisIndex - 1).ToString & "-" & "Forschungsprojekt:" & CStr(Subsubindex), BasisIndex, Subindex, Subsubindex)
                        Subsubindex += 1
                        Me.CustomProgressbar1.Value += 1
                        Application.DoEvents()
                    Next

                    Subindex += 1
                End If

                'Transfer
                If Not Basis.Transfers(0) Is Nothing Then
                    Subsubindex = 0

                    For Each Transfer As Klasse_Basis.Klasse_Basis_Transfers In Basis.Transfers
                        ' A transfer is labelled with the soldier's name when one is set, and
                        ' otherwise with the translated item ID.
                        If Transfer.Soldat.Name = "" Then
                            Me.TreeView1.Nodes(BasisIndex).Nodes(Subindex).Nodes.Add(Form1.Übersetzung(Transfer.ItemID))
                        Else
                            Me.TreeView1.Nodes(BasisIndex).Nodes(Subindex).Nodes.Add(Transfer.Soldat.Name)
                        End If

                        TreeviewNodesBenennen((BasisIndex - 1).ToString & "-" & "Transfer:" & CStr(Subsubindex), BasisIndex, Subindex, Subsubindex)
                        Subsubindex += 1
                        Me.CustomProgressbar1.Value += 1
                        Application.DoEvents()
                    Next

                    Subindex += 1
                End If

                'Gebäude
                If Not Basis.Gebäude(0) Is Nothing Then
                    Subsubindex = 0

                    For Each gebaeude As Klasse_Basis.Klasse_Basis_Gebäude In Basis.Gebäude
                        Me.TreeView1.Nodes(BasisIndex).Nodes(Subindex).Nodes.Add(Form1.Übersetzung(gebaeude.Type))
                        TreeviewNodesBenennen((BasisIndex - 1).ToString & "-" & "Gebäude:" & CStr(Subsubindex), BasisIndex, Subindex, Subsubindex)
                        Subsubindex += 1
                        Me.CustomProgressbar1.Value += 1
                        Application.DoEvents()
                    Next

                    Subindex += 1
                End If

                ' The scientist and engineer nodes end in a colon with no number after it, so
                ' TreeView1_AfterSelect finds them by text instead of parsing a number.
                Subsubindex = 0
                'Scientists
                Me.TreeView1.Nodes(BasisIndex).Nodes(Subindex).Nodes.Add(Form1.Übersetzung("STR_SCIENTISTS"))
                TreeviewNodesBenennen((BasisIndex - 1).ToString & "-" & "Wissenschaftler:", BasisIndex, Subindex, Subsubindex)
                Subsubindex += 1

                'Engineers
                Me.TreeView1.Nodes(BasisIndex).Nodes(Subindex).Nodes.Add(Form1.Übersetzung("STR_ENGINEERS"))
                TreeviewNodesBenennen((BasisIndex - 1).ToString & "-" & "Ingenieure:", BasisIndex, Subindex, Subsubindex)

                ' This only moves past the personnel node; Subindex is reset to 0 at the start of
                ' the next base.
                Subindex += 1
            Next

            Application.DoEvents()
            Me.CustomProgressbar1.Visible = False

            Me.TreeView1.Focus()
            ' Selecting node 0 raises AfterSelect, which shows the General tab.
            Me.TreeView1.SelectedNode = Me.TreeView1.Nodes(0)
        Else
            TabAllgemeinAnzeigen()
        End If
    End Sub

    ''' <summary>
    ''' Decodes the selected node's Name. "Allgemein", a plain number (a base node) or an empty name
    ''' (category nodes are never named) shows the General tab. Any other name is an entry name and
    ''' sets BasisIndex, SubIndex and Kategorie for TabSelektieren. All three are reset first, so a
    ''' General selection leaves them at -1, -1 and empty.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        Me.TabControlBasisAuflistung.Enabled = True

        Me.BasisIndex = -1
        Me.SubIndex = -1
        Me.Kategorie = String.Empty

        If Me.TreeView1.SelectedNode.Name = "Allgemein" Then
            TabAllgemeinAnzeigen()
        ElseIf IsNumeric(Me.TreeView1.SelectedNode.Name) Then
            ' Only the first character is read. For example, "2" gives BasisIndex 2.
            Me.BasisIndex = CType(Me.TreeView1.SelectedNode.Name.Substring(0, 1), Integer)
            'Anzeigen: Allgemein
            TabAllgemeinAnzeigen()
        ElseIf Me.TreeView1.SelectedNode.Name = String.Empty Then
            TabAllgemeinAnzeigen()
        Else
            ' These names have nothing after the colon, so they map to fixed SubIndex values (1
            ' and 2) instead of being converted to a number.
            If Me.TreeView1.SelectedNode.Name.Contains("Wissenschaftler") Then
                Me.SubIndex = 1
            ElseIf Me.TreeView1.SelectedNode.Name.Contains("Ingenieure") Then
                Me.SubIndex = 2
            Else
                Me.SubIndex = CType(Me.TreeView1.SelectedNode.Name.Substring(Me.TreeView1.SelectedNode.Name.IndexOf(":") + 1), Integer)
            End If

            Me.BasisIndex = CType(Me.TreeView1.SelectedNode.Name.Substring(0, 1), Integer)
            ' The category is the text between position 2 and the colon. For example, "0-Soldat:3"
            ' gives BasisIndex 0, Kategorie "Soldat" and SubIndex 3, and "1-Ingenieure:" gives
            ' Kategorie "Ingenieure".
            Me.Kategorie = Me.TreeView1.SelectedNode.Name.Substring(2, Me.TreeView1.SelectedNode.Name.IndexOf(":") - 2)

            TabSelektieren(Me.Kategorie)
        End If
    End Sub

    Private Sub TabAllgemeinAnzeigen()
        ' Removes the page at position 0 only when the control has pages, then puts the cached
        ' General page back in its place.
        If Not Me.TabControlBasisAuflistung.TabPages.Count = 0 Then Me.TabControlBasisAuflistung.TabPages.RemoveAt(0)

        Me.TabControlBasisAuflistung.TabPages.Add(Me.TPage(0))

        Me.form_Load = True

        'Neue Werte setzen im Tab Allgemein
        Me.CustomUpDownGeneralLevelSelect.Value = Me.SpielstandEnhanced.Schwierigkeitsgrad_int + 1
        Me.CustomUpDownGeneralMoney.Value = Me.SpielstandEnhanced.Geld_zur_Verfügung

        Me.CheckBox_General_Option_IronMan.Checked = Me.SpielstandEnhanced.Ironman
        Me.CheckBox_General_Option_SetWarning.Checked = Me.SpielstandEnhanced.Warnung_vom_Rat

        ' form_Load is True only while the General values above are being written.
        Me.form_Load = False
    End Sub
End Class
