<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Changelog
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
        Me.TextBox_Changelog = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBox_Changelog
        '
        Me.TextBox_Changelog.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TextBox_Changelog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_Changelog.ForeColor = System.Drawing.Color.White
        Me.TextBox_Changelog.Multiline = True
        Me.TextBox_Changelog.Name = "TextBox_Changelog"
        Me.TextBox_Changelog.ReadOnly = True
        Me.TextBox_Changelog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_Changelog.TabIndex = 0
        '
        'Changelog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.TextBox_Changelog)
        Me.Icon = My.Resources.Resources.Icon_16
        Me.Name = "Changelog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Changelog"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox_Changelog As System.Windows.Forms.TextBox
End Class
