<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MessageBox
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.OKButton = New Guna.UI2.WinForms.Guna2Button()
        Me.CancelButton = New Guna.UI2.WinForms.Guna2Button()
        Me.YesButton = New Guna.UI2.WinForms.Guna2Button()
        Me.NoButton = New Guna.UI2.WinForms.Guna2Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.WebBrowser1)
        Me.Panel1.Location = New System.Drawing.Point(1, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(466, 332)
        Me.Panel1.TabIndex = 0
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(466, 332)
        Me.WebBrowser1.TabIndex = 0
        '
        'OKButton
        '
        Me.OKButton.Animated = True
        Me.OKButton.BackColor = System.Drawing.Color.Transparent
        Me.OKButton.BorderRadius = 5
        Me.OKButton.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.OKButton.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.OKButton.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.OKButton.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.OKButton.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.OKButton.ForeColor = System.Drawing.Color.White
        Me.OKButton.Location = New System.Drawing.Point(87, 338)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.ShadowDecoration.Enabled = True
        Me.OKButton.ShadowDecoration.Shadow = New System.Windows.Forms.Padding(-1, -1, 5, 5)
        Me.OKButton.Size = New System.Drawing.Size(75, 36)
        Me.OKButton.TabIndex = 5
        Me.OKButton.Text = "OK"
        '
        'CancelButton
        '
        Me.CancelButton.Animated = True
        Me.CancelButton.BackColor = System.Drawing.Color.Transparent
        Me.CancelButton.BorderRadius = 5
        Me.CancelButton.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.CancelButton.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.CancelButton.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CancelButton.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.CancelButton.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CancelButton.ForeColor = System.Drawing.Color.White
        Me.CancelButton.Location = New System.Drawing.Point(168, 338)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.ShadowDecoration.Enabled = True
        Me.CancelButton.ShadowDecoration.Shadow = New System.Windows.Forms.Padding(-1, -1, 5, 5)
        Me.CancelButton.Size = New System.Drawing.Size(75, 36)
        Me.CancelButton.TabIndex = 6
        Me.CancelButton.Text = "Cancel"
        '
        'YesButton
        '
        Me.YesButton.Animated = True
        Me.YesButton.BackColor = System.Drawing.Color.Transparent
        Me.YesButton.BorderRadius = 5
        Me.YesButton.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.YesButton.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.YesButton.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.YesButton.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.YesButton.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.YesButton.ForeColor = System.Drawing.Color.White
        Me.YesButton.Location = New System.Drawing.Point(249, 338)
        Me.YesButton.Name = "YesButton"
        Me.YesButton.ShadowDecoration.Enabled = True
        Me.YesButton.ShadowDecoration.Shadow = New System.Windows.Forms.Padding(-1, -1, 5, 5)
        Me.YesButton.Size = New System.Drawing.Size(75, 36)
        Me.YesButton.TabIndex = 7
        Me.YesButton.Text = "Yes"
        '
        'NoButton
        '
        Me.NoButton.Animated = True
        Me.NoButton.BackColor = System.Drawing.Color.Transparent
        Me.NoButton.BorderRadius = 5
        Me.NoButton.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.NoButton.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.NoButton.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.NoButton.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NoButton.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.NoButton.ForeColor = System.Drawing.Color.White
        Me.NoButton.Location = New System.Drawing.Point(330, 338)
        Me.NoButton.Name = "NoButton"
        Me.NoButton.ShadowDecoration.Enabled = True
        Me.NoButton.ShadowDecoration.Shadow = New System.Windows.Forms.Padding(-1, -1, 5, 5)
        Me.NoButton.Size = New System.Drawing.Size(75, 36)
        Me.NoButton.TabIndex = 8
        Me.NoButton.Text = "No"
        '
        'MessageBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(484, 399)
        Me.ControlBox = False
        Me.Controls.Add(Me.NoButton)
        Me.Controls.Add(Me.YesButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MessageBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Message"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents OKButton As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents CancelButton As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents YesButton As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents NoButton As Guna.UI2.WinForms.Guna2Button
End Class
