<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class VersionUpdate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.UpgradeButton = New Guna.UI2.WinForms.Guna2Button()
        Me.SuspendLayout()
        '
        'UpgradeButton
        '
        Me.UpgradeButton.Animated = True
        Me.UpgradeButton.BackColor = System.Drawing.Color.Transparent
        Me.UpgradeButton.BorderRadius = 5
        Me.UpgradeButton.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.UpgradeButton.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.UpgradeButton.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.UpgradeButton.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.UpgradeButton.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.UpgradeButton.ForeColor = System.Drawing.Color.White
        Me.UpgradeButton.Location = New System.Drawing.Point(21, 336)
        Me.UpgradeButton.Name = "UpgradeButton"
        Me.UpgradeButton.ShadowDecoration.Enabled = True
        Me.UpgradeButton.ShadowDecoration.Shadow = New System.Windows.Forms.Padding(-1, -1, 5, 5)
        Me.UpgradeButton.Size = New System.Drawing.Size(180, 45)
        Me.UpgradeButton.TabIndex = 0
        Me.UpgradeButton.Text = "Upgrade"
        '
        'VersionUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(218, 393)
        Me.Controls.Add(Me.UpgradeButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "VersionUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Version Update"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents UpgradeButton As Guna.UI2.WinForms.Guna2Button
End Class
