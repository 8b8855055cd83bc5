Partial Class Enhanced
    Inherits System.Windows.Forms.Form

    'NOTE: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Enhanced))
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.TabControlBasisAuflistung = New System.Windows.Forms.TabControl()
        Me.TabPage_general = New System.Windows.Forms.TabPage()
        Me.PictureBox_Info = New System.Windows.Forms.PictureBox()
        Me.GroupBox_Modifications = New System.Windows.Forms.GroupBox()
        Me.Label_funds = New System.Windows.Forms.Label()
        Me.CustomUpDownGeneralLevelSelect = New OPENXCOM_Trainer.CustomUpDown()
        Me.Label_DifficultyLevel = New System.Windows.Forms.Label()
        Me.CustomUpDownGeneralMoney = New OPENXCOM_Trainer.CustomUpDown()
        Me.Label_Ironman = New System.Windows.Forms.Label()
        Me.CheckBox_General_Option_SetWarning = New System.Windows.Forms.CheckBox()
        Me.CheckBox_General_Option_IronMan = New System.Windows.Forms.CheckBox()
        Me.Label_SetWarning = New System.Windows.Forms.Label()
        Me.Label_Savegame = New System.Windows.Forms.Label()
        Me.DataGrid_general = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage_Soldiers = New System.Windows.Forms.TabPage()
        Me.LabelSoldierCraftName = New System.Windows.Forms.Label()
        Me.LabelSoldierCraft = New System.Windows.Forms.Label()
        Me.LabelSoldierWundheilungDays = New System.Windows.Forms.Label()
        Me.LabelSoldierWundheilung = New System.Windows.Forms.Label()
        Me.LabelSoldierPsiTrainingYesNo = New System.Windows.Forms.Label()
        Me.LabelSoldierPsiTraining = New System.Windows.Forms.Label()
        Me.LabelSoldierAbschüsse = New System.Windows.Forms.Label()
        Me.LabelSoldierMissions = New System.Windows.Forms.Label()
        Me.Label_SoldierPsyonischeFähigkeiten = New System.Windows.Forms.Label()
        Me.Label_SoldierPsyionischeStärke = New System.Windows.Forms.Label()
        Me.Label_SoldierStärke = New System.Windows.Forms.Label()
        Me.Label_SoldierNahkampfgenauigkeit = New System.Windows.Forms.Label()
        Me.Label_SoldierWurfgenauigkeit = New System.Windows.Forms.Label()
        Me.Label_SoldierSchussgenauigkeit = New System.Windows.Forms.Label()
        Me.Label_SoldierReaktion = New System.Windows.Forms.Label()
        Me.Label_SoldierMut = New System.Windows.Forms.Label()
        Me.Label_SoldierGesundheit = New System.Windows.Forms.Label()
        Me.Label_SoldierAusdauer = New System.Windows.Forms.Label()
        Me.Label_SoldierZeiteinheiten = New System.Windows.Forms.Label()
        Me.ComboBoxSoldierArmor = New System.Windows.Forms.ComboBox()
        Me.LabelSoldierArmor = New System.Windows.Forms.Label()
        Me.ComboBoxSoldierLook = New System.Windows.Forms.ComboBox()
        Me.LabelSoldierLook = New System.Windows.Forms.Label()
        Me.ComboBox_SoldierRang = New System.Windows.Forms.ComboBox()
        Me.ComboBox_SoldierGender = New System.Windows.Forms.ComboBox()
        Me.LabelSoldierGender = New System.Windows.Forms.Label()
        Me.LabelSoldierRang = New System.Windows.Forms.Label()
        Me.TextBoxSoldierName = New System.Windows.Forms.TextBox()
        Me.LabelSoldierName = New System.Windows.Forms.Label()
        Me.PictureBox_Soldier = New System.Windows.Forms.PictureBox()
        Me.CustomUpDownSoldierAbschüsse = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDownSoldierMissions = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDownSoldierPsionischeFähigkeiten = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDownSoldierPsionischeStärke = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDownSoldierStärke = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDownSoldierNahkampfgenauigkeit = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDownSoldierWurfgenauigkeit = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDownSoldierSchussgenauigkeit = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDownSoldierReaktion = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDownSoldierMut = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDownSoldierGesundheit = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDownSoldierAusdauer = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDownSoldierZeiteinheiten = New OPENXCOM_Trainer.CustomUpDown()
        Me.TabPage_crafts = New System.Windows.Forms.TabPage()
        Me.LabelCraftStatusStatus = New System.Windows.Forms.Label()
        Me.LabelCraftStatus = New System.Windows.Forms.Label()
        Me.LabelCraftDamage = New System.Windows.Forms.Label()
        Me.CustomUpDownCraftDamage = New OPENXCOM_Trainer.CustomUpDown()
        Me.LabelCraftFuel = New System.Windows.Forms.Label()
        Me.CustomUpDownCraftFuel = New OPENXCOM_Trainer.CustomUpDown()
        Me.LabelCraftAmmo2 = New System.Windows.Forms.Label()
        Me.CustomUpDownCraftAmmo2 = New OPENXCOM_Trainer.CustomUpDown()
        Me.LabelCraftAmmo1 = New System.Windows.Forms.Label()
        Me.CustomUpDownCraftAmmo1 = New OPENXCOM_Trainer.CustomUpDown()
        Me.ComboBoxCraftCraftweapon2 = New System.Windows.Forms.ComboBox()
        Me.LabelCraftCraftweapon2 = New System.Windows.Forms.Label()
        Me.ComboBoxCraftCraftweapon1 = New System.Windows.Forms.ComboBox()
        Me.LabelCraftCraftweapon1 = New System.Windows.Forms.Label()
        Me.TabPage_Research = New System.Windows.Forms.TabPage()
        Me.LabelResearchRESEARCHName = New System.Windows.Forms.Label()
        Me.LabelResearch_CostCost = New System.Windows.Forms.Label()
        Me.LabelResearch_Cost = New System.Windows.Forms.Label()
        Me.LabelResearch_Spent = New System.Windows.Forms.Label()
        Me.LabelResearch_ASSIGNED = New System.Windows.Forms.Label()
        Me.CustomUpDownResearchSpent = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDownResearchAssigend = New OPENXCOM_Trainer.CustomUpDown()
        Me.TabPage_productions = New System.Windows.Forms.TabPage()
        Me.TextBoxProductions_Remaining = New System.Windows.Forms.TextBox()
        Me.LabelProductions_Remaining = New System.Windows.Forms.Label()
        Me.LabelPRODUCTIONNAME = New System.Windows.Forms.Label()
        Me.CheckBoxProductionsSell = New System.Windows.Forms.CheckBox()
        Me.LabelProductions_SELL = New System.Windows.Forms.Label()
        Me.CustomUpDownProductionsAmount = New OPENXCOM_Trainer.CustomUpDown()
        Me.CheckBoxProductionsInfinite = New System.Windows.Forms.CheckBox()
        Me.LabelProductions_INFINITE = New System.Windows.Forms.Label()
        Me.LabelProductions_AMOUNT = New System.Windows.Forms.Label()
        Me.LabelProductions_SPENT = New System.Windows.Forms.Label()
        Me.LabelProductions_ASSIGNED = New System.Windows.Forms.Label()
        Me.CustomUpDownProductionSpent = New OPENXCOM_Trainer.CustomUpDown()
        Me.CustomUpDownProductionAssigned = New OPENXCOM_Trainer.CustomUpDown()
        Me.TabPage_transfers = New System.Windows.Forms.TabPage()
        Me.LabelTransfersDeliveryTime = New System.Windows.Forms.Label()
        Me.CustomUpDownTransfersDeliveryTime = New OPENXCOM_Trainer.CustomUpDown()
        Me.LabelTransfers_Item = New System.Windows.Forms.Label()
        Me.LabelTransfers_Quantity = New System.Windows.Forms.Label()
        Me.CustomUpDown_transfersQuantity = New OPENXCOM_Trainer.CustomUpDown()
        Me.TabPage_items = New System.Windows.Forms.TabPage()
        Me.LabelItems_Item = New System.Windows.Forms.Label()
        Me.LabelItems_Stored = New System.Windows.Forms.Label()
        Me.CustomUpDownItemsStored = New OPENXCOM_Trainer.CustomUpDown()
        Me.TabPage_buildings = New System.Windows.Forms.TabPage()
        Me.Label_Gebäude_Item = New System.Windows.Forms.Label()
        Me.Label_Gebäude_Buildtime = New System.Windows.Forms.Label()
        Me.CustomUpDown_Gebäude_Buildtime = New OPENXCOM_Trainer.CustomUpDown()
        Me.TabPage_Personal = New System.Windows.Forms.TabPage()
        Me.Label_Personal = New System.Windows.Forms.Label()
        Me.CustomUpDown_Personal = New OPENXCOM_Trainer.CustomUpDown()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TS_Menu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TS_Save = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_SaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Quit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TS_Changelog = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Undo = New System.Windows.Forms.ToolStripButton()
        Me.CustomProgressbar1 = New OPENXCOM_Trainer.UI.CustomProgressbar()
        Me.TabControlBasisAuflistung.SuspendLayout()
        Me.TabPage_general.SuspendLayout()
        CType(Me.PictureBox_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Modifications.SuspendLayout()
        CType(Me.CustomUpDownGeneralLevelSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownGeneralMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid_general, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Soldiers.SuspendLayout()
        CType(Me.PictureBox_Soldier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownSoldierAbschüsse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownSoldierMissions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownSoldierPsionischeFähigkeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownSoldierPsionischeStärke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownSoldierStärke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownSoldierNahkampfgenauigkeit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownSoldierWurfgenauigkeit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownSoldierSchussgenauigkeit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownSoldierReaktion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownSoldierMut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownSoldierGesundheit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownSoldierAusdauer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownSoldierZeiteinheiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_crafts.SuspendLayout()
        CType(Me.CustomUpDownCraftDamage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownCraftFuel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownCraftAmmo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownCraftAmmo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Research.SuspendLayout()
        CType(Me.CustomUpDownResearchSpent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownResearchAssigend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_productions.SuspendLayout()
        CType(Me.CustomUpDownProductionsAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownProductionSpent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDownProductionAssigned, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_transfers.SuspendLayout()
        CType(Me.CustomUpDownTransfersDeliveryTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomUpDown_transfersQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_items.SuspendLayout()
        CType(Me.CustomUpDownItemsStored, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_buildings.SuspendLayout()
        CType(Me.CustomUpDown_Gebäude_Buildtime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Personal.SuspendLayout()
        CType(Me.CustomUpDown_Personal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeView1
        '
        Me.TreeView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TreeView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TreeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.ForeColor = System.Drawing.Color.White
        Me.TreeView1.Location = New System.Drawing.Point(22, 70)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(372, 502)
        Me.TreeView1.TabIndex = 30
        Me.TreeView1.Visible = False
        '
        'TabControlBasisAuflistung
        '
        Me.TabControlBasisAuflistung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControlBasisAuflistung.Controls.Add(Me.TabPage_general)
        Me.TabControlBasisAuflistung.Controls.Add(Me.TabPage_Soldiers)
        Me.TabControlBasisAuflistung.Controls.Add(Me.TabPage_crafts)
        Me.TabControlBasisAuflistung.Controls.Add(Me.TabPage_Research)
        Me.TabControlBasisAuflistung.Controls.Add(Me.TabPage_productions)
        Me.TabControlBasisAuflistung.Controls.Add(Me.TabPage_transfers)
        Me.TabControlBasisAuflistung.Controls.Add(Me.TabPage_items)
        Me.TabControlBasisAuflistung.Controls.Add(Me.TabPage_buildings)
        Me.TabControlBasisAuflistung.Controls.Add(Me.TabPage_Personal)
        Me.TabControlBasisAuflistung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlBasisAuflistung.Location = New System.Drawing.Point(390, 70)
        Me.TabControlBasisAuflistung.Name = "TabControlBasisAuflistung"
        Me.TabControlBasisAuflistung.SelectedIndex = 0
        Me.TabControlBasisAuflistung.Size = New System.Drawing.Size(921, 482)
        Me.TabControlBasisAuflistung.TabIndex = 32
        Me.TabControlBasisAuflistung.Visible = False
        '
        'TabPage_general
        '
        Me.TabPage_general.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage_general.Controls.Add(Me.PictureBox_Info)
        Me.TabPage_general.Controls.Add(Me.GroupBox_Modifications)
        Me.TabPage_general.Controls.Add(Me.Label_Savegame)
        Me.TabPage_general.Controls.Add(Me.DataGrid_general)
        Me.TabPage_general.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_general.Name = "TabPage_general"
        Me.TabPage_general.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_general.Size = New System.Drawing.Size(913, 453)
        Me.TabPage_general.TabIndex = 7
        Me.TabPage_general.Text = "Allgemein"
        '
        'PictureBox_Info
        '
        Me.PictureBox_Info.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_Info.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_Info.Location = New System.Drawing.Point(597, 139)
        Me.PictureBox_Info.Name = "PictureBox_Info"
        Me.PictureBox_Info.Size = New System.Drawing.Size(310, 308)
        Me.PictureBox_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_Info.TabIndex = 49
        Me.PictureBox_Info.TabStop = False
        '
        'GroupBox_Modifications
        '
        Me.GroupBox_Modifications.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox_Modifications.Controls.Add(Me.Label_funds)
        Me.GroupBox_Modifications.Controls.Add(Me.CustomUpDownGeneralLevelSelect)
        Me.GroupBox_Modifications.Controls.Add(Me.Label_DifficultyLevel)
        Me.GroupBox_Modifications.Controls.Add(Me.CustomUpDownGeneralMoney)
        Me.GroupBox_Modifications.Controls.Add(Me.Label_Ironman)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_General_Option_SetWarning)
        Me.GroupBox_Modifications.Controls.Add(Me.CheckBox_General_Option_IronMan)
        Me.GroupBox_Modifications.Controls.Add(Me.Label_SetWarning)
        Me.GroupBox_Modifications.ForeColor = System.Drawing.Color.Red
        Me.GroupBox_Modifications.Location = New System.Drawing.Point(6, 132)
        Me.GroupBox_Modifications.Name = "GroupBox_Modifications"
        Me.GroupBox_Modifications.Size = New System.Drawing.Size(585, 315)
        Me.GroupBox_Modifications.TabIndex = 49
        Me.GroupBox_Modifications.TabStop = False
        Me.GroupBox_Modifications.Text = "Modifications"
        '
        'Label_funds
        '
        Me.Label_funds.AutoSize = True
        Me.Label_funds.ForeColor = System.Drawing.Color.White
        Me.Label_funds.Location = New System.Drawing.Point(6, 22)
        Me.Label_funds.Name = "Label_funds"
        Me.Label_funds.Size = New System.Drawing.Size(48, 16)
        Me.Label_funds.TabIndex = 0
        Me.Label_funds.Text = "Funds:"
        '
        'CustomUpDownGeneralLevelSelect
        '
        Me.CustomUpDownGeneralLevelSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CustomUpDownGeneralLevelSelect.Location = New System.Drawing.Point(480, 42)
        Me.CustomUpDownGeneralLevelSelect.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.CustomUpDownGeneralLevelSelect.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.CustomUpDownGeneralLevelSelect.MouseWheelIncrement = New Decimal(New Integer() {5, 0, 0, 0})
        Me.CustomUpDownGeneralLevelSelect.Name = "CustomUpDownGeneralLevelSelect"
        Me.CustomUpDownGeneralLevelSelect.RightclickIncrement = New Decimal(New Integer() {5, 0, 0, 0})
        Me.CustomUpDownGeneralLevelSelect.Size = New System.Drawing.Size(99, 22)
        Me.CustomUpDownGeneralLevelSelect.TabIndex = 48
        Me.CustomUpDownGeneralLevelSelect.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownGeneralLevelSelect.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_DifficultyLevel
        '
        Me.Label_DifficultyLevel.AutoSize = True
        Me.Label_DifficultyLevel.ForeColor = System.Drawing.Color.White
        Me.Label_DifficultyLevel.Location = New System.Drawing.Point(6, 44)
        Me.Label_DifficultyLevel.Name = "Label_DifficultyLevel"
        Me.Label_DifficultyLevel.Size = New System.Drawing.Size(92, 16)
        Me.Label_DifficultyLevel.TabIndex = 40
        Me.Label_DifficultyLevel.Text = "Difficulty level:"
        '
        'CustomUpDownGeneralMoney
        '
        Me.CustomUpDownGeneralMoney.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CustomUpDownGeneralMoney.Increment = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.CustomUpDownGeneralMoney.InterceptArrowKeys = False
        Me.CustomUpDownGeneralMoney.Location = New System.Drawing.Point(480, 20)
        Me.CustomUpDownGeneralMoney.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.CustomUpDownGeneralMoney.MouseWheelIncrement = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.CustomUpDownGeneralMoney.Name = "CustomUpDownGeneralMoney"
        Me.CustomUpDownGeneralMoney.RightclickIncrement = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.CustomUpDownGeneralMoney.Size = New System.Drawing.Size(99, 22)
        Me.CustomUpDownGeneralMoney.TabIndex = 47
        Me.CustomUpDownGeneralMoney.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownGeneralMoney.ThousandsSeparator = True
        Me.CustomUpDownGeneralMoney.Value = New Decimal(New Integer() {50000000, 0, 0, 0})
        '
        'Label_Ironman
        '
        Me.Label_Ironman.AutoSize = True
        Me.Label_Ironman.ForeColor = System.Drawing.Color.White
        Me.Label_Ironman.Location = New System.Drawing.Point(6, 66)
        Me.Label_Ironman.Name = "Label_Ironman"
        Me.Label_Ironman.Size = New System.Drawing.Size(59, 16)
        Me.Label_Ironman.TabIndex = 41
        Me.Label_Ironman.Text = "Ironman:"
        '
        'CheckBox_General_Option_SetWarning
        '
        Me.CheckBox_General_Option_SetWarning.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_General_Option_SetWarning.AutoSize = True
        Me.CheckBox_General_Option_SetWarning.Location = New System.Drawing.Point(564, 88)
        Me.CheckBox_General_Option_SetWarning.Name = "CheckBox_General_Option_SetWarning"
        Me.CheckBox_General_Option_SetWarning.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_General_Option_SetWarning.TabIndex = 46
        Me.CheckBox_General_Option_SetWarning.UseVisualStyleBackColor = True
        '
        'CheckBox_General_Option_IronMan
        '
        Me.CheckBox_General_Option_IronMan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_General_Option_IronMan.AutoSize = True
        Me.CheckBox_General_Option_IronMan.Location = New System.Drawing.Point(564, 68)
        Me.CheckBox_General_Option_IronMan.Name = "CheckBox_General_Option_IronMan"
        Me.CheckBox_General_Option_IronMan.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_General_Option_IronMan.TabIndex = 42
        Me.CheckBox_General_Option_IronMan.UseVisualStyleBackColor = True
        '
        'Label_SetWarning
        '
        Me.Label_SetWarning.AutoSize = True
        Me.Label_SetWarning.ForeColor = System.Drawing.Color.White
        Me.Label_SetWarning.Location = New System.Drawing.Point(6, 88)
        Me.Label_SetWarning.Name = "Label_SetWarning"
        Me.Label_SetWarning.Size = New System.Drawing.Size(84, 16)
        Me.Label_SetWarning.TabIndex = 45
        Me.Label_SetWarning.Text = "Set Warning:"
        '
        'Label_Savegame
        '
        Me.Label_Savegame.AutoSize = True
        Me.Label_Savegame.ForeColor = System.Drawing.Color.Red
        Me.Label_Savegame.Location = New System.Drawing.Point(6, 13)
        Me.Label_Savegame.Name = "Label_Savegame"
        Me.Label_Savegame.Size = New System.Drawing.Size(78, 16)
        Me.Label_Savegame.TabIndex = 44
        Me.Label_Savegame.Text = "Savegame:"
        '
        'DataGrid_general
        '
        Me.DataGrid_general.AllowUserToAddRows = False
        Me.DataGrid_general.AllowUserToDeleteRows = False
        Me.DataGrid_general.AllowUserToResizeRows = False
        Me.DataGrid_general.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid_general.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DataGrid_general.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid_general.ColumnHeadersVisible = False
        Me.DataGrid_general.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGrid_general.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGrid_general.Enabled = False
        Me.DataGrid_general.Location = New System.Drawing.Point(6, 38)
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
        Me.DataGrid_general.ShowCellErrors = False
        Me.DataGrid_general.ShowEditingIcon = False
        Me.DataGrid_general.Size = New System.Drawing.Size(901, 90)
        Me.DataGrid_general.TabIndex = 43
        Me.DataGrid_general.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.HeaderText = "Current"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabPage_Soldiers
        '
        Me.TabPage_Soldiers.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage_Soldiers.Controls.Add(Me.LabelSoldierCraftName)
        Me.TabPage_Soldiers.Controls.Add(Me.LabelSoldierCraft)
        Me.TabPage_Soldiers.Controls.Add(Me.LabelSoldierWundheilungDays)
        Me.TabPage_Soldiers.Controls.Add(Me.LabelSoldierWundheilung)
        Me.TabPage_Soldiers.Controls.Add(Me.LabelSoldierPsiTrainingYesNo)
        Me.TabPage_Soldiers.Controls.Add(Me.LabelSoldierPsiTraining)
        Me.TabPage_Soldiers.Controls.Add(Me.LabelSoldierAbschüsse)
        Me.TabPage_Soldiers.Controls.Add(Me.LabelSoldierMissions)
        Me.TabPage_Soldiers.Controls.Add(Me.Label_SoldierPsyonischeFähigkeiten)
        Me.TabPage_Soldiers.Controls.Add(Me.Label_SoldierPsyionischeStärke)
        Me.TabPage_Soldiers.Controls.Add(Me.Label_SoldierStärke)
        Me.TabPage_Soldiers.Controls.Add(Me.Label_SoldierNahkampfgenauigkeit)
        Me.TabPage_Soldiers.Controls.Add(Me.Label_SoldierWurfgenauigkeit)
        Me.TabPage_Soldiers.Controls.Add(Me.Label_SoldierSchussgenauigkeit)
        Me.TabPage_Soldiers.Controls.Add(Me.Label_SoldierReaktion)
        Me.TabPage_Soldiers.Controls.Add(Me.Label_SoldierMut)
        Me.TabPage_Soldiers.Controls.Add(Me.Label_SoldierGesundheit)
        Me.TabPage_Soldiers.Controls.Add(Me.Label_SoldierAusdauer)
        Me.TabPage_Soldiers.Controls.Add(Me.Label_SoldierZeiteinheiten)
        Me.TabPage_Soldiers.Controls.Add(Me.ComboBoxSoldierArmor)
        Me.TabPage_Soldiers.Controls.Add(Me.LabelSoldierArmor)
        Me.TabPage_Soldiers.Controls.Add(Me.ComboBoxSoldierLook)
        Me.TabPage_Soldiers.Controls.Add(Me.LabelSoldierLook)
        Me.TabPage_Soldiers.Controls.Add(Me.ComboBox_SoldierRang)
        Me.TabPage_Soldiers.Controls.Add(Me.ComboBox_SoldierGender)
        Me.TabPage_Soldiers.Controls.Add(Me.LabelSoldierGender)
        Me.TabPage_Soldiers.Controls.Add(Me.LabelSoldierRang)
        Me.TabPage_Soldiers.Controls.Add(Me.TextBoxSoldierName)
        Me.TabPage_Soldiers.Controls.Add(Me.LabelSoldierName)
        Me.TabPage_Soldiers.Controls.Add(Me.PictureBox_Soldier)
        Me.TabPage_Soldiers.Controls.Add(Me.CustomUpDownSoldierAbschüsse)
        Me.TabPage_Soldiers.Controls.Add(Me.CustomUpDownSoldierMissions)
        Me.TabPage_Soldiers.Controls.Add(Me.CustomUpDownSoldierPsionischeFähigkeiten)
        Me.TabPage_Soldiers.Controls.Add(Me.CustomUpDownSoldierPsionischeStärke)
        Me.TabPage_Soldiers.Controls.Add(Me.CustomUpDownSoldierStärke)
        Me.TabPage_Soldiers.Controls.Add(Me.CustomUpDownSoldierNahkampfgenauigkeit)
        Me.TabPage_Soldiers.Controls.Add(Me.CustomUpDownSoldierWurfgenauigkeit)
        Me.TabPage_Soldiers.Controls.Add(Me.CustomUpDownSoldierSchussgenauigkeit)
        Me.TabPage_Soldiers.Controls.Add(Me.CustomUpDownSoldierReaktion)
        Me.TabPage_Soldiers.Controls.Add(Me.CustomUpDownSoldierMut)
        Me.TabPage_Soldiers.Controls.Add(Me.CustomUpDownSoldierGesundheit)
        Me.TabPage_Soldiers.Controls.Add(Me.CustomUpDownSoldierAusdauer)
        Me.TabPage_Soldiers.Controls.Add(Me.CustomUpDownSoldierZeiteinheiten)
        Me.TabPage_Soldiers.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_Soldiers.Name = "TabPage_Soldiers"
        Me.TabPage_Soldiers.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Soldiers.Size = New System.Drawing.Size(913, 453)
        Me.TabPage_Soldiers.TabIndex = 0
        Me.TabPage_Soldiers.Text = "Soldaten"
        '
        'LabelSoldierCraftName
        '
        Me.LabelSoldierCraftName.ForeColor = System.Drawing.Color.White
        Me.LabelSoldierCraftName.Location = New System.Drawing.Point(587, 127)
        Me.LabelSoldierCraftName.Name = "LabelSoldierCraftName"
        Me.LabelSoldierCraftName.Size = New System.Drawing.Size(174, 16)
        Me.LabelSoldierCraftName.TabIndex = 77
        Me.LabelSoldierCraftName.Text = "Skyranger"
        Me.LabelSoldierCraftName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelSoldierCraft
        '
        Me.LabelSoldierCraft.AutoSize = True
        Me.LabelSoldierCraft.ForeColor = System.Drawing.Color.White
        Me.LabelSoldierCraft.Location = New System.Drawing.Point(454, 127)
        Me.LabelSoldierCraft.Name = "LabelSoldierCraft"
        Me.LabelSoldierCraft.Size = New System.Drawing.Size(38, 16)
        Me.LabelSoldierCraft.TabIndex = 76
        Me.LabelSoldierCraft.Text = "Craft:"
        '
        'LabelSoldierWundheilungDays
        '
        Me.LabelSoldierWundheilungDays.ForeColor = System.Drawing.Color.White
        Me.LabelSoldierWundheilungDays.Location = New System.Drawing.Point(642, 98)
        Me.LabelSoldierWundheilungDays.Name = "LabelSoldierWundheilungDays"
        Me.LabelSoldierWundheilungDays.Size = New System.Drawing.Size(119, 16)
        Me.LabelSoldierWundheilungDays.TabIndex = 75
        Me.LabelSoldierWundheilungDays.Text = "0 Tage"
        Me.LabelSoldierWundheilungDays.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelSoldierWundheilung
        '
        Me.LabelSoldierWundheilung.AutoSize = True
        Me.LabelSoldierWundheilung.ForeColor = System.Drawing.Color.White
        Me.LabelSoldierWundheilung.Location = New System.Drawing.Point(454, 98)
        Me.LabelSoldierWundheilung.Name = "LabelSoldierWundheilung"
        Me.LabelSoldierWundheilung.Size = New System.Drawing.Size(89, 16)
        Me.LabelSoldierWundheilung.TabIndex = 74
        Me.LabelSoldierWundheilung.Text = "Wundheilung:"
        '
        'LabelSoldierPsiTrainingYesNo
        '
        Me.LabelSoldierPsiTrainingYesNo.ForeColor = System.Drawing.Color.White
        Me.LabelSoldierPsiTrainingYesNo.Location = New System.Drawing.Point(642, 69)
        Me.LabelSoldierPsiTrainingYesNo.Name = "LabelSoldierPsiTrainingYesNo"
        Me.LabelSoldierPsiTrainingYesNo.Size = New System.Drawing.Size(119, 16)
        Me.LabelSoldierPsiTrainingYesNo.TabIndex = 73
        Me.LabelSoldierPsiTrainingYesNo.Text = "YES / NO"
        Me.LabelSoldierPsiTrainingYesNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelSoldierPsiTraining
        '
        Me.LabelSoldierPsiTraining.AutoSize = True
        Me.LabelSoldierPsiTraining.ForeColor = System.Drawing.Color.White
        Me.LabelSoldierPsiTraining.Location = New System.Drawing.Point(454, 69)
        Me.LabelSoldierPsiTraining.Name = "LabelSoldierPsiTraining"
        Me.LabelSoldierPsiTraining.Size = New System.Drawing.Size(100, 16)
        Me.LabelSoldierPsiTraining.TabIndex = 72
        Me.LabelSoldierPsiTraining.Text = "Im Psi-Training:"
        '
        'LabelSoldierAbschüsse
        '
        Me.LabelSoldierAbschüsse.AutoSize = True
        Me.LabelSoldierAbschüsse.ForeColor = System.Drawing.Color.White
        Me.LabelSoldierAbschüsse.Location = New System.Drawing.Point(454, 41)
        Me.LabelSoldierAbschüsse.Name = "LabelSoldierAbschüsse"
        Me.LabelSoldierAbschüsse.Size = New System.Drawing.Size(78, 16)
        Me.LabelSoldierAbschüsse.TabIndex = 69
        Me.LabelSoldierAbschüsse.Text = "Abschüsse:"
        '
        'LabelSoldierMissions
        '
        Me.LabelSoldierMissions.AutoSize = True
        Me.LabelSoldierMissions.ForeColor = System.Drawing.Color.White
        Me.LabelSoldierMissions.Location = New System.Drawing.Point(454, 13)
        Me.LabelSoldierMissions.Name = "LabelSoldierMissions"
        Me.LabelSoldierMissions.Size = New System.Drawing.Size(72, 16)
        Me.LabelSoldierMissions.TabIndex = 68
        Me.LabelSoldierMissions.Text = "Missionen:"
        '
        'Label_SoldierPsyonischeFähigkeiten
        '
        Me.Label_SoldierPsyonischeFähigkeiten.AutoSize = True
        Me.Label_SoldierPsyonischeFähigkeiten.ForeColor = System.Drawing.Color.White
        Me.Label_SoldierPsyonischeFähigkeiten.Location = New System.Drawing.Point(6, 426)
        Me.Label_SoldierPsyonischeFähigkeiten.Name = "Label_SoldierPsyonischeFähigkeiten"
        Me.Label_SoldierPsyonischeFähigkeiten.Size = New System.Drawing.Size(147, 16)
        Me.Label_SoldierPsyonischeFähigkeiten.TabIndex = 56
        Me.Label_SoldierPsyonischeFähigkeiten.Text = "Psionische Fähigkeiten"
        '
        'Label_SoldierPsyionischeStärke
        '
        Me.Label_SoldierPsyionischeStärke.AutoSize = True
        Me.Label_SoldierPsyionischeStärke.ForeColor = System.Drawing.Color.White
        Me.Label_SoldierPsyionischeStärke.Location = New System.Drawing.Point(6, 398)
        Me.Label_SoldierPsyionischeStärke.Name = "Label_SoldierPsyionischeStärke"
        Me.Label_SoldierPsyionischeStärke.Size = New System.Drawing.Size(126, 16)
        Me.Label_SoldierPsyionischeStärke.TabIndex = 55
        Me.Label_SoldierPsyionischeStärke.Text = "Psyionische Stärke:"
        '
        'Label_SoldierStärke
        '
        Me.Label_SoldierStärke.AutoSize = True
        Me.Label_SoldierStärke.ForeColor = System.Drawing.Color.White
        Me.Label_SoldierStärke.Location = New System.Drawing.Point(6, 371)
        Me.Label_SoldierStärke.Name = "Label_SoldierStärke"
        Me.Label_SoldierStärke.Size = New System.Drawing.Size(50, 16)
        Me.Label_SoldierStärke.TabIndex = 54
        Me.Label_SoldierStärke.Text = "Stärke:"
        '
        'Label_SoldierNahkampfgenauigkeit
        '
        Me.Label_SoldierNahkampfgenauigkeit.AutoSize = True
        Me.Label_SoldierNahkampfgenauigkeit.ForeColor = System.Drawing.Color.White
        Me.Label_SoldierNahkampfgenauigkeit.Location = New System.Drawing.Point(6, 344)
        Me.Label_SoldierNahkampfgenauigkeit.Name = "Label_SoldierNahkampfgenauigkeit"
        Me.Label_SoldierNahkampfgenauigkeit.Size = New System.Drawing.Size(143, 16)
        Me.Label_SoldierNahkampfgenauigkeit.TabIndex = 53
        Me.Label_SoldierNahkampfgenauigkeit.Text = "Nahkampfgenauigkeit:"
        '
        'Label_SoldierWurfgenauigkeit
        '
        Me.Label_SoldierWurfgenauigkeit.AutoSize = True
        Me.Label_SoldierWurfgenauigkeit.ForeColor = System.Drawing.Color.White
        Me.Label_SoldierWurfgenauigkeit.Location = New System.Drawing.Point(6, 317)
        Me.Label_SoldierWurfgenauigkeit.Name = "Label_SoldierWurfgenauigkeit"
        Me.Label_SoldierWurfgenauigkeit.Size = New System.Drawing.Size(108, 16)
        Me.Label_SoldierWurfgenauigkeit.TabIndex = 52
        Me.Label_SoldierWurfgenauigkeit.Text = "Wurfgenauigkeit:"
        '
        'Label_SoldierSchussgenauigkeit
        '
        Me.Label_SoldierSchussgenauigkeit.AutoSize = True
        Me.Label_SoldierSchussgenauigkeit.ForeColor = System.Drawing.Color.White
        Me.Label_SoldierSchussgenauigkeit.Location = New System.Drawing.Point(6, 290)
        Me.Label_SoldierSchussgenauigkeit.Name = "Label_SoldierSchussgenauigkeit"
        Me.Label_SoldierSchussgenauigkeit.Size = New System.Drawing.Size(125, 16)
        Me.Label_SoldierSchussgenauigkeit.TabIndex = 51
        Me.Label_SoldierSchussgenauigkeit.Text = "Schussgenauigkeit:"
        '
        'Label_SoldierReaktion
        '
        Me.Label_SoldierReaktion.AutoSize = True
        Me.Label_SoldierReaktion.ForeColor = System.Drawing.Color.White
        Me.Label_SoldierReaktion.Location = New System.Drawing.Point(6, 263)
        Me.Label_SoldierReaktion.Name = "Label_SoldierReaktion"
        Me.Label_SoldierReaktion.Size = New System.Drawing.Size(65, 16)
        Me.Label_SoldierReaktion.TabIndex = 50
        Me.Label_SoldierReaktion.Text = "Reaktion:"
        '
        'Label_SoldierMut
        '
        Me.Label_SoldierMut.AutoSize = True
        Me.Label_SoldierMut.ForeColor = System.Drawing.Color.White
        Me.Label_SoldierMut.Location = New System.Drawing.Point(6, 236)
        Me.Label_SoldierMut.Name = "Label_SoldierMut"
        Me.Label_SoldierMut.Size = New System.Drawing.Size(32, 16)
        Me.Label_SoldierMut.TabIndex = 49
        Me.Label_SoldierMut.Text = "Mut:"
        '
        'Label_SoldierGesundheit
        '
        Me.Label_SoldierGesundheit.AutoSize = True
        Me.Label_SoldierGesundheit.ForeColor = System.Drawing.Color.White
        Me.Label_SoldierGesundheit.Location = New System.Drawing.Point(5, 209)
        Me.Label_SoldierGesundheit.Name = "Label_SoldierGesundheit"
        Me.Label_SoldierGesundheit.Size = New System.Drawing.Size(79, 16)
        Me.Label_SoldierGesundheit.TabIndex = 48
        Me.Label_SoldierGesundheit.Text = "Gesundheit:"
        '
        'Label_SoldierAusdauer
        '
        Me.Label_SoldierAusdauer.AutoSize = True
        Me.Label_SoldierAusdauer.ForeColor = System.Drawing.Color.White
        Me.Label_SoldierAusdauer.Location = New System.Drawing.Point(6, 182)
        Me.Label_SoldierAusdauer.Name = "Label_SoldierAusdauer"
        Me.Label_SoldierAusdauer.Size = New System.Drawing.Size(69, 16)
        Me.Label_SoldierAusdauer.TabIndex = 47
        Me.Label_SoldierAusdauer.Text = "Ausdauer:"
        '
        'Label_SoldierZeiteinheiten
        '
        Me.Label_SoldierZeiteinheiten.AutoSize = True
        Me.Label_SoldierZeiteinheiten.ForeColor = System.Drawing.Color.White
        Me.Label_SoldierZeiteinheiten.Location = New System.Drawing.Point(6, 155)
        Me.Label_SoldierZeiteinheiten.Name = "Label_SoldierZeiteinheiten"
        Me.Label_SoldierZeiteinheiten.Size = New System.Drawing.Size(87, 16)
        Me.Label_SoldierZeiteinheiten.TabIndex = 46
        Me.Label_SoldierZeiteinheiten.Text = "Zeiteinheiten:"
        '
        'ComboBoxSoldierArmor
        '
        Me.ComboBoxSoldierArmor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSoldierArmor.FormattingEnabled = True
        Me.ComboBoxSoldierArmor.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.ComboBoxSoldierArmor.Location = New System.Drawing.Point(185, 124)
        Me.ComboBoxSoldierArmor.Name = "ComboBoxSoldierArmor"
        Me.ComboBoxSoldierArmor.Size = New System.Drawing.Size(262, 24)
        Me.ComboBoxSoldierArmor.TabIndex = 45
        '
        'LabelSoldierArmor
        '
        Me.LabelSoldierArmor.AutoSize = True
        Me.LabelSoldierArmor.ForeColor = System.Drawing.Color.White
        Me.LabelSoldierArmor.Location = New System.Drawing.Point(6, 127)
        Me.LabelSoldierArmor.Name = "LabelSoldierArmor"
        Me.LabelSoldierArmor.Size = New System.Drawing.Size(60, 16)
        Me.LabelSoldierArmor.TabIndex = 44
        Me.LabelSoldierArmor.Text = "Rüstung:"
        '
        'ComboBoxSoldierLook
        '
        Me.ComboBoxSoldierLook.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSoldierLook.FormattingEnabled = True
        Me.ComboBoxSoldierLook.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.ComboBoxSoldierLook.Location = New System.Drawing.Point(185, 95)
        Me.ComboBoxSoldierLook.Name = "ComboBoxSoldierLook"
        Me.ComboBoxSoldierLook.Size = New System.Drawing.Size(262, 24)
        Me.ComboBoxSoldierLook.TabIndex = 43
        '
        'LabelSoldierLook
        '
        Me.LabelSoldierLook.AutoSize = True
        Me.LabelSoldierLook.ForeColor = System.Drawing.Color.White
        Me.LabelSoldierLook.Location = New System.Drawing.Point(6, 98)
        Me.LabelSoldierLook.Name = "LabelSoldierLook"
        Me.LabelSoldierLook.Size = New System.Drawing.Size(71, 16)
        Me.LabelSoldierLook.TabIndex = 42
        Me.LabelSoldierLook.Text = "Aussehen:"
        '
        'ComboBox_SoldierRang
        '
        Me.ComboBox_SoldierRang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_SoldierRang.FormattingEnabled = True
        Me.ComboBox_SoldierRang.Location = New System.Drawing.Point(185, 37)
        Me.ComboBox_SoldierRang.Name = "ComboBox_SoldierRang"
        Me.ComboBox_SoldierRang.Size = New System.Drawing.Size(262, 24)
        Me.ComboBox_SoldierRang.TabIndex = 41
        '
        'ComboBox_SoldierGender
        '
        Me.ComboBox_SoldierGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_SoldierGender.FormattingEnabled = True
        Me.ComboBox_SoldierGender.Location = New System.Drawing.Point(185, 66)
        Me.ComboBox_SoldierGender.Name = "ComboBox_SoldierGender"
        Me.ComboBox_SoldierGender.Size = New System.Drawing.Size(262, 24)
        Me.ComboBox_SoldierGender.TabIndex = 40
        '
        'LabelSoldierGender
        '
        Me.LabelSoldierGender.AutoSize = True
        Me.LabelSoldierGender.ForeColor = System.Drawing.Color.White
        Me.LabelSoldierGender.Location = New System.Drawing.Point(6, 69)
        Me.LabelSoldierGender.Name = "LabelSoldierGender"
        Me.LabelSoldierGender.Size = New System.Drawing.Size(78, 16)
        Me.LabelSoldierGender.TabIndex = 39
        Me.LabelSoldierGender.Text = "Geschlecht:"
        '
        'LabelSoldierRang
        '
        Me.LabelSoldierRang.AutoSize = True
        Me.LabelSoldierRang.ForeColor = System.Drawing.Color.White
        Me.LabelSoldierRang.Location = New System.Drawing.Point(6, 41)
        Me.LabelSoldierRang.Name = "LabelSoldierRang"
        Me.LabelSoldierRang.Size = New System.Drawing.Size(44, 16)
        Me.LabelSoldierRang.TabIndex = 36
        Me.LabelSoldierRang.Text = "Rang:"
        '
        'TextBoxSoldierName
        '
        Me.TextBoxSoldierName.Location = New System.Drawing.Point(184, 10)
        Me.TextBoxSoldierName.MaxLength = 30
        Me.TextBoxSoldierName.Name = "TextBoxSoldierName"
        Me.TextBoxSoldierName.Size = New System.Drawing.Size(264, 22)
        Me.TextBoxSoldierName.TabIndex = 35
        '
        'LabelSoldierName
        '
        Me.LabelSoldierName.AutoSize = True
        Me.LabelSoldierName.ForeColor = System.Drawing.Color.White
        Me.LabelSoldierName.Location = New System.Drawing.Point(6, 13)
        Me.LabelSoldierName.Name = "LabelSoldierName"
        Me.LabelSoldierName.Size = New System.Drawing.Size(48, 16)
        Me.LabelSoldierName.TabIndex = 34
        Me.LabelSoldierName.Text = "Name:"
        '
        'PictureBox_Soldier
        '
        Me.PictureBox_Soldier.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox_Soldier.Location = New System.Drawing.Point(767, 10)
        Me.PictureBox_Soldier.Name = "PictureBox_Soldier"
        Me.PictureBox_Soldier.Size = New System.Drawing.Size(140, 214)
        Me.PictureBox_Soldier.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_Soldier.TabIndex = 33
        Me.PictureBox_Soldier.TabStop = False
        '
        'CustomUpDownSoldierAbschüsse
        '
        Me.CustomUpDownSoldierAbschüsse.Location = New System.Drawing.Point(705, 38)
        Me.CustomUpDownSoldierAbschüsse.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownSoldierAbschüsse.MouseWheelIncrement = New Decimal(New Integer() {5, 0, 0, 0})
        Me.CustomUpDownSoldierAbschüsse.Name = "CustomUpDownSoldierAbschüsse"
        Me.CustomUpDownSoldierAbschüsse.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownSoldierAbschüsse.Size = New System.Drawing.Size(56, 22)
        Me.CustomUpDownSoldierAbschüsse.TabIndex = 71
        Me.CustomUpDownSoldierAbschüsse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownSoldierAbschüsse.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CustomUpDownSoldierMissions
        '
        Me.CustomUpDownSoldierMissions.Location = New System.Drawing.Point(705, 11)
        Me.CustomUpDownSoldierMissions.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownSoldierMissions.MouseWheelIncrement = New Decimal(New Integer() {5, 0, 0, 0})
        Me.CustomUpDownSoldierMissions.Name = "CustomUpDownSoldierMissions"
        Me.CustomUpDownSoldierMissions.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownSoldierMissions.Size = New System.Drawing.Size(56, 22)
        Me.CustomUpDownSoldierMissions.TabIndex = 70
        Me.CustomUpDownSoldierMissions.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownSoldierMissions.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CustomUpDownSoldierPsionischeFähigkeiten
        '
        Me.CustomUpDownSoldierPsionischeFähigkeiten.Location = New System.Drawing.Point(375, 424)
        Me.CustomUpDownSoldierPsionischeFähigkeiten.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownSoldierPsionischeFähigkeiten.MouseWheelIncrement = New Decimal(New Integer() {15, 0, 0, 0})
        Me.CustomUpDownSoldierPsionischeFähigkeiten.Name = "CustomUpDownSoldierPsionischeFähigkeiten"
        Me.CustomUpDownSoldierPsionischeFähigkeiten.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownSoldierPsionischeFähigkeiten.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownSoldierPsionischeFähigkeiten.TabIndex = 67
        Me.CustomUpDownSoldierPsionischeFähigkeiten.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownSoldierPsionischeFähigkeiten.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CustomUpDownSoldierPsionischeStärke
        '
        Me.CustomUpDownSoldierPsionischeStärke.Location = New System.Drawing.Point(375, 396)
        Me.CustomUpDownSoldierPsionischeStärke.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownSoldierPsionischeStärke.MouseWheelIncrement = New Decimal(New Integer() {15, 0, 0, 0})
        Me.CustomUpDownSoldierPsionischeStärke.Name = "CustomUpDownSoldierPsionischeStärke"
        Me.CustomUpDownSoldierPsionischeStärke.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownSoldierPsionischeStärke.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownSoldierPsionischeStärke.TabIndex = 66
        Me.CustomUpDownSoldierPsionischeStärke.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownSoldierPsionischeStärke.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CustomUpDownSoldierStärke
        '
        Me.CustomUpDownSoldierStärke.Location = New System.Drawing.Point(375, 369)
        Me.CustomUpDownSoldierStärke.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownSoldierStärke.MouseWheelIncrement = New Decimal(New Integer() {15, 0, 0, 0})
        Me.CustomUpDownSoldierStärke.Name = "CustomUpDownSoldierStärke"
        Me.CustomUpDownSoldierStärke.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownSoldierStärke.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownSoldierStärke.TabIndex = 65
        Me.CustomUpDownSoldierStärke.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownSoldierStärke.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CustomUpDownSoldierNahkampfgenauigkeit
        '
        Me.CustomUpDownSoldierNahkampfgenauigkeit.Location = New System.Drawing.Point(375, 342)
        Me.CustomUpDownSoldierNahkampfgenauigkeit.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownSoldierNahkampfgenauigkeit.MouseWheelIncrement = New Decimal(New Integer() {15, 0, 0, 0})
        Me.CustomUpDownSoldierNahkampfgenauigkeit.Name = "CustomUpDownSoldierNahkampfgenauigkeit"
        Me.CustomUpDownSoldierNahkampfgenauigkeit.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownSoldierNahkampfgenauigkeit.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownSoldierNahkampfgenauigkeit.TabIndex = 64
        Me.CustomUpDownSoldierNahkampfgenauigkeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownSoldierNahkampfgenauigkeit.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CustomUpDownSoldierWurfgenauigkeit
        '
        Me.CustomUpDownSoldierWurfgenauigkeit.Location = New System.Drawing.Point(375, 315)
        Me.CustomUpDownSoldierWurfgenauigkeit.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownSoldierWurfgenauigkeit.MouseWheelIncrement = New Decimal(New Integer() {15, 0, 0, 0})
        Me.CustomUpDownSoldierWurfgenauigkeit.Name = "CustomUpDownSoldierWurfgenauigkeit"
        Me.CustomUpDownSoldierWurfgenauigkeit.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownSoldierWurfgenauigkeit.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownSoldierWurfgenauigkeit.TabIndex = 63
        Me.CustomUpDownSoldierWurfgenauigkeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownSoldierWurfgenauigkeit.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CustomUpDownSoldierSchussgenauigkeit
        '
        Me.CustomUpDownSoldierSchussgenauigkeit.Location = New System.Drawing.Point(375, 288)
        Me.CustomUpDownSoldierSchussgenauigkeit.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownSoldierSchussgenauigkeit.MouseWheelIncrement = New Decimal(New Integer() {15, 0, 0, 0})
        Me.CustomUpDownSoldierSchussgenauigkeit.Name = "CustomUpDownSoldierSchussgenauigkeit"
        Me.CustomUpDownSoldierSchussgenauigkeit.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownSoldierSchussgenauigkeit.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownSoldierSchussgenauigkeit.TabIndex = 62
        Me.CustomUpDownSoldierSchussgenauigkeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownSoldierSchussgenauigkeit.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CustomUpDownSoldierReaktion
        '
        Me.CustomUpDownSoldierReaktion.Location = New System.Drawing.Point(375, 261)
        Me.CustomUpDownSoldierReaktion.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownSoldierReaktion.MouseWheelIncrement = New Decimal(New Integer() {15, 0, 0, 0})
        Me.CustomUpDownSoldierReaktion.Name = "CustomUpDownSoldierReaktion"
        Me.CustomUpDownSoldierReaktion.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownSoldierReaktion.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownSoldierReaktion.TabIndex = 61
        Me.CustomUpDownSoldierReaktion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownSoldierReaktion.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CustomUpDownSoldierMut
        '
        Me.CustomUpDownSoldierMut.Location = New System.Drawing.Point(375, 234)
        Me.CustomUpDownSoldierMut.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownSoldierMut.MouseWheelIncrement = New Decimal(New Integer() {15, 0, 0, 0})
        Me.CustomUpDownSoldierMut.Name = "CustomUpDownSoldierMut"
        Me.CustomUpDownSoldierMut.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownSoldierMut.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownSoldierMut.TabIndex = 60
        Me.CustomUpDownSoldierMut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownSoldierMut.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CustomUpDownSoldierGesundheit
        '
        Me.CustomUpDownSoldierGesundheit.Location = New System.Drawing.Point(375, 207)
        Me.CustomUpDownSoldierGesundheit.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownSoldierGesundheit.MouseWheelIncrement = New Decimal(New Integer() {15, 0, 0, 0})
        Me.CustomUpDownSoldierGesundheit.Name = "CustomUpDownSoldierGesundheit"
        Me.CustomUpDownSoldierGesundheit.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownSoldierGesundheit.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownSoldierGesundheit.TabIndex = 59
        Me.CustomUpDownSoldierGesundheit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownSoldierGesundheit.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CustomUpDownSoldierAusdauer
        '
        Me.CustomUpDownSoldierAusdauer.Location = New System.Drawing.Point(375, 180)
        Me.CustomUpDownSoldierAusdauer.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownSoldierAusdauer.MouseWheelIncrement = New Decimal(New Integer() {15, 0, 0, 0})
        Me.CustomUpDownSoldierAusdauer.Name = "CustomUpDownSoldierAusdauer"
        Me.CustomUpDownSoldierAusdauer.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownSoldierAusdauer.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownSoldierAusdauer.TabIndex = 58
        Me.CustomUpDownSoldierAusdauer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownSoldierAusdauer.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CustomUpDownSoldierZeiteinheiten
        '
        Me.CustomUpDownSoldierZeiteinheiten.Location = New System.Drawing.Point(375, 153)
        Me.CustomUpDownSoldierZeiteinheiten.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownSoldierZeiteinheiten.MouseWheelIncrement = New Decimal(New Integer() {15, 0, 0, 0})
        Me.CustomUpDownSoldierZeiteinheiten.Name = "CustomUpDownSoldierZeiteinheiten"
        Me.CustomUpDownSoldierZeiteinheiten.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownSoldierZeiteinheiten.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownSoldierZeiteinheiten.TabIndex = 57
        Me.CustomUpDownSoldierZeiteinheiten.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownSoldierZeiteinheiten.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'TabPage_crafts
        '
        Me.TabPage_crafts.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage_crafts.Controls.Add(Me.LabelCraftStatusStatus)
        Me.TabPage_crafts.Controls.Add(Me.LabelCraftStatus)
        Me.TabPage_crafts.Controls.Add(Me.LabelCraftDamage)
        Me.TabPage_crafts.Controls.Add(Me.CustomUpDownCraftDamage)
        Me.TabPage_crafts.Controls.Add(Me.LabelCraftFuel)
        Me.TabPage_crafts.Controls.Add(Me.CustomUpDownCraftFuel)
        Me.TabPage_crafts.Controls.Add(Me.LabelCraftAmmo2)
        Me.TabPage_crafts.Controls.Add(Me.CustomUpDownCraftAmmo2)
        Me.TabPage_crafts.Controls.Add(Me.LabelCraftAmmo1)
        Me.TabPage_crafts.Controls.Add(Me.CustomUpDownCraftAmmo1)
        Me.TabPage_crafts.Controls.Add(Me.ComboBoxCraftCraftweapon2)
        Me.TabPage_crafts.Controls.Add(Me.LabelCraftCraftweapon2)
        Me.TabPage_crafts.Controls.Add(Me.ComboBoxCraftCraftweapon1)
        Me.TabPage_crafts.Controls.Add(Me.LabelCraftCraftweapon1)
        Me.TabPage_crafts.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_crafts.Name = "TabPage_crafts"
        Me.TabPage_crafts.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_crafts.Size = New System.Drawing.Size(913, 453)
        Me.TabPage_crafts.TabIndex = 1
        Me.TabPage_crafts.Text = "Raumschiffe"
        '
        'LabelCraftStatusStatus
        '
        Me.LabelCraftStatusStatus.ForeColor = System.Drawing.Color.White
        Me.LabelCraftStatusStatus.Location = New System.Drawing.Point(185, 117)
        Me.LabelCraftStatusStatus.Name = "LabelCraftStatusStatus"
        Me.LabelCraftStatusStatus.Size = New System.Drawing.Size(262, 16)
        Me.LabelCraftStatusStatus.TabIndex = 67
        Me.LabelCraftStatusStatus.Text = "STR_READY"
        Me.LabelCraftStatusStatus.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelCraftStatus
        '
        Me.LabelCraftStatus.AutoSize = True
        Me.LabelCraftStatus.ForeColor = System.Drawing.Color.White
        Me.LabelCraftStatus.Location = New System.Drawing.Point(6, 117)
        Me.LabelCraftStatus.Name = "LabelCraftStatus"
        Me.LabelCraftStatus.Size = New System.Drawing.Size(48, 16)
        Me.LabelCraftStatus.TabIndex = 66
        Me.LabelCraftStatus.Text = "Status:"
        '
        'LabelCraftDamage
        '
        Me.LabelCraftDamage.AutoSize = True
        Me.LabelCraftDamage.ForeColor = System.Drawing.Color.White
        Me.LabelCraftDamage.Location = New System.Drawing.Point(6, 91)
        Me.LabelCraftDamage.Name = "LabelCraftDamage"
        Me.LabelCraftDamage.Size = New System.Drawing.Size(64, 16)
        Me.LabelCraftDamage.TabIndex = 64
        Me.LabelCraftDamage.Text = "Damage:"
        '
        'CustomUpDownCraftDamage
        '
        Me.CustomUpDownCraftDamage.Location = New System.Drawing.Point(375, 89)
        Me.CustomUpDownCraftDamage.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.CustomUpDownCraftDamage.MouseWheelIncrement = New Decimal(New Integer() {15, 0, 0, 0})
        Me.CustomUpDownCraftDamage.Name = "CustomUpDownCraftDamage"
        Me.CustomUpDownCraftDamage.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownCraftDamage.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownCraftDamage.TabIndex = 65
        Me.CustomUpDownCraftDamage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelCraftFuel
        '
        Me.LabelCraftFuel.AutoSize = True
        Me.LabelCraftFuel.ForeColor = System.Drawing.Color.White
        Me.LabelCraftFuel.Location = New System.Drawing.Point(6, 65)
        Me.LabelCraftFuel.Name = "LabelCraftFuel"
        Me.LabelCraftFuel.Size = New System.Drawing.Size(37, 16)
        Me.LabelCraftFuel.TabIndex = 62
        Me.LabelCraftFuel.Text = "Fuel:"
        '
        'CustomUpDownCraftFuel
        '
        Me.CustomUpDownCraftFuel.Location = New System.Drawing.Point(375, 63)
        Me.CustomUpDownCraftFuel.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownCraftFuel.MouseWheelIncrement = New Decimal(New Integer() {50, 0, 0, 0})
        Me.CustomUpDownCraftFuel.Name = "CustomUpDownCraftFuel"
        Me.CustomUpDownCraftFuel.RightclickIncrement = New Decimal(New Integer() {25, 0, 0, 0})
        Me.CustomUpDownCraftFuel.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownCraftFuel.TabIndex = 63
        Me.CustomUpDownCraftFuel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelCraftAmmo2
        '
        Me.LabelCraftAmmo2.AutoSize = True
        Me.LabelCraftAmmo2.ForeColor = System.Drawing.Color.White
        Me.LabelCraftAmmo2.Location = New System.Drawing.Point(466, 38)
        Me.LabelCraftAmmo2.Name = "LabelCraftAmmo2"
        Me.LabelCraftAmmo2.Size = New System.Drawing.Size(50, 16)
        Me.LabelCraftAmmo2.TabIndex = 60
        Me.LabelCraftAmmo2.Text = "Ammo:"
        '
        'CustomUpDownCraftAmmo2
        '
        Me.CustomUpDownCraftAmmo2.Location = New System.Drawing.Point(835, 36)
        Me.CustomUpDownCraftAmmo2.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownCraftAmmo2.MouseWheelIncrement = New Decimal(New Integer() {15, 0, 0, 0})
        Me.CustomUpDownCraftAmmo2.Name = "CustomUpDownCraftAmmo2"
        Me.CustomUpDownCraftAmmo2.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownCraftAmmo2.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownCraftAmmo2.TabIndex = 61
        Me.CustomUpDownCraftAmmo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelCraftAmmo1
        '
        Me.LabelCraftAmmo1.AutoSize = True
        Me.LabelCraftAmmo1.ForeColor = System.Drawing.Color.White
        Me.LabelCraftAmmo1.Location = New System.Drawing.Point(466, 13)
        Me.LabelCraftAmmo1.Name = "LabelCraftAmmo1"
        Me.LabelCraftAmmo1.Size = New System.Drawing.Size(50, 16)
        Me.LabelCraftAmmo1.TabIndex = 58
        Me.LabelCraftAmmo1.Text = "Ammo:"
        '
        'CustomUpDownCraftAmmo1
        '
        Me.CustomUpDownCraftAmmo1.Location = New System.Drawing.Point(835, 11)
        Me.CustomUpDownCraftAmmo1.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownCraftAmmo1.MouseWheelIncrement = New Decimal(New Integer() {15, 0, 0, 0})
        Me.CustomUpDownCraftAmmo1.Name = "CustomUpDownCraftAmmo1"
        Me.CustomUpDownCraftAmmo1.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownCraftAmmo1.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownCraftAmmo1.TabIndex = 59
        Me.CustomUpDownCraftAmmo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboBoxCraftCraftweapon2
        '
        Me.ComboBoxCraftCraftweapon2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCraftCraftweapon2.FormattingEnabled = True
        Me.ComboBoxCraftCraftweapon2.Location = New System.Drawing.Point(185, 35)
        Me.ComboBoxCraftCraftweapon2.Name = "ComboBoxCraftCraftweapon2"
        Me.ComboBoxCraftCraftweapon2.Size = New System.Drawing.Size(262, 24)
        Me.ComboBoxCraftCraftweapon2.TabIndex = 45
        '
        'LabelCraftCraftweapon2
        '
        Me.LabelCraftCraftweapon2.AutoSize = True
        Me.LabelCraftCraftweapon2.ForeColor = System.Drawing.Color.White
        Me.LabelCraftCraftweapon2.Location = New System.Drawing.Point(6, 39)
        Me.LabelCraftCraftweapon2.Name = "LabelCraftCraftweapon2"
        Me.LabelCraftCraftweapon2.Size = New System.Drawing.Size(96, 16)
        Me.LabelCraftCraftweapon2.TabIndex = 44
        Me.LabelCraftCraftweapon2.Text = "Craftweapon 2:"
        '
        'ComboBoxCraftCraftweapon1
        '
        Me.ComboBoxCraftCraftweapon1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCraftCraftweapon1.FormattingEnabled = True
        Me.ComboBoxCraftCraftweapon1.Location = New System.Drawing.Point(185, 9)
        Me.ComboBoxCraftCraftweapon1.Name = "ComboBoxCraftCraftweapon1"
        Me.ComboBoxCraftCraftweapon1.Size = New System.Drawing.Size(262, 24)
        Me.ComboBoxCraftCraftweapon1.TabIndex = 43
        '
        'LabelCraftCraftweapon1
        '
        Me.LabelCraftCraftweapon1.AutoSize = True
        Me.LabelCraftCraftweapon1.ForeColor = System.Drawing.Color.White
        Me.LabelCraftCraftweapon1.Location = New System.Drawing.Point(6, 13)
        Me.LabelCraftCraftweapon1.Name = "LabelCraftCraftweapon1"
        Me.LabelCraftCraftweapon1.Size = New System.Drawing.Size(96, 16)
        Me.LabelCraftCraftweapon1.TabIndex = 42
        Me.LabelCraftCraftweapon1.Text = "Craftweapon 1:"
        '
        'TabPage_Research
        '
        Me.TabPage_Research.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage_Research.Controls.Add(Me.LabelResearchRESEARCHName)
        Me.TabPage_Research.Controls.Add(Me.LabelResearch_CostCost)
        Me.TabPage_Research.Controls.Add(Me.LabelResearch_Cost)
        Me.TabPage_Research.Controls.Add(Me.LabelResearch_Spent)
        Me.TabPage_Research.Controls.Add(Me.LabelResearch_ASSIGNED)
        Me.TabPage_Research.Controls.Add(Me.CustomUpDownResearchSpent)
        Me.TabPage_Research.Controls.Add(Me.CustomUpDownResearchAssigend)
        Me.TabPage_Research.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_Research.Name = "TabPage_Research"
        Me.TabPage_Research.Size = New System.Drawing.Size(913, 453)
        Me.TabPage_Research.TabIndex = 2
        Me.TabPage_Research.Text = "Forschungen"
        '
        'LabelResearchRESEARCHName
        '
        Me.LabelResearchRESEARCHName.AutoSize = True
        Me.LabelResearchRESEARCHName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelResearchRESEARCHName.ForeColor = System.Drawing.Color.Red
        Me.LabelResearchRESEARCHName.Location = New System.Drawing.Point(6, 10)
        Me.LabelResearchRESEARCHName.Name = "LabelResearchRESEARCHName"
        Me.LabelResearchRESEARCHName.Size = New System.Drawing.Size(100, 20)
        Me.LabelResearchRESEARCHName.TabIndex = 67
        Me.LabelResearchRESEARCHName.Text = "RESEARCH"
        Me.LabelResearchRESEARCHName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelResearch_CostCost
        '
        Me.LabelResearch_CostCost.ForeColor = System.Drawing.Color.White
        Me.LabelResearch_CostCost.Location = New System.Drawing.Point(375, 91)
        Me.LabelResearch_CostCost.Name = "LabelResearch_CostCost"
        Me.LabelResearch_CostCost.Size = New System.Drawing.Size(72, 16)
        Me.LabelResearch_CostCost.TabIndex = 65
        Me.LabelResearch_CostCost.Text = "0"
        Me.LabelResearch_CostCost.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelResearch_Cost
        '
        Me.LabelResearch_Cost.AutoSize = True
        Me.LabelResearch_Cost.ForeColor = System.Drawing.Color.White
        Me.LabelResearch_Cost.Location = New System.Drawing.Point(6, 91)
        Me.LabelResearch_Cost.Name = "LabelResearch_Cost"
        Me.LabelResearch_Cost.Size = New System.Drawing.Size(38, 16)
        Me.LabelResearch_Cost.TabIndex = 62
        Me.LabelResearch_Cost.Text = "Cost:"
        '
        'LabelResearch_Spent
        '
        Me.LabelResearch_Spent.AutoSize = True
        Me.LabelResearch_Spent.ForeColor = System.Drawing.Color.White
        Me.LabelResearch_Spent.Location = New System.Drawing.Point(6, 64)
        Me.LabelResearch_Spent.Name = "LabelResearch_Spent"
        Me.LabelResearch_Spent.Size = New System.Drawing.Size(43, 16)
        Me.LabelResearch_Spent.TabIndex = 61
        Me.LabelResearch_Spent.Text = "Spent"
        '
        'LabelResearch_ASSIGNED
        '
        Me.LabelResearch_ASSIGNED.AutoSize = True
        Me.LabelResearch_ASSIGNED.ForeColor = System.Drawing.Color.White
        Me.LabelResearch_ASSIGNED.Location = New System.Drawing.Point(6, 37)
        Me.LabelResearch_ASSIGNED.Name = "LabelResearch_ASSIGNED"
        Me.LabelResearch_ASSIGNED.Size = New System.Drawing.Size(68, 16)
        Me.LabelResearch_ASSIGNED.TabIndex = 60
        Me.LabelResearch_ASSIGNED.Text = "Assigned:"
        '
        'CustomUpDownResearchSpent
        '
        Me.CustomUpDownResearchSpent.Location = New System.Drawing.Point(375, 62)
        Me.CustomUpDownResearchSpent.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownResearchSpent.MouseWheelIncrement = New Decimal(New Integer() {25, 0, 0, 0})
        Me.CustomUpDownResearchSpent.Name = "CustomUpDownResearchSpent"
        Me.CustomUpDownResearchSpent.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownResearchSpent.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownResearchSpent.TabIndex = 64
        Me.CustomUpDownResearchSpent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownResearchSpent.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CustomUpDownResearchAssigend
        '
        Me.CustomUpDownResearchAssigend.Location = New System.Drawing.Point(375, 35)
        Me.CustomUpDownResearchAssigend.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownResearchAssigend.MouseWheelIncrement = New Decimal(New Integer() {5, 0, 0, 0})
        Me.CustomUpDownResearchAssigend.Name = "CustomUpDownResearchAssigend"
        Me.CustomUpDownResearchAssigend.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownResearchAssigend.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownResearchAssigend.TabIndex = 63
        Me.CustomUpDownResearchAssigend.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownResearchAssigend.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'TabPage_productions
        '
        Me.TabPage_productions.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage_productions.Controls.Add(Me.TextBoxProductions_Remaining)
        Me.TabPage_productions.Controls.Add(Me.LabelProductions_Remaining)
        Me.TabPage_productions.Controls.Add(Me.LabelPRODUCTIONNAME)
        Me.TabPage_productions.Controls.Add(Me.CheckBoxProductionsSell)
        Me.TabPage_productions.Controls.Add(Me.LabelProductions_SELL)
        Me.TabPage_productions.Controls.Add(Me.CustomUpDownProductionsAmount)
        Me.TabPage_productions.Controls.Add(Me.CheckBoxProductionsInfinite)
        Me.TabPage_productions.Controls.Add(Me.LabelProductions_INFINITE)
        Me.TabPage_productions.Controls.Add(Me.LabelProductions_AMOUNT)
        Me.TabPage_productions.Controls.Add(Me.LabelProductions_SPENT)
        Me.TabPage_productions.Controls.Add(Me.LabelProductions_ASSIGNED)
        Me.TabPage_productions.Controls.Add(Me.CustomUpDownProductionSpent)
        Me.TabPage_productions.Controls.Add(Me.CustomUpDownProductionAssigned)
        Me.TabPage_productions.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_productions.Name = "TabPage_productions"
        Me.TabPage_productions.Size = New System.Drawing.Size(913, 453)
        Me.TabPage_productions.TabIndex = 3
        Me.TabPage_productions.Text = "Produktionen"
        '
        'TextBoxProductions_Remaining
        '
        Me.TextBoxProductions_Remaining.Location = New System.Drawing.Point(375, 169)
        Me.TextBoxProductions_Remaining.MaxLength = 7
        Me.TextBoxProductions_Remaining.Name = "TextBoxProductions_Remaining"
        Me.TextBoxProductions_Remaining.ReadOnly = True
        Me.TextBoxProductions_Remaining.Size = New System.Drawing.Size(72, 22)
        Me.TextBoxProductions_Remaining.TabIndex = 80
        Me.TextBoxProductions_Remaining.Text = "24 / 12"
        Me.TextBoxProductions_Remaining.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelProductions_Remaining
        '
        Me.LabelProductions_Remaining.AutoSize = True
        Me.LabelProductions_Remaining.ForeColor = System.Drawing.Color.White
        Me.LabelProductions_Remaining.Location = New System.Drawing.Point(6, 172)
        Me.LabelProductions_Remaining.Name = "LabelProductions_Remaining"
        Me.LabelProductions_Remaining.Size = New System.Drawing.Size(188, 16)
        Me.LabelProductions_Remaining.TabIndex = 78
        Me.LabelProductions_Remaining.Text = "Remaining time (days / hours):"
        '
        'LabelPRODUCTIONNAME
        '
        Me.LabelPRODUCTIONNAME.AutoSize = True
        Me.LabelPRODUCTIONNAME.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPRODUCTIONNAME.ForeColor = System.Drawing.Color.Red
        Me.LabelPRODUCTIONNAME.Location = New System.Drawing.Point(6, 10)
        Me.LabelPRODUCTIONNAME.Name = "LabelPRODUCTIONNAME"
        Me.LabelPRODUCTIONNAME.Size = New System.Drawing.Size(115, 20)
        Me.LabelPRODUCTIONNAME.TabIndex = 77
        Me.LabelPRODUCTIONNAME.Text = "PRODUCTION"
        Me.LabelPRODUCTIONNAME.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBoxProductionsSell
        '
        Me.CheckBoxProductionsSell.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxProductionsSell.AutoSize = True
        Me.CheckBoxProductionsSell.Location = New System.Drawing.Point(432, 147)
        Me.CheckBoxProductionsSell.Name = "CheckBoxProductionsSell"
        Me.CheckBoxProductionsSell.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxProductionsSell.TabIndex = 76
        Me.CheckBoxProductionsSell.UseVisualStyleBackColor = True
        '
        'LabelProductions_SELL
        '
        Me.LabelProductions_SELL.AutoSize = True
        Me.LabelProductions_SELL.ForeColor = System.Drawing.Color.White
        Me.LabelProductions_SELL.Location = New System.Drawing.Point(6, 145)
        Me.LabelProductions_SELL.Name = "LabelProductions_SELL"
        Me.LabelProductions_SELL.Size = New System.Drawing.Size(34, 16)
        Me.LabelProductions_SELL.TabIndex = 75
        Me.LabelProductions_SELL.Text = "Sell:"
        '
        'CustomUpDownProductionsAmount
        '
        Me.CustomUpDownProductionsAmount.Location = New System.Drawing.Point(375, 89)
        Me.CustomUpDownProductionsAmount.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownProductionsAmount.MouseWheelIncrement = New Decimal(New Integer() {25, 0, 0, 0})
        Me.CustomUpDownProductionsAmount.Name = "CustomUpDownProductionsAmount"
        Me.CustomUpDownProductionsAmount.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownProductionsAmount.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownProductionsAmount.TabIndex = 74
        Me.CustomUpDownProductionsAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownProductionsAmount.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CheckBoxProductionsInfinite
        '
        Me.CheckBoxProductionsInfinite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxProductionsInfinite.AutoSize = True
        Me.CheckBoxProductionsInfinite.Location = New System.Drawing.Point(432, 120)
        Me.CheckBoxProductionsInfinite.Name = "CheckBoxProductionsInfinite"
        Me.CheckBoxProductionsInfinite.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxProductionsInfinite.TabIndex = 73
        Me.CheckBoxProductionsInfinite.UseVisualStyleBackColor = True
        '
        'LabelProductions_INFINITE
        '
        Me.LabelProductions_INFINITE.AutoSize = True
        Me.LabelProductions_INFINITE.ForeColor = System.Drawing.Color.White
        Me.LabelProductions_INFINITE.Location = New System.Drawing.Point(6, 118)
        Me.LabelProductions_INFINITE.Name = "LabelProductions_INFINITE"
        Me.LabelProductions_INFINITE.Size = New System.Drawing.Size(48, 16)
        Me.LabelProductions_INFINITE.TabIndex = 72
        Me.LabelProductions_INFINITE.Text = "Infinite:"
        '
        'LabelProductions_AMOUNT
        '
        Me.LabelProductions_AMOUNT.AutoSize = True
        Me.LabelProductions_AMOUNT.ForeColor = System.Drawing.Color.White
        Me.LabelProductions_AMOUNT.Location = New System.Drawing.Point(6, 91)
        Me.LabelProductions_AMOUNT.Name = "LabelProductions_AMOUNT"
        Me.LabelProductions_AMOUNT.Size = New System.Drawing.Size(56, 16)
        Me.LabelProductions_AMOUNT.TabIndex = 68
        Me.LabelProductions_AMOUNT.Text = "Amount:"
        '
        'LabelProductions_SPENT
        '
        Me.LabelProductions_SPENT.AutoSize = True
        Me.LabelProductions_SPENT.ForeColor = System.Drawing.Color.White
        Me.LabelProductions_SPENT.Location = New System.Drawing.Point(6, 64)
        Me.LabelProductions_SPENT.Name = "LabelProductions_SPENT"
        Me.LabelProductions_SPENT.Size = New System.Drawing.Size(46, 16)
        Me.LabelProductions_SPENT.TabIndex = 67
        Me.LabelProductions_SPENT.Text = "Spent:"
        '
        'LabelProductions_ASSIGNED
        '
        Me.LabelProductions_ASSIGNED.AutoSize = True
        Me.LabelProductions_ASSIGNED.ForeColor = System.Drawing.Color.White
        Me.LabelProductions_ASSIGNED.Location = New System.Drawing.Point(6, 37)
        Me.LabelProductions_ASSIGNED.Name = "LabelProductions_ASSIGNED"
        Me.LabelProductions_ASSIGNED.Size = New System.Drawing.Size(68, 16)
        Me.LabelProductions_ASSIGNED.TabIndex = 66
        Me.LabelProductions_ASSIGNED.Text = "Assigned:"
        '
        'CustomUpDownProductionSpent
        '
        Me.CustomUpDownProductionSpent.Location = New System.Drawing.Point(375, 62)
        Me.CustomUpDownProductionSpent.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownProductionSpent.MouseWheelIncrement = New Decimal(New Integer() {25, 0, 0, 0})
        Me.CustomUpDownProductionSpent.Name = "CustomUpDownProductionSpent"
        Me.CustomUpDownProductionSpent.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownProductionSpent.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownProductionSpent.TabIndex = 70
        Me.CustomUpDownProductionSpent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownProductionSpent.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'CustomUpDownProductionAssigned
        '
        Me.CustomUpDownProductionAssigned.Location = New System.Drawing.Point(375, 35)
        Me.CustomUpDownProductionAssigned.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownProductionAssigned.MouseWheelIncrement = New Decimal(New Integer() {5, 0, 0, 0})
        Me.CustomUpDownProductionAssigned.Name = "CustomUpDownProductionAssigned"
        Me.CustomUpDownProductionAssigned.RightclickIncrement = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CustomUpDownProductionAssigned.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownProductionAssigned.TabIndex = 69
        Me.CustomUpDownProductionAssigned.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownProductionAssigned.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'TabPage_transfers
        '
        Me.TabPage_transfers.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage_transfers.Controls.Add(Me.LabelTransfersDeliveryTime)
        Me.TabPage_transfers.Controls.Add(Me.CustomUpDownTransfersDeliveryTime)
        Me.TabPage_transfers.Controls.Add(Me.LabelTransfers_Item)
        Me.TabPage_transfers.Controls.Add(Me.LabelTransfers_Quantity)
        Me.TabPage_transfers.Controls.Add(Me.CustomUpDown_transfersQuantity)
        Me.TabPage_transfers.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_transfers.Name = "TabPage_transfers"
        Me.TabPage_transfers.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_transfers.Size = New System.Drawing.Size(913, 453)
        Me.TabPage_transfers.TabIndex = 4
        Me.TabPage_transfers.Text = "Transfers"
        '
        'LabelTransfersDeliveryTime
        '
        Me.LabelTransfersDeliveryTime.AutoSize = True
        Me.LabelTransfersDeliveryTime.ForeColor = System.Drawing.Color.White
        Me.LabelTransfersDeliveryTime.Location = New System.Drawing.Point(6, 64)
        Me.LabelTransfersDeliveryTime.Name = "LabelTransfersDeliveryTime"
        Me.LabelTransfersDeliveryTime.Size = New System.Drawing.Size(173, 16)
        Me.LabelTransfersDeliveryTime.TabIndex = 70
        Me.LabelTransfersDeliveryTime.Text = "DELIVERY-TIME (HOURS):"
        '
        'CustomUpDownTransfersDeliveryTime
        '
        Me.CustomUpDownTransfersDeliveryTime.Location = New System.Drawing.Point(375, 62)
        Me.CustomUpDownTransfersDeliveryTime.Maximum = New Decimal(New Integer() {144, 0, 0, 0})
        Me.CustomUpDownTransfersDeliveryTime.MouseWheelIncrement = New Decimal(New Integer() {50, 0, 0, 0})
        Me.CustomUpDownTransfersDeliveryTime.Name = "CustomUpDownTransfersDeliveryTime"
        Me.CustomUpDownTransfersDeliveryTime.RightclickIncrement = New Decimal(New Integer() {25, 0, 0, 0})
        Me.CustomUpDownTransfersDeliveryTime.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownTransfersDeliveryTime.TabIndex = 71
        Me.CustomUpDownTransfersDeliveryTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownTransfersDeliveryTime.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'LabelTransfers_Item
        '
        Me.LabelTransfers_Item.AutoSize = True
        Me.LabelTransfers_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTransfers_Item.ForeColor = System.Drawing.Color.Red
        Me.LabelTransfers_Item.Location = New System.Drawing.Point(6, 10)
        Me.LabelTransfers_Item.Name = "LabelTransfers_Item"
        Me.LabelTransfers_Item.Size = New System.Drawing.Size(47, 20)
        Me.LabelTransfers_Item.TabIndex = 69
        Me.LabelTransfers_Item.Text = "ITEM"
        Me.LabelTransfers_Item.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelTransfers_Quantity
        '
        Me.LabelTransfers_Quantity.AutoSize = True
        Me.LabelTransfers_Quantity.ForeColor = System.Drawing.Color.White
        Me.LabelTransfers_Quantity.Location = New System.Drawing.Point(6, 37)
        Me.LabelTransfers_Quantity.Name = "LabelTransfers_Quantity"
        Me.LabelTransfers_Quantity.Size = New System.Drawing.Size(59, 16)
        Me.LabelTransfers_Quantity.TabIndex = 67
        Me.LabelTransfers_Quantity.Text = "Quantity:"
        '
        'CustomUpDown_transfersQuantity
        '
        Me.CustomUpDown_transfersQuantity.Location = New System.Drawing.Point(375, 35)
        Me.CustomUpDown_transfersQuantity.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDown_transfersQuantity.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.CustomUpDown_transfersQuantity.MouseWheelIncrement = New Decimal(New Integer() {50, 0, 0, 0})
        Me.CustomUpDown_transfersQuantity.Name = "CustomUpDown_transfersQuantity"
        Me.CustomUpDown_transfersQuantity.RightclickIncrement = New Decimal(New Integer() {25, 0, 0, 0})
        Me.CustomUpDown_transfersQuantity.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDown_transfersQuantity.TabIndex = 68
        Me.CustomUpDown_transfersQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDown_transfersQuantity.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'TabPage_items
        '
        Me.TabPage_items.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage_items.Controls.Add(Me.LabelItems_Item)
        Me.TabPage_items.Controls.Add(Me.LabelItems_Stored)
        Me.TabPage_items.Controls.Add(Me.CustomUpDownItemsStored)
        Me.TabPage_items.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_items.Name = "TabPage_items"
        Me.TabPage_items.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_items.Size = New System.Drawing.Size(913, 453)
        Me.TabPage_items.TabIndex = 5
        Me.TabPage_items.Text = "Items"
        '
        'LabelItems_Item
        '
        Me.LabelItems_Item.AutoSize = True
        Me.LabelItems_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItems_Item.ForeColor = System.Drawing.Color.Red
        Me.LabelItems_Item.Location = New System.Drawing.Point(6, 10)
        Me.LabelItems_Item.Name = "LabelItems_Item"
        Me.LabelItems_Item.Size = New System.Drawing.Size(47, 20)
        Me.LabelItems_Item.TabIndex = 66
        Me.LabelItems_Item.Text = "ITEM"
        Me.LabelItems_Item.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelItems_Stored
        '
        Me.LabelItems_Stored.AutoSize = True
        Me.LabelItems_Stored.ForeColor = System.Drawing.Color.White
        Me.LabelItems_Stored.Location = New System.Drawing.Point(6, 37)
        Me.LabelItems_Stored.Name = "LabelItems_Stored"
        Me.LabelItems_Stored.Size = New System.Drawing.Size(58, 16)
        Me.LabelItems_Stored.TabIndex = 64
        Me.LabelItems_Stored.Text = "In Stock:"
        '
        'CustomUpDownItemsStored
        '
        Me.CustomUpDownItemsStored.Location = New System.Drawing.Point(375, 35)
        Me.CustomUpDownItemsStored.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDownItemsStored.MouseWheelIncrement = New Decimal(New Integer() {50, 0, 0, 0})
        Me.CustomUpDownItemsStored.Name = "CustomUpDownItemsStored"
        Me.CustomUpDownItemsStored.RightclickIncrement = New Decimal(New Integer() {25, 0, 0, 0})
        Me.CustomUpDownItemsStored.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDownItemsStored.TabIndex = 65
        Me.CustomUpDownItemsStored.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDownItemsStored.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'TabPage_buildings
        '
        Me.TabPage_buildings.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage_buildings.Controls.Add(Me.Label_Gebäude_Item)
        Me.TabPage_buildings.Controls.Add(Me.Label_Gebäude_Buildtime)
        Me.TabPage_buildings.Controls.Add(Me.CustomUpDown_Gebäude_Buildtime)
        Me.TabPage_buildings.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_buildings.Name = "TabPage_buildings"
        Me.TabPage_buildings.Size = New System.Drawing.Size(913, 453)
        Me.TabPage_buildings.TabIndex = 6
        Me.TabPage_buildings.Text = "Basis-Einrichtungen"
        '
        'Label_Gebäude_Item
        '
        Me.Label_Gebäude_Item.AutoSize = True
        Me.Label_Gebäude_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Gebäude_Item.ForeColor = System.Drawing.Color.Red
        Me.Label_Gebäude_Item.Location = New System.Drawing.Point(6, 10)
        Me.Label_Gebäude_Item.Name = "Label_Gebäude_Item"
        Me.Label_Gebäude_Item.Size = New System.Drawing.Size(87, 20)
        Me.Label_Gebäude_Item.TabIndex = 69
        Me.Label_Gebäude_Item.Text = "BUILDING"
        Me.Label_Gebäude_Item.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Gebäude_Buildtime
        '
        Me.Label_Gebäude_Buildtime.AutoSize = True
        Me.Label_Gebäude_Buildtime.ForeColor = System.Drawing.Color.White
        Me.Label_Gebäude_Buildtime.Location = New System.Drawing.Point(6, 37)
        Me.Label_Gebäude_Buildtime.Name = "Label_Gebäude_Buildtime"
        Me.Label_Gebäude_Buildtime.Size = New System.Drawing.Size(66, 16)
        Me.Label_Gebäude_Buildtime.TabIndex = 67
        Me.Label_Gebäude_Buildtime.Text = "Buildtime:"
        '
        'CustomUpDown_Gebäude_Buildtime
        '
        Me.CustomUpDown_Gebäude_Buildtime.Location = New System.Drawing.Point(375, 35)
        Me.CustomUpDown_Gebäude_Buildtime.Maximum = New Decimal(New Integer() {64, 0, 0, 0})
        Me.CustomUpDown_Gebäude_Buildtime.MouseWheelIncrement = New Decimal(New Integer() {50, 0, 0, 0})
        Me.CustomUpDown_Gebäude_Buildtime.Name = "CustomUpDown_Gebäude_Buildtime"
        Me.CustomUpDown_Gebäude_Buildtime.RightclickIncrement = New Decimal(New Integer() {25, 0, 0, 0})
        Me.CustomUpDown_Gebäude_Buildtime.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDown_Gebäude_Buildtime.TabIndex = 68
        Me.CustomUpDown_Gebäude_Buildtime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDown_Gebäude_Buildtime.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'TabPage_Personal
        '
        Me.TabPage_Personal.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage_Personal.Controls.Add(Me.Label_Personal)
        Me.TabPage_Personal.Controls.Add(Me.CustomUpDown_Personal)
        Me.TabPage_Personal.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_Personal.Name = "TabPage_Personal"
        Me.TabPage_Personal.Size = New System.Drawing.Size(913, 453)
        Me.TabPage_Personal.TabIndex = 8
        Me.TabPage_Personal.Text = "Personal"
        '
        'Label_Personal
        '
        Me.Label_Personal.AutoSize = True
        Me.Label_Personal.ForeColor = System.Drawing.Color.White
        Me.Label_Personal.Location = New System.Drawing.Point(6, 10)
        Me.Label_Personal.Name = "Label_Personal"
        Me.Label_Personal.Size = New System.Drawing.Size(59, 16)
        Me.Label_Personal.TabIndex = 67
        Me.Label_Personal.Text = "Quantity:"
        '
        'CustomUpDown_Personal
        '
        Me.CustomUpDown_Personal.Location = New System.Drawing.Point(375, 8)
        Me.CustomUpDown_Personal.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.CustomUpDown_Personal.MouseWheelIncrement = New Decimal(New Integer() {50, 0, 0, 0})
        Me.CustomUpDown_Personal.Name = "CustomUpDown_Personal"
        Me.CustomUpDown_Personal.RightclickIncrement = New Decimal(New Integer() {25, 0, 0, 0})
        Me.CustomUpDown_Personal.Size = New System.Drawing.Size(72, 22)
        Me.CustomUpDown_Personal.TabIndex = 68
        Me.CustomUpDown_Personal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CustomUpDown_Personal.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Silver
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Menu, Me.TS_Help, Me.TS_Undo})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1323, 25)
        Me.ToolStrip1.TabIndex = 33
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TS_Menu
        '
        Me.TS_Menu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Save, Me.TS_SaveAs, Me.TS_Quit})
        Me.TS_Menu.Image = My.Resources.Resources.Menu_Menu
        Me.TS_Menu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Menu.Name = "TS_Menu"
        Me.TS_Menu.Size = New System.Drawing.Size(67, 22)
        Me.TS_Menu.Text = "Menu"
        '
        'TS_Save
        '
        Me.TS_Save.Enabled = False
        Me.TS_Save.Image = My.Resources.Resources.Menu_Save
        Me.TS_Save.Name = "TS_Save"
        Me.TS_Save.Size = New System.Drawing.Size(121, 22)
        Me.TS_Save.Text = "Save"
        '
        'TS_SaveAs
        '
        Me.TS_SaveAs.Enabled = False
        Me.TS_SaveAs.Image = My.Resources.Resources.Menu_SaveAs
        Me.TS_SaveAs.Name = "TS_SaveAs"
        Me.TS_SaveAs.Size = New System.Drawing.Size(121, 22)
        Me.TS_SaveAs.Text = "Save as..."
        '
        'TS_Quit
        '
        Me.TS_Quit.Image = My.Resources.Resources.Menu_Shutdown
        Me.TS_Quit.Name = "TS_Quit"
        Me.TS_Quit.Size = New System.Drawing.Size(121, 22)
        Me.TS_Quit.Text = "Quit"
        '
        'TS_Help
        '
        Me.TS_Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Changelog, Me.TS_About})
        Me.TS_Help.Image = My.Resources.Resources.Menu_Info
        Me.TS_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Help.Name = "TS_Help"
        Me.TS_Help.Size = New System.Drawing.Size(99, 22)
        Me.TS_Help.Text = "Information"
        '
        'TS_Changelog
        '
        Me.TS_Changelog.Image = My.Resources.Resources.Menu_Changelog
        Me.TS_Changelog.Name = "TS_Changelog"
        Me.TS_Changelog.Size = New System.Drawing.Size(132, 22)
        Me.TS_Changelog.Text = "Changelog"
        '
        'TS_About
        '
        Me.TS_About.Image = My.Resources.Resources.Menu_Info
        Me.TS_About.Name = "TS_About"
        Me.TS_About.Size = New System.Drawing.Size(132, 22)
        Me.TS_About.Text = "About"
        '
        'TS_Undo
        '
        Me.TS_Undo.Enabled = False
        Me.TS_Undo.Image = My.Resources.Resources.Menu_Undo
        Me.TS_Undo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Undo.Name = "TS_Undo"
        Me.TS_Undo.Size = New System.Drawing.Size(56, 22)
        Me.TS_Undo.Text = "Undo"
        Me.TS_Undo.Visible = False
        '
        'CustomProgressbar1
        '
        Me.CustomProgressbar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CustomProgressbar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomProgressbar1.Location = New System.Drawing.Point(12, 515)
        Me.CustomProgressbar1.MaxValue = 100.0R
        Me.CustomProgressbar1.MinValue = 0.0R
        Me.CustomProgressbar1.Name = "CustomProgressbar1"
        Me.CustomProgressbar1.ProcessColor = System.Drawing.Color.Yellow
        Me.CustomProgressbar1.Size = New System.Drawing.Size(1299, 31)
        Me.CustomProgressbar1.TabIndex = 31
        Me.CustomProgressbar1.Text = "MeineProgressbar1"
        Me.CustomProgressbar1.Value = 20.0R
        Me.CustomProgressbar1.ValueVisible = True
        Me.CustomProgressbar1.Visible = False
        '
        'Enhanced
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1323, 564)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TabControlBasisAuflistung)
        Me.Controls.Add(Me.CustomProgressbar1)
        Me.Controls.Add(Me.TreeView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Enhanced"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enhanced"
        Me.TabControlBasisAuflistung.ResumeLayout(False)
        Me.TabPage_general.ResumeLayout(False)
        Me.TabPage_general.PerformLayout()
        CType(Me.PictureBox_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Modifications.ResumeLayout(False)
        Me.GroupBox_Modifications.PerformLayout()
        CType(Me.CustomUpDownGeneralLevelSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownGeneralMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid_general, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Soldiers.ResumeLayout(False)
        Me.TabPage_Soldiers.PerformLayout()
        CType(Me.PictureBox_Soldier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownSoldierAbschüsse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownSoldierMissions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownSoldierPsionischeFähigkeiten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownSoldierPsionischeStärke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownSoldierStärke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownSoldierNahkampfgenauigkeit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownSoldierWurfgenauigkeit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownSoldierSchussgenauigkeit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownSoldierReaktion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownSoldierMut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownSoldierGesundheit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownSoldierAusdauer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownSoldierZeiteinheiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_crafts.ResumeLayout(False)
        Me.TabPage_crafts.PerformLayout()
        CType(Me.CustomUpDownCraftDamage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownCraftFuel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownCraftAmmo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownCraftAmmo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Research.ResumeLayout(False)
        Me.TabPage_Research.PerformLayout()
        CType(Me.CustomUpDownResearchSpent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownResearchAssigend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_productions.ResumeLayout(False)
        Me.TabPage_productions.PerformLayout()
        CType(Me.CustomUpDownProductionsAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownProductionSpent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDownProductionAssigned, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_transfers.ResumeLayout(False)
        Me.TabPage_transfers.PerformLayout()
        CType(Me.CustomUpDownTransfersDeliveryTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomUpDown_transfersQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_items.ResumeLayout(False)
        Me.TabPage_items.PerformLayout()
        CType(Me.CustomUpDownItemsStored, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_buildings.ResumeLayout(False)
        Me.TabPage_buildings.PerformLayout()
        CType(Me.CustomUpDown_Gebäude_Buildtime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Personal.ResumeLayout(False)
        Me.TabPage_Personal.PerformLayout()
        CType(Me.CustomUpDown_Personal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
