<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PropertiesColumns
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.OKButton = New Guna.UI2.WinForms.Guna2Button()
        Me.CancelButton = New Guna.UI2.WinForms.Guna2Button()
        Me.DataColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.HeaderText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnWidth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sort = New System.Windows.Forms.DataGridViewComboBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataColumn, Me.HeaderText, Me.ColumnWidth, Me.Sort})
        Me.DataGridView1.Location = New System.Drawing.Point(1, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(488, 193)
        Me.DataGridView1.TabIndex = 0
        '
        'OKButton
        '
        Me.OKButton.BackColor = System.Drawing.Color.Transparent
        Me.OKButton.BorderRadius = 5
        Me.OKButton.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.OKButton.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.OKButton.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.OKButton.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.OKButton.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.OKButton.ForeColor = System.Drawing.Color.White
        Me.OKButton.Location = New System.Drawing.Point(152, 200)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.ShadowDecoration.Enabled = True
        Me.OKButton.ShadowDecoration.Shadow = New System.Windows.Forms.Padding(-1, -1, 5, 5)
        Me.OKButton.Size = New System.Drawing.Size(82, 27)
        Me.OKButton.TabIndex = 1
        Me.OKButton.Text = "OK"
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.Color.Transparent
        Me.CancelButton.BorderRadius = 5
        Me.CancelButton.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.CancelButton.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.CancelButton.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CancelButton.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.CancelButton.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CancelButton.ForeColor = System.Drawing.Color.White
        Me.CancelButton.Location = New System.Drawing.Point(240, 200)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.ShadowDecoration.Enabled = True
        Me.CancelButton.ShadowDecoration.Shadow = New System.Windows.Forms.Padding(-1, -1, 5, 5)
        Me.CancelButton.Size = New System.Drawing.Size(82, 27)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.Text = "Cancel"
        '
        'DataColumn
        '
        Me.DataColumn.HeaderText = "Column"
        Me.DataColumn.Name = "DataColumn"
        Me.DataColumn.Width = 150
        '
        'HeaderText
        '
        Me.HeaderText.HeaderText = "Header Text"
        Me.HeaderText.Name = "HeaderText"
        Me.HeaderText.Width = 150
        '
        'ColumnWidth
        '
        Me.ColumnWidth.HeaderText = "Width"
        Me.ColumnWidth.Name = "ColumnWidth"
        Me.ColumnWidth.Width = 60
        '
        'Sort
        '
        Me.Sort.HeaderText = "Sort"
        Me.Sort.Items.AddRange(New Object() {"", "ASC", "DESC"})
        Me.Sort.Name = "Sort"
        Me.Sort.Width = 60
        '
        'PropertiesColumns
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(491, 239)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "PropertiesColumns"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Column Properties"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents OKButton As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents CancelButton As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents DataColumn As DataGridViewComboBoxColumn
    Friend WithEvents HeaderText As DataGridViewTextBoxColumn
    Friend WithEvents ColumnWidth As DataGridViewTextBoxColumn
    Friend WithEvents Sort As DataGridViewComboBoxColumn
End Class
