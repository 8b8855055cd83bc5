<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Settings
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.Button_openxcom = New System.Windows.Forms.Button()
        Me.datagridview_openxcom = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.label_openxcom_path = New System.Windows.Forms.Label()
        Me.GroupBox_paths = New System.Windows.Forms.GroupBox()
        Me.CheckBox_BackgroundMusic = New System.Windows.Forms.CheckBox()
        Me.CheckBox_OverwriteBackup = New System.Windows.Forms.CheckBox()
        Me.CheckBox_SupressMessageBoxes = New System.Windows.Forms.CheckBox()
        Me.Groupbox_DisplayedName = New System.Windows.Forms.GroupBox()
        Me.RB_Manuell = New System.Windows.Forms.RadioButton()
        Me.RB_Automatisch = New System.Windows.Forms.RadioButton()
        Me.RB_NichtAendern = New System.Windows.Forms.RadioButton()
        Me.CheckBox_CreateBackup = New System.Windows.Forms.CheckBox()
        Me.ComboBox_Icon = New System.Windows.Forms.ComboBox()
        Me.Label1_Icon = New System.Windows.Forms.Label()
        Me.ComboBox_XCOM2Language = New System.Windows.Forms.ComboBox()
        Me.Label_GameLanguage_XCOM2 = New System.Windows.Forms.Label()
        Me.ComboBox_XCOM1Language = New System.Windows.Forms.ComboBox()
        Me.ComboBox_GuiLanguage = New System.Windows.Forms.ComboBox()
        Me.Label_GameLanguage_XCOM1 = New System.Windows.Forms.Label()
        Me.label_GuiLanguage = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label_Background_Image_Unknown_XCOMVersion = New System.Windows.Forms.Label()
        Me.Label_Background_Image_XCOM2 = New System.Windows.Forms.Label()
        Me.Label_Background_XCOM1 = New System.Windows.Forms.Label()
        Me.PictureBox_Unknown = New System.Windows.Forms.PictureBox()
        Me.PictureBox_XCOM2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_XCOM1 = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.datagridview_openxcom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_paths.SuspendLayout()
        Me.Groupbox_DisplayedName.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox_Unknown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_XCOM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_XCOM1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_openxcom
        '
        Me.Button_openxcom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_openxcom.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_openxcom.Location = New System.Drawing.Point(678, 19)
        Me.Button_openxcom.Name = "Button_openxcom"
        Me.Button_openxcom.Size = New System.Drawing.Size(24, 24)
        Me.Button_openxcom.TabIndex = 7
        Me.Button_openxcom.Text = "..."
        Me.Button_openxcom.UseVisualStyleBackColor = False
        '
        'datagridview_openxcom
        '
        Me.datagridview_openxcom.AllowUserToAddRows = False
        Me.datagridview_openxcom.AllowUserToDeleteRows = False
        Me.datagridview_openxcom.AllowUserToResizeColumns = False
        Me.datagridview_openxcom.AllowUserToResizeRows = False
        Me.datagridview_openxcom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.datagridview_openxcom.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.datagridview_openxcom.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagridview_openxcom.ColumnHeadersVisible = False
        Me.datagridview_openxcom.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.datagridview_openxcom.DefaultCellStyle = DataGridViewCellStyle3
        Me.datagridview_openxcom.Location = New System.Drawing.Point(225, 20)
        Me.datagridview_openxcom.Name = "datagridview_openxcom"
        Me.datagridview_openxcom.ReadOnly = True
        Me.datagridview_openxcom.RowHeadersVisible = False
        Me.datagridview_openxcom.Size = New System.Drawing.Size(447, 22)
        Me.datagridview_openxcom.TabIndex = 8
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'label_openxcom_path
        '
        Me.label_openxcom_path.AutoSize = True
        Me.label_openxcom_path.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_openxcom_path.Location = New System.Drawing.Point(17, 25)
        Me.label_openxcom_path.Name = "label_openxcom_path"
        Me.label_openxcom_path.Size = New System.Drawing.Size(74, 13)
        Me.label_openxcom_path.TabIndex = 6
        Me.label_openxcom_path.Text = "OPENXCOM: "
        '
        'GroupBox_paths
        '
        Me.GroupBox_paths.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox_paths.Controls.Add(Me.CheckBox_BackgroundMusic)
        Me.GroupBox_paths.Controls.Add(Me.CheckBox_OverwriteBackup)
        Me.GroupBox_paths.Controls.Add(Me.CheckBox_SupressMessageBoxes)
        Me.GroupBox_paths.Controls.Add(Me.Groupbox_DisplayedName)
        Me.GroupBox_paths.Controls.Add(Me.CheckBox_CreateBackup)
        Me.GroupBox_paths.Controls.Add(Me.ComboBox_Icon)
        Me.GroupBox_paths.Controls.Add(Me.Label1_Icon)
        Me.GroupBox_paths.Controls.Add(Me.ComboBox_XCOM2Language)
        Me.GroupBox_paths.Controls.Add(Me.Label_GameLanguage_XCOM2)
        Me.GroupBox_paths.Controls.Add(Me.ComboBox_XCOM1Language)
        Me.GroupBox_paths.Controls.Add(Me.ComboBox_GuiLanguage)
        Me.GroupBox_paths.Controls.Add(Me.Label_GameLanguage_XCOM1)
        Me.GroupBox_paths.Controls.Add(Me.label_GuiLanguage)
        Me.GroupBox_paths.Controls.Add(Me.Button_openxcom)
        Me.GroupBox_paths.Controls.Add(Me.datagridview_openxcom)
        Me.GroupBox_paths.Controls.Add(Me.label_openxcom_path)
        Me.GroupBox_paths.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_paths.ForeColor = System.Drawing.Color.White
        Me.GroupBox_paths.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox_paths.Name = "GroupBox_paths"
        Me.GroupBox_paths.Size = New System.Drawing.Size(710, 247)
        Me.GroupBox_paths.TabIndex = 3
        Me.GroupBox_paths.TabStop = False
        Me.GroupBox_paths.Text = "Settings"
        '
        'CheckBox_BackgroundMusic
        '
        Me.CheckBox_BackgroundMusic.AutoSize = True
        Me.CheckBox_BackgroundMusic.Checked = True
        Me.CheckBox_BackgroundMusic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_BackgroundMusic.Location = New System.Drawing.Point(495, 159)
        Me.CheckBox_BackgroundMusic.Name = "CheckBox_BackgroundMusic"
        Me.CheckBox_BackgroundMusic.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox_BackgroundMusic.Size = New System.Drawing.Size(111, 17)
        Me.CheckBox_BackgroundMusic.TabIndex = 24
        Me.CheckBox_BackgroundMusic.Text = "Backgroundmusic"
        Me.CheckBox_BackgroundMusic.UseVisualStyleBackColor = True
        '
        'CheckBox_OverwriteBackup
        '
        Me.CheckBox_OverwriteBackup.AutoSize = True
        Me.CheckBox_OverwriteBackup.Checked = True
        Me.CheckBox_OverwriteBackup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_OverwriteBackup.Location = New System.Drawing.Point(117, 159)
        Me.CheckBox_OverwriteBackup.Name = "CheckBox_OverwriteBackup"
        Me.CheckBox_OverwriteBackup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox_OverwriteBackup.Size = New System.Drawing.Size(226, 17)
        Me.CheckBox_OverwriteBackup.TabIndex = 23
        Me.CheckBox_OverwriteBackup.Text = "Overwrite existing backup without demand"
        Me.CheckBox_OverwriteBackup.UseVisualStyleBackColor = True
        '
        'CheckBox_SupressMessageBoxes
        '
        Me.CheckBox_SupressMessageBoxes.AutoSize = True
        Me.CheckBox_SupressMessageBoxes.Enabled = False
        Me.CheckBox_SupressMessageBoxes.Location = New System.Drawing.Point(349, 159)
        Me.CheckBox_SupressMessageBoxes.Name = "CheckBox_SupressMessageBoxes"
        Me.CheckBox_SupressMessageBoxes.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox_SupressMessageBoxes.Size = New System.Drawing.Size(140, 17)
        Me.CheckBox_SupressMessageBoxes.TabIndex = 22
        Me.CheckBox_SupressMessageBoxes.Text = "Supress message boxes"
        Me.CheckBox_SupressMessageBoxes.UseVisualStyleBackColor = True
        '
        'Groupbox_DisplayedName
        '
        Me.Groupbox_DisplayedName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Groupbox_DisplayedName.Controls.Add(Me.RB_Manuell)
        Me.Groupbox_DisplayedName.Controls.Add(Me.RB_Automatisch)
        Me.Groupbox_DisplayedName.Controls.Add(Me.RB_NichtAendern)
        Me.Groupbox_DisplayedName.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Groupbox_DisplayedName.Location = New System.Drawing.Point(18, 184)
        Me.Groupbox_DisplayedName.Name = "Groupbox_DisplayedName"
        Me.Groupbox_DisplayedName.Size = New System.Drawing.Size(684, 50)
        Me.Groupbox_DisplayedName.TabIndex = 21
        Me.Groupbox_DisplayedName.TabStop = False
        Me.Groupbox_DisplayedName.Text = "Change displayed name in OPENXCOM, when using 'save as'"
        '
        'RB_Manuell
        '
        Me.RB_Manuell.AutoSize = True
        Me.RB_Manuell.Location = New System.Drawing.Point(360, 23)
        Me.RB_Manuell.Name = "RB_Manuell"
        Me.RB_Manuell.Size = New System.Drawing.Size(86, 17)
        Me.RB_Manuell.TabIndex = 2
        Me.RB_Manuell.Text = "Manual input"
        Me.RB_Manuell.UseVisualStyleBackColor = True
        '
        'RB_Automatisch
        '
        Me.RB_Automatisch.AutoSize = True
        Me.RB_Automatisch.Checked = True
        Me.RB_Automatisch.Location = New System.Drawing.Point(108, 23)
        Me.RB_Automatisch.Name = "RB_Automatisch"
        Me.RB_Automatisch.Size = New System.Drawing.Size(246, 17)
        Me.RB_Automatisch.TabIndex = 1
        Me.RB_Automatisch.TabStop = True
        Me.RB_Automatisch.Text = "Automatically change to the specified file name"
        Me.RB_Automatisch.UseVisualStyleBackColor = True
        '
        'RB_NichtAendern
        '
        Me.RB_NichtAendern.AutoSize = True
        Me.RB_NichtAendern.Location = New System.Drawing.Point(6, 23)
        Me.RB_NichtAendern.Name = "RB_NichtAendern"
        Me.RB_NichtAendern.Size = New System.Drawing.Size(96, 17)
        Me.RB_NichtAendern.TabIndex = 0
        Me.RB_NichtAendern.Text = "Do not change"
        Me.RB_NichtAendern.UseVisualStyleBackColor = True
        '
        'CheckBox_CreateBackup
        '
        Me.CheckBox_CreateBackup.AutoCheck = False
        Me.CheckBox_CreateBackup.AutoSize = True
        Me.CheckBox_CreateBackup.Checked = True
        Me.CheckBox_CreateBackup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_CreateBackup.Location = New System.Drawing.Point(15, 159)
        Me.CheckBox_CreateBackup.Name = "CheckBox_CreateBackup"
        Me.CheckBox_CreateBackup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox_CreateBackup.Size = New System.Drawing.Size(96, 17)
        Me.CheckBox_CreateBackup.TabIndex = 20
        Me.CheckBox_CreateBackup.Text = "Create backup"
        Me.CheckBox_CreateBackup.UseVisualStyleBackColor = True
        '
        'ComboBox_Icon
        '
        Me.ComboBox_Icon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox_Icon.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox_Icon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Icon.FormattingEnabled = True
        Me.ComboBox_Icon.Location = New System.Drawing.Point(225, 129)
        Me.ComboBox_Icon.Name = "ComboBox_Icon"
        Me.ComboBox_Icon.Size = New System.Drawing.Size(477, 21)
        Me.ComboBox_Icon.TabIndex = 18
        '
        'Label1_Icon
        '
        Me.Label1_Icon.AutoSize = True
        Me.Label1_Icon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_Icon.Location = New System.Drawing.Point(17, 132)
        Me.Label1_Icon.Name = "Label1_Icon"
        Me.Label1_Icon.Size = New System.Drawing.Size(31, 13)
        Me.Label1_Icon.TabIndex = 17
        Me.Label1_Icon.Text = "Icon:"
        '
        'ComboBox_XCOM2Language
        '
        Me.ComboBox_XCOM2Language.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox_XCOM2Language.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox_XCOM2Language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_XCOM2Language.FormattingEnabled = True
        Me.ComboBox_XCOM2Language.Location = New System.Drawing.Point(225, 102)
        Me.ComboBox_XCOM2Language.Name = "ComboBox_XCOM2Language"
        Me.ComboBox_XCOM2Language.Size = New System.Drawing.Size(477, 21)
        Me.ComboBox_XCOM2Language.TabIndex = 16
        '
        'Label_GameLanguage_XCOM2
        '
        Me.Label_GameLanguage_XCOM2.AutoSize = True
        Me.Label_GameLanguage_XCOM2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_GameLanguage_XCOM2.Location = New System.Drawing.Point(17, 105)
        Me.Label_GameLanguage_XCOM2.Name = "Label_GameLanguage_XCOM2"
        Me.Label_GameLanguage_XCOM2.Size = New System.Drawing.Size(104, 13)
        Me.Label_GameLanguage_XCOM2.TabIndex = 15
        Me.Label_GameLanguage_XCOM2.Text = "XCOM2 - Language:"
        '
        'ComboBox_XCOM1Language
        '
        Me.ComboBox_XCOM1Language.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox_XCOM1Language.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox_XCOM1Language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_XCOM1Language.FormattingEnabled = True
        Me.ComboBox_XCOM1Language.Location = New System.Drawing.Point(225, 75)
        Me.ComboBox_XCOM1Language.Name = "ComboBox_XCOM1Language"
        Me.ComboBox_XCOM1Language.Size = New System.Drawing.Size(477, 21)
        Me.ComboBox_XCOM1Language.TabIndex = 14
        '
        'ComboBox_GuiLanguage
        '
        Me.ComboBox_GuiLanguage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox_GuiLanguage.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox_GuiLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_GuiLanguage.FormattingEnabled = True
        Me.ComboBox_GuiLanguage.Location = New System.Drawing.Point(225, 48)
        Me.ComboBox_GuiLanguage.Name = "ComboBox_GuiLanguage"
        Me.ComboBox_GuiLanguage.Size = New System.Drawing.Size(477, 21)
        Me.ComboBox_GuiLanguage.TabIndex = 13
        '
        'Label_GameLanguage_XCOM1
        '
        Me.Label_GameLanguage_XCOM1.AutoSize = True
        Me.Label_GameLanguage_XCOM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_GameLanguage_XCOM1.Location = New System.Drawing.Point(17, 78)
        Me.Label_GameLanguage_XCOM1.Name = "Label_GameLanguage_XCOM1"
        Me.Label_GameLanguage_XCOM1.Size = New System.Drawing.Size(104, 13)
        Me.Label_GameLanguage_XCOM1.TabIndex = 12
        Me.Label_GameLanguage_XCOM1.Text = "XCOM1 - Language:"
        '
        'label_GuiLanguage
        '
        Me.label_GuiLanguage.AutoSize = True
        Me.label_GuiLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_GuiLanguage.Location = New System.Drawing.Point(17, 51)
        Me.label_GuiLanguage.Name = "label_GuiLanguage"
        Me.label_GuiLanguage.Size = New System.Drawing.Size(86, 13)
        Me.label_GuiLanguage.TabIndex = 9
        Me.label_GuiLanguage.Text = "GUI - Language:"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Information"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label_Background_Image_Unknown_XCOMVersion)
        Me.GroupBox1.Controls.Add(Me.Label_Background_Image_XCOM2)
        Me.GroupBox1.Controls.Add(Me.Label_Background_XCOM1)
        Me.GroupBox1.Controls.Add(Me.PictureBox_Unknown)
        Me.GroupBox1.Controls.Add(Me.PictureBox_XCOM2)
        Me.GroupBox1.Controls.Add(Me.PictureBox_XCOM1)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox1.Location = New System.Drawing.Point(12, 265)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(710, 271)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Backgroundimages"
        '
        'Label_Background_Image_Unknown_XCOMVersion
        '
        Me.Label_Background_Image_Unknown_XCOMVersion.Location = New System.Drawing.Point(500, 26)
        Me.Label_Background_Image_Unknown_XCOMVersion.Name = "Label_Background_Image_Unknown_XCOMVersion"
        Me.Label_Background_Image_Unknown_XCOMVersion.Size = New System.Drawing.Size(190, 38)
        Me.Label_Background_Image_Unknown_XCOMVersion.TabIndex = 5
        Me.Label_Background_Image_Unknown_XCOMVersion.Text = "Backgroundimage unknown XCOM-version"
        Me.Label_Background_Image_Unknown_XCOMVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Background_Image_XCOM2
        '
        Me.Label_Background_Image_XCOM2.Location = New System.Drawing.Point(260, 26)
        Me.Label_Background_Image_XCOM2.Name = "Label_Background_Image_XCOM2"
        Me.Label_Background_Image_XCOM2.Size = New System.Drawing.Size(190, 38)
        Me.Label_Background_Image_XCOM2.TabIndex = 4
        Me.Label_Background_Image_XCOM2.Text = "Backgroundimage XCOM 2"
        Me.Label_Background_Image_XCOM2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Background_XCOM1
        '
        Me.Label_Background_XCOM1.Location = New System.Drawing.Point(20, 26)
        Me.Label_Background_XCOM1.Name = "Label_Background_XCOM1"
        Me.Label_Background_XCOM1.Size = New System.Drawing.Size(190, 38)
        Me.Label_Background_XCOM1.TabIndex = 3
        Me.Label_Background_XCOM1.Text = "Backgroundimage XCOM 1"
        Me.Label_Background_XCOM1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox_Unknown
        '
        Me.PictureBox_Unknown.Image = My.Resources.Resources.UnknownVersion
        Me.PictureBox_Unknown.Location = New System.Drawing.Point(490, 71)
        Me.PictureBox_Unknown.Name = "PictureBox_Unknown"
        Me.PictureBox_Unknown.Size = New System.Drawing.Size(210, 188)
        Me.PictureBox_Unknown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_Unknown.TabIndex = 2
        Me.PictureBox_Unknown.TabStop = False
        '
        'PictureBox_XCOM2
        '
        Me.PictureBox_XCOM2.Image = My.Resources.Resources.Pic_XCOM2_SCREENSHOT
        Me.PictureBox_XCOM2.Location = New System.Drawing.Point(250, 71)
        Me.PictureBox_XCOM2.Name = "PictureBox_XCOM2"
        Me.PictureBox_XCOM2.Size = New System.Drawing.Size(210, 188)
        Me.PictureBox_XCOM2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_XCOM2.TabIndex = 1
        Me.PictureBox_XCOM2.TabStop = False
        '
        'PictureBox_XCOM1
        '
        Me.PictureBox_XCOM1.Image = My.Resources.Resources.Pic_XCOM1_SCREENSHOT
        Me.PictureBox_XCOM1.Location = New System.Drawing.Point(10, 71)
        Me.PictureBox_XCOM1.Name = "PictureBox_XCOM1"
        Me.PictureBox_XCOM1.Size = New System.Drawing.Size(210, 188)
        Me.PictureBox_XCOM1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_XCOM1.TabIndex = 0
        Me.PictureBox_XCOM1.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Unterstütze Bildformate (*.jpg;*.png)|*.jpg;*.png"
        Me.OpenFileDialog1.RestoreDirectory = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(730, 548)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox_paths)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(720, 591)
        Me.Name = "Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        CType(Me.datagridview_openxcom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_paths.ResumeLayout(False)
        Me.GroupBox_paths.PerformLayout()
        Me.Groupbox_DisplayedName.ResumeLayout(False)
        Me.Groupbox_DisplayedName.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox_Unknown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_XCOM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_XCOM1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button_openxcom As Button
    Friend WithEvents datagridview_openxcom As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents label_openxcom_path As Label
    Friend WithEvents GroupBox_paths As GroupBox
    Friend WithEvents Label_GameLanguage_XCOM1 As Label
    Friend WithEvents label_GuiLanguage As Label
    Friend WithEvents ComboBox_GuiLanguage As ComboBox
    Friend WithEvents ComboBox_XCOM1Language As ComboBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ComboBox_XCOM2Language As ComboBox
    Friend WithEvents Label_GameLanguage_XCOM2 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label_Background_Image_Unknown_XCOMVersion As Label
    Friend WithEvents Label_Background_Image_XCOM2 As Label
    Friend WithEvents Label_Background_XCOM1 As Label
    Friend WithEvents PictureBox_Unknown As PictureBox
    Friend WithEvents PictureBox_XCOM2 As PictureBox
    Friend WithEvents PictureBox_XCOM1 As PictureBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ComboBox_Icon As ComboBox
    Friend WithEvents Label1_Icon As Label
    Friend WithEvents CheckBox_CreateBackup As CheckBox
    Friend WithEvents Groupbox_DisplayedName As GroupBox
    Friend WithEvents RB_Manuell As RadioButton
    Friend WithEvents RB_Automatisch As RadioButton
    Friend WithEvents RB_NichtAendern As RadioButton
    Friend WithEvents CheckBox_SupressMessageBoxes As CheckBox
    Friend WithEvents CheckBox_OverwriteBackup As CheckBox
    Friend WithEvents CheckBox_BackgroundMusic As CheckBox
End Class
