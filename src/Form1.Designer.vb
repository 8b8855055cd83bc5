<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TS_Menu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TS_Open = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_ReOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Save = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_SaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Settings = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Quit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_EnhancedMode = New System.Windows.Forms.ToolStripButton()
        Me.TS_Undo = New System.Windows.Forms.ToolStripButton()
        Me.TS_Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TS_Changelog = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox_Spielstand = New System.Windows.Forms.GroupBox()
        Me.DataGrid_general = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox_Info = New System.Windows.Forms.PictureBox()
        Me.GroupBox_Modifications = New System.Windows.Forms.GroupBox()
        Me.CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Option_Geld = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Option_Schwierigkeit = New System.Windows.Forms.CheckBox()
        Me.Checkbox_option_IronmanStatus_wechseln = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Option_Warnung_vom_Rat_zurücksetzen = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Option_Forschung_beschleunigen = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Option_SpeedUpNextProduction = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Option_TransfersUndEinkäufebeschleunigen = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Option_GebäudeFertigstellen = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Option_SetClock = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Option_SoldatenHeilen = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Option_Soldaten_trainieren = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Option_HealBleeding = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Option_KillAllAliens = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Option_ShowAllAliens = New System.Windows.Forms.CheckBox()
        Me.CustomUpDown_Option_Geld = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDown_Option_Schwierigkeit = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDown_Option_Soldaten_trainieren = New OPENXCOM_Trainer.CustomUpDown()
        Me.Label_beta = New System.Windows.Forms.Label()
        Me.Label_BattlegameCheats = New System.Windows.Forms.Label()
        Me.Label_KillAliensNoRecovery = New System.Windows.Forms.Label()
        Me.Button_cheaten = New System.Windows.Forms.Button()
        Me.Panel_Ausblenden = New System.Windows.Forms.Panel()
        Me.Label_Ausblenden = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox_Spielstand.SuspendLayout()
        CType(Me.DataGrid_general, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Modifications.SuspendLayout()
        CType(Me.CustomUpDown_Option_Geld, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDown_Option_Schwierigkeit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDown_Option_Soldaten_trainieren, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Ausblenden.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Silver
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Menu, Me.TS_EnhancedMode, Me.TS_Undo, Me.TS_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(944, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TS_Menu
        '
        Me.TS_Menu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Open, Me.TS_ReOpen, Me.TS_Save, Me.TS_SaveAs, Me.TS_Settings, Me.TS_Quit})
        Me.TS_Menu.Image = My.Resources.Resources.Menu_Menu
        Me.TS_Menu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Menu.Name = "TS_Menu"
        Me.TS_Menu.Text = "Menu"
        '
        'TS_Open
        '
        Me.TS_Open.Image = My.Resources.Resources.Menu_Open
        Me.TS_Open.Name = "TS_Open"
        Me.TS_Open.Text = "Open"
        '
        'TS_ReOpen
        '
        Me.TS_ReOpen.Enabled = False
        Me.TS_ReOpen.Image = My.Resources.Resources.Menu_ReOpen
        Me.TS_ReOpen.Name = "TS_ReOpen"
        Me.TS_ReOpen.Text = "Reopen"
        '
        'TS_Save
        '
        Me.TS_Save.Enabled = False
        Me.TS_Save.Image = My.Resources.Resources.Menu_Save
        Me.TS_Save.Name = "TS_Save"
        Me.TS_Save.Text = "Save"
        '
        'TS_SaveAs
        '
        Me.TS_SaveAs.Enabled = False
        Me.TS_SaveAs.Image = My.Resources.Resources.Menu_SaveAs
        Me.TS_SaveAs.Name = "TS_SaveAs"
        Me.TS_SaveAs.Text = "Save as..."
        '
        'TS_Settings
        '
        Me.TS_Settings.Image = My.Resources.Resources.Menu_Settings
        Me.TS_Settings.Name = "TS_Settings"
        Me.TS_Settings.Text = "Settings"
        '
        'TS_Quit
        '
        Me.TS_Quit.Image = My.Resources.Resources.Menu_Shutdown
        Me.TS_Quit.Name = "TS_Quit"
        Me.TS_Quit.Text = "Quit"
        '
        'TS_EnhancedMode
        '
        Me.TS_EnhancedMode.Enabled = False
        Me.TS_EnhancedMode.Image = My.Resources.Resources.Menu_Enhanced
        Me.TS_EnhancedMode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_EnhancedMode.Name = "TS_EnhancedMode"
        Me.TS_EnhancedMode.Text = "Enhanced mode"
        '
        'TS_Undo
        '
        Me.TS_Undo.Enabled = False
        Me.TS_Undo.Image = My.Resources.Resources.Menu_Undo
        Me.TS_Undo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Undo.Name = "TS_Undo"
        Me.TS_Undo.Text = "Undo"
        '
        'TS_Help
        '
        Me.TS_Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Changelog, Me.TS_About})
        Me.TS_Help.Image = My.Resources.Resources.Menu_Info
        Me.TS_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Help.Name = "TS_Help"
        Me.TS_Help.Text = "Information"
        '
        'TS_Changelog
        '
        Me.TS_Changelog.Image = My.Resources.Resources.Menu_Changelog
        Me.TS_Changelog.Name = "TS_Changelog"
        Me.TS_Changelog.Text = "Changelog"
        '
        'TS_About
        '
        Me.TS_About.Image = My.Resources.Resources.Menu_Info
        Me.TS_About.Name = "TS_About"
        Me.TS_About.Text = "About"
        '
        'GroupBox_Spielstand
        '
        Me.GroupBox_Spielstand.Controls.Add(Me.DataGrid_general)
        Me.GroupBox_Spielstand.Controls.Add(Me.PictureBox_Info)
        Me.GroupBox_Spielstand.ForeColor = System.Drawing.Color.White
        Me.GroupBox_Spielstand.Location = New System.Drawing.Point(12, 35)
        Me.GroupBox_Spielstand.Name = "GroupBox_Spielstand"
        Me.GroupBox_Spielstand.Size = New System.Drawing.Size(430, 560)
        Me.GroupBox_Spielstand.TabIndex = 1
        Me.GroupBox_Spielstand.TabStop = False
        Me.GroupBox_Spielstand.Text = "Savegame details"
        '
        'DataGrid_general
        '
        Me.DataGrid_general.AllowUserToAddRows = False
        Me.DataGrid_general.AllowUserToDeleteRows = False
        Me.DataGrid_general.AllowUserToResizeRows = False
        Me.DataGrid_general.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DataGrid_general.ColumnHeadersVisible = False
        Me.DataGrid_general.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1})
        Me.DataGrid_general.Location = New System.Drawing.Point(6, 20)
        Me.DataGrid_general.MultiSelect = False
        Me.DataGrid_general.Name = "DataGrid_general"
        Me.DataGrid_general.ReadOnly = True
        Me.DataGrid_general.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGrid_general.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGrid_general.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGrid_general.Size = New System.Drawing.Size(418, 92)
        Me.DataGrid_general.TabIndex = 0
        Me.DataGrid_general.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.HeaderText = "Current"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PictureBox_Info
        '
        Me.PictureBox_Info.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_Info.Location = New System.Drawing.Point(6, 120)
        Me.PictureBox_Info.Name = "PictureBox_Info"
        Me.PictureBox_Info.Size = New System.Drawing.Size(418, 432)
        Me.PictureBox_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_Info.TabIndex = 1
        Me.PictureBox_Info.TabStop = False
        '
        'GroupBox_Modifications
        '
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_Option_Geld)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_Option_Schwierigkeit)
        Me.GroupBox_Modifications.Controls.Add(Me.Checkbox_option_IronmanStatus_wechseln)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_Option_Warnung_vom_Rat_zurücksetzen)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_Option_Forschung_beschleunigen)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_Option_SpeedUpNextProduction)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_Option_TransfersUndEinkäufebeschleunigen)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_Option_GebäudeFertigstellen)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_Option_SetClock)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_Option_SoldatenHeilen)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_Option_Soldaten_trainieren)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_Option_HealBleeding)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_Option_KillAllAliens)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_Option_ShowAllAliens)
        Me.GroupBox_Modifications.Controls.Add(Me.CustomUpDown_Option_Geld)
        Me.GroupBox_Modifications.Controls.Add(Me.CustomUpDown_Option_Schwierigkeit)
        Me.GroupBox_Modifications.Controls.Add(Me.CustomUpDown_Option_Soldaten_trainieren)
        Me.GroupBox_Modifications.Controls.Add(Me.Label_beta)
        Me.GroupBox_Modifications.Controls.Add(Me.Label_BattlegameCheats)
        Me.GroupBox_Modifications.Controls.Add(Me.Label_KillAliensNoRecovery)
        Me.GroupBox_Modifications.Controls.Add(Me.Button_cheaten)
        Me.GroupBox_Modifications.ForeColor = System.Drawing.Color.White
        Me.GroupBox_Modifications.Location = New System.Drawing.Point(452, 35)
        Me.GroupBox_Modifications.Name = "GroupBox_Modifications"
        Me.GroupBox_Modifications.Size = New System.Drawing.Size(480, 560)
        Me.GroupBox_Modifications.TabIndex = 2
        Me.GroupBox_Modifications.TabStop = False
        Me.GroupBox_Modifications.Text = "Modifications"
        '
        'CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen
        '
        Me.CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen.AutoSize = True
        Me.CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen.Location = New System.Drawing.Point(10, 22)
        Me.CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen.Name = "CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen"
        Me.CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen.TabIndex = 0
        Me.CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen.Text = "Repair and refuel crafts, reload craftweapons"
        Me.CheckBox_Option_Flugzeuge_reparieren_betanken_bewaffnen.UseVisualStyleBackColor = True
        '
        'CheckBox_Option_Geld
        '
        Me.CheckBox_Option_Geld.AutoSize = True
        Me.CheckBox_Option_Geld.Location = New System.Drawing.Point(10, 50)
        Me.CheckBox_Option_Geld.Name = "CheckBox_Option_Geld"
        Me.CheckBox_Option_Geld.TabIndex = 1
        Me.CheckBox_Option_Geld.Text = "Funds:"
        Me.CheckBox_Option_Geld.UseVisualStyleBackColor = True
        '
        'CheckBox_Option_Schwierigkeit
        '
        Me.CheckBox_Option_Schwierigkeit.AutoSize = True
        Me.CheckBox_Option_Schwierigkeit.Location = New System.Drawing.Point(10, 78)
        Me.CheckBox_Option_Schwierigkeit.Name = "CheckBox_Option_Schwierigkeit"
        Me.CheckBox_Option_Schwierigkeit.TabIndex = 2
        Me.CheckBox_Option_Schwierigkeit.Text = "Difficulty level:"
        Me.CheckBox_Option_Schwierigkeit.UseVisualStyleBackColor = True
        '
        'Checkbox_option_IronmanStatus_wechseln
        '
        Me.Checkbox_option_IronmanStatus_wechseln.AutoSize = True
        Me.Checkbox_option_IronmanStatus_wechseln.Location = New System.Drawing.Point(10, 106)
        Me.Checkbox_option_IronmanStatus_wechseln.Name = "Checkbox_option_IronmanStatus_wechseln"
        Me.Checkbox_option_IronmanStatus_wechseln.TabIndex = 3
        Me.Checkbox_option_IronmanStatus_wechseln.Text = "Switch IRONMAN"
        Me.Checkbox_option_IronmanStatus_wechseln.UseVisualStyleBackColor = True
        '
        'CheckBox_Option_Warnung_vom_Rat_zurücksetzen
        '
        Me.CheckBox_Option_Warnung_vom_Rat_zurücksetzen.AutoSize = True
        Me.CheckBox_Option_Warnung_vom_Rat_zurücksetzen.Location = New System.Drawing.Point(10, 134)
        Me.CheckBox_Option_Warnung_vom_Rat_zurücksetzen.Name = "CheckBox_Option_Warnung_vom_Rat_zurücksetzen"
        Me.CheckBox_Option_Warnung_vom_Rat_zurücksetzen.TabIndex = 4
        Me.CheckBox_Option_Warnung_vom_Rat_zurücksetzen.Text = "Remove warning from the council of funding nations"
        Me.CheckBox_Option_Warnung_vom_Rat_zurücksetzen.UseVisualStyleBackColor = True
        '
        'CheckBox_Option_Forschung_beschleunigen
        '
        Me.CheckBox_Option_Forschung_beschleunigen.AutoSize = True
        Me.CheckBox_Option_Forschung_beschleunigen.Location = New System.Drawing.Point(10, 162)
        Me.CheckBox_Option_Forschung_beschleunigen.Name = "CheckBox_Option_Forschung_beschleunigen"
        Me.CheckBox_Option_Forschung_beschleunigen.TabIndex = 5
        Me.CheckBox_Option_Forschung_beschleunigen.Text = "Speed up researches"
        Me.CheckBox_Option_Forschung_beschleunigen.UseVisualStyleBackColor = True
        '
        'CheckBox_Option_SpeedUpNextProduction
        '
        Me.CheckBox_Option_SpeedUpNextProduction.AutoSize = True
        Me.CheckBox_Option_SpeedUpNextProduction.Location = New System.Drawing.Point(10, 190)
        Me.CheckBox_Option_SpeedUpNextProduction.Name = "CheckBox_Option_SpeedUpNextProduction"
        Me.CheckBox_Option_SpeedUpNextProduction.TabIndex = 6
        Me.CheckBox_Option_SpeedUpNextProduction.Text = "Speed up (next) production"
        Me.CheckBox_Option_SpeedUpNextProduction.UseVisualStyleBackColor = True
        '
        'CheckBox_Option_TransfersUndEinkäufebeschleunigen
        '
        Me.CheckBox_Option_TransfersUndEinkäufebeschleunigen.AutoSize = True
        Me.CheckBox_Option_TransfersUndEinkäufebeschleunigen.Location = New System.Drawing.Point(10, 218)
        Me.CheckBox_Option_TransfersUndEinkäufebeschleunigen.Name = "CheckBox_Option_TransfersUndEinkäufebeschleunigen"
        Me.CheckBox_Option_TransfersUndEinkäufebeschleunigen.TabIndex = 7
        Me.CheckBox_Option_TransfersUndEinkäufebeschleunigen.Text = "Speed up transfers and purchases"
        Me.CheckBox_Option_TransfersUndEinkäufebeschleunigen.UseVisualStyleBackColor = True
        '
        'CheckBox_Option_GebäudeFertigstellen
        '
        Me.CheckBox_Option_GebäudeFertigstellen.AutoSize = True
        Me.CheckBox_Option_GebäudeFertigstellen.Location = New System.Drawing.Point(10, 246)
        Me.CheckBox_Option_GebäudeFertigstellen.Name = "CheckBox_Option_GebäudeFertigstellen"
        Me.CheckBox_Option_GebäudeFertigstellen.TabIndex = 8
        Me.CheckBox_Option_GebäudeFertigstellen.Text = "Finish buildings"
        Me.CheckBox_Option_GebäudeFertigstellen.UseVisualStyleBackColor = True
        '
        'CheckBox_Option_SetClock
        '
        Me.CheckBox_Option_SetClock.AutoSize = True
        Me.CheckBox_Option_SetClock.Location = New System.Drawing.Point(10, 274)
        Me.CheckBox_Option_SetClock.Name = "CheckBox_Option_SetClock"
        Me.CheckBox_Option_SetClock.TabIndex = 9
        Me.CheckBox_Option_SetClock.Text = "Set clock To 23:30"
        Me.CheckBox_Option_SetClock.UseVisualStyleBackColor = True
        '
        'CheckBox_Option_SoldatenHeilen
        '
        Me.CheckBox_Option_SoldatenHeilen.AutoSize = True
        Me.CheckBox_Option_SoldatenHeilen.Location = New System.Drawing.Point(10, 302)
        Me.CheckBox_Option_SoldatenHeilen.Name = "CheckBox_Option_SoldatenHeilen"
        Me.CheckBox_Option_SoldatenHeilen.TabIndex = 10
        Me.CheckBox_Option_SoldatenHeilen.Text = "Heal wounded soldiers"
        Me.CheckBox_Option_SoldatenHeilen.UseVisualStyleBackColor = True
        '
        'CheckBox_Option_Soldaten_trainieren
        '
        Me.CheckBox_Option_Soldaten_trainieren.AutoSize = True
        Me.CheckBox_Option_Soldaten_trainieren.Location = New System.Drawing.Point(10, 330)
        Me.CheckBox_Option_Soldaten_trainieren.Name = "CheckBox_Option_Soldaten_trainieren"
        Me.CheckBox_Option_Soldaten_trainieren.TabIndex = 11
        Me.CheckBox_Option_Soldaten_trainieren.Text = "Set all soldierstats to"
        Me.CheckBox_Option_Soldaten_trainieren.UseVisualStyleBackColor = True
        '
        'Label_BattlegameCheats
        '
        Me.Label_BattlegameCheats.AutoSize = True
        Me.Label_BattlegameCheats.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_BattlegameCheats.Location = New System.Drawing.Point(6, 364)
        Me.Label_BattlegameCheats.Name = "Label_BattlegameCheats"
        Me.Label_BattlegameCheats.Text = "Battlegame-cheats"
        '
        'CheckBox_Option_HealBleeding
        '
        Me.CheckBox_Option_HealBleeding.AutoSize = True
        Me.CheckBox_Option_HealBleeding.Enabled = False
        Me.CheckBox_Option_HealBleeding.Location = New System.Drawing.Point(10, 384)
        Me.CheckBox_Option_HealBleeding.Name = "CheckBox_Option_HealBleeding"
        Me.CheckBox_Option_HealBleeding.TabIndex = 12
        Me.CheckBox_Option_HealBleeding.Text = "Heal bleeding wounds"
        Me.CheckBox_Option_HealBleeding.UseVisualStyleBackColor = True
        '
        'CheckBox_Option_KillAllAliens
        '
        Me.CheckBox_Option_KillAllAliens.AutoSize = True
        Me.CheckBox_Option_KillAllAliens.Enabled = False
        Me.CheckBox_Option_KillAllAliens.Location = New System.Drawing.Point(10, 412)
        Me.CheckBox_Option_KillAllAliens.Name = "CheckBox_Option_KillAllAliens"
        Me.CheckBox_Option_KillAllAliens.TabIndex = 13
        Me.CheckBox_Option_KillAllAliens.Text = "Kill all aliens"
        Me.CheckBox_Option_KillAllAliens.UseVisualStyleBackColor = True
        '
        'CheckBox_Option_ShowAllAliens
        '
        Me.CheckBox_Option_ShowAllAliens.AutoSize = True
        Me.CheckBox_Option_ShowAllAliens.Enabled = False
        Me.CheckBox_Option_ShowAllAliens.Location = New System.Drawing.Point(10, 440)
        Me.CheckBox_Option_ShowAllAliens.Name = "CheckBox_Option_ShowAllAliens"
        Me.CheckBox_Option_ShowAllAliens.TabIndex = 14
        Me.CheckBox_Option_ShowAllAliens.Text = "Show all Aliens on map"
        Me.CheckBox_Option_ShowAllAliens.UseVisualStyleBackColor = True
        '
        'CustomUpDown_Option_Geld
        '
        Me.CustomUpDown_Option_Geld.Location = New System.Drawing.Point(360, 48)
        Me.CustomUpDown_Option_Geld.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.CustomUpDown_Option_Geld.MouseWheelIncrement = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.CustomUpDown_Option_Geld.Name = "CustomUpDown_Option_Geld"
        Me.CustomUpDown_Option_Geld.RightclickIncrement = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.CustomUpDown_Option_Geld.Size = New System.Drawing.Size(99, 22)
        Me.CustomUpDown_Option_Geld.TabIndex = 15
        Me.CustomUpDown_Option_Geld.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDown_Option_Geld.ThousandsSeparator = True
        Me.CustomUpDown_Option_Geld.Value = New Decimal(New Integer() {1000000, 0, 0, 0})
        '
        'CustomUpDown_Option_Schwierigkeit
        '
        Me.CustomUpDown_Option_Schwierigkeit.Location = New System.Drawing.Point(360, 76)
        Me.CustomUpDown_Option_Schwierigkeit.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.CustomUpDown_Option_Schwierigkeit.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.CustomUpDown_Option_Schwierigkeit.MouseWheelIncrement = New Decimal(New Integer() {1, 0, 0, 0})
        Me.CustomUpDown_Option_Schwierigkeit.Name = "CustomUpDown_Option_Schwierigkeit"
        Me.CustomUpDown_Option_Schwierigkeit.RightclickIncrement = New Decimal(New Integer() {1, 0, 0, 0})
        Me.CustomUpDown_Option_Schwierigkeit.Size = New System.Drawing.Size(99, 22)
        Me.CustomUpDown_Option_Schwierigkeit.TabIndex = 16
        Me.CustomUpDown_Option_Schwierigkeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDown_Option_Schwierigkeit.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CustomUpDown_Option_Soldaten_trainieren
        '
        Me.CustomUpDown_Option_Soldaten_trainieren.Location = New System.Drawing.Point(360, 328)
        Me.CustomUpDown_Option_Soldaten_trainieren.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.CustomUpDown_Option_Soldaten_trainieren.MouseWheelIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDown_Option_Soldaten_trainieren.Name = "CustomUpDown_Option_Soldaten_trainieren"
        Me.CustomUpDown_Option_Soldaten_trainieren.RightclickIncrement = New Decimal(New Integer() {50, 0, 0, 0})
        Me.CustomUpDown_Option_Soldaten_trainieren.Size = New System.Drawing.Size(99, 22)
        Me.CustomUpDown_Option_Soldaten_trainieren.TabIndex = 17
        Me.CustomUpDown_Option_Soldaten_trainieren.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDown_Option_Soldaten_trainieren.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label_beta
        '
        Me.Label_beta.AutoSize = True
        Me.Label_beta.ForeColor = System.Drawing.Color.Red
        Me.Label_beta.Location = New System.Drawing.Point(300, 18)
        Me.Label_beta.Name = "Label_beta"
        Me.Label_beta.Text = "beta"
        '
        'Label_KillAliensNoRecovery
        '
        Me.Label_KillAliensNoRecovery.AutoSize = True
        Me.Label_KillAliensNoRecovery.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KillAliensNoRecovery.Location = New System.Drawing.Point(120, 415)
        Me.Label_KillAliensNoRecovery.Name = "Label_KillAliensNoRecovery"
        Me.Label_KillAliensNoRecovery.Text = "(Neither corpse nor items of the aliens killed in this way will be recovered!)"
        '
        'Button_cheaten
        '
        Me.Button_cheaten.Enabled = False
        Me.Button_cheaten.ForeColor = System.Drawing.Color.Black
        Me.Button_cheaten.Location = New System.Drawing.Point(10, 478)
        Me.Button_cheaten.Name = "Button_cheaten"
        Me.Button_cheaten.Size = New System.Drawing.Size(460, 30)
        Me.Button_cheaten.TabIndex = 18
        Me.Button_cheaten.Text = "Apply"
        Me.Button_cheaten.UseVisualStyleBackColor = True
        '
        'Panel_Ausblenden
        '
        Me.Panel_Ausblenden.Controls.Add(Me.Label_Ausblenden)
        Me.Panel_Ausblenden.Location = New System.Drawing.Point(0, 25)
        Me.Panel_Ausblenden.Name = "Panel_Ausblenden"
        Me.Panel_Ausblenden.Size = New System.Drawing.Size(944, 580)
        Me.Panel_Ausblenden.TabIndex = 3
        Me.Panel_Ausblenden.Visible = False
        '
        'Label_Ausblenden
        '
        Me.Label_Ausblenden.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_Ausblenden.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Ausblenden.ForeColor = System.Drawing.Color.White
        Me.Label_Ausblenden.Name = "Label_Ausblenden"
        Me.Label_Ausblenden.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Savegame (*.sav)|*.sav"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(944, 605)
        Me.Controls.Add(Me.Panel_Ausblenden)
        Me.Controls.Add(Me.GroupBox_Modifications)
        Me.Controls.Add(Me.GroupBox_Spielstand)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = My.Resources.Resources.Icon_16
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OPENXCOM - Trainer"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox_Spielstand.ResumeLayout(False)
        CType(Me.DataGrid_general, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Modifications.ResumeLayout(False)
        Me.GroupBox_Modifications.PerformLayout()
        CType(Me.CustomUpDown_Option_Geld, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDown_Option_Schwierigkeit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDown_Option_Soldaten_trainieren, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Ausblenden.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomUpDown_Option_Geld As OPENXCOM_Trainer.CustomUpDown
    Friend WithEvents CustomUpDown_Option_Schwierigkeit As OPENXCOM_Trainer.CustomUpDown
    Friend WithEvents CustomUpDown_Option_Soldaten_trainieren As OPENXCOM_Trainer.CustomUpDown
    Friend WithEvents Label_Ausblenden As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
