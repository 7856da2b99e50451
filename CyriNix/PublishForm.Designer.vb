<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PublishForm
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
        Me.PagesCheckedListBox = New System.Windows.Forms.CheckedListBox()
        Me.PublishButton = New Guna.UI2.WinForms.Guna2Button()
        Me.SuspendLayout()
        '
        'PagesCheckedListBox
        '
        Me.PagesCheckedListBox.CheckOnClick = True
        Me.PagesCheckedListBox.Location = New System.Drawing.Point(12, 12)
        Me.PagesCheckedListBox.Name = "PagesCheckedListBox"
        Me.PagesCheckedListBox.Size = New System.Drawing.Size(194, 304)
        Me.PagesCheckedListBox.TabIndex = 0
        '
        'PublishButton
        '
        Me.PublishButton.Animated = True
        Me.PublishButton.BackColor = System.Drawing.Color.Transparent
        Me.PublishButton.BorderRadius = 5
        Me.PublishButton.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.PublishButton.ForeColor = System.Drawing.Color.White
        Me.PublishButton.Location = New System.Drawing.Point(21, 336)
        Me.PublishButton.Name = "PublishButton"
        Me.PublishButton.ShadowDecoration.Enabled = True
        Me.PublishButton.ShadowDecoration.Shadow = New System.Windows.Forms.Padding(-1, -1, 5, 5)
        Me.PublishButton.Size = New System.Drawing.Size(180, 45)
        Me.PublishButton.TabIndex = 1
        Me.PublishButton.Text = "Publish"
        '
        'PublishForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(218, 393)
        Me.Controls.Add(Me.PagesCheckedListBox)
        Me.Controls.Add(Me.PublishButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "PublishForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Publish"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PagesCheckedListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents PublishButton As Guna.UI2.WinForms.Guna2Button
End Class
