<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Info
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Info))
        Me.Label_programmname = New System.Windows.Forms.Label()
        Me.Label_programierer = New System.Windows.Forms.Label()
        Me.Label_dr_johnson_deutsch = New System.Windows.Forms.Label()
        Me.Label_dr_johnson_english = New System.Windows.Forms.Label()
        Me.Label_version = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_programmname
        '
        Me.Label_programmname.AutoSize = True
        Me.Label_programmname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_programmname.Location = New System.Drawing.Point(333, 24)
        Me.Label_programmname.Name = "Label_programmname"
        Me.Label_programmname.Size = New System.Drawing.Size(154, 16)
        Me.Label_programmname.TabIndex = 0
        Me.Label_programmname.Text = "OPENXCOM - TRAINER"
        '
        'Label_programierer
        '
        Me.Label_programierer.AutoSize = True
        Me.Label_programierer.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_programierer.Location = New System.Drawing.Point(258, 92)
        Me.Label_programierer.Name = "Label_programierer"
        Me.Label_programierer.Size = New System.Drawing.Size(304, 18)
        Me.Label_programierer.TabIndex = 1
        Me.Label_programierer.Text = "2015 - 2019 by Sysatia - Wer machts :-)"
        '
        'Label_dr_johnson_deutsch
        '
        Me.Label_dr_johnson_deutsch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_dr_johnson_deutsch.AutoSize = True
        Me.Label_dr_johnson_deutsch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_dr_johnson_deutsch.Location = New System.Drawing.Point(87, 225)
        Me.Label_dr_johnson_deutsch.Name = "Label_dr_johnson_deutsch"
        Me.Label_dr_johnson_deutsch.Size = New System.Drawing.Size(647, 16)
        Me.Label_dr_johnson_deutsch.TabIndex = 2
        Me.Label_dr_johnson_deutsch.Text = "-- Dr. Johnson -- „Der, so sich zum Tier macht, befreit sich von dem Leid, ein Me" &
    "nsch zu sein"" -- Dr. Johnson -- "
        '
        'Label_dr_johnson_english
        '
        Me.Label_dr_johnson_english.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_dr_johnson_english.AutoSize = True
        Me.Label_dr_johnson_english.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_dr_johnson_english.Location = New System.Drawing.Point(105, 225)
        Me.Label_dr_johnson_english.Name = "Label_dr_johnson_english"
        Me.Label_dr_johnson_english.Size = New System.Drawing.Size(610, 16)
        Me.Label_dr_johnson_english.TabIndex = 3
        Me.Label_dr_johnson_english.Text = "-- Dr. Johnson -- „He who makes a beast of himself gets rid of the pain of being " &
    "a man"" -- Dr. Johnson -- "
        '
        'Label_version
        '
        Me.Label_version.AutoSize = True
        Me.Label_version.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_version.Location = New System.Drawing.Point(368, 60)
        Me.Label_version.Name = "Label_version"
        Me.Label_version.Size = New System.Drawing.Size(55, 16)
        Me.Label_version.TabIndex = 6
        Me.Label_version.Text = "v.0.8.0.0"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.Pic_XCOM2_SCREENSHOT
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(593, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(220, 200)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 5
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.Pic_XCOM1_SCREENSHOT
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(7, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(220, 200)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'Info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(820, 255)
        Me.Controls.Add(Me.Label_version)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label_dr_johnson_english)
        Me.Controls.Add(Me.Label_dr_johnson_deutsch)
        Me.Controls.Add(Me.Label_programierer)
        Me.Controls.Add(Me.Label_programmname)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Information"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label_programmname As Label
    Friend WithEvents Label_programierer As Label
    Friend WithEvents Label_dr_johnson_deutsch As Label
    Friend WithEvents Label_dr_johnson_english As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label_version As Label
End Class
