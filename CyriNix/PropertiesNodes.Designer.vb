<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PropertiesNodes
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ListDataModel = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.CancelButton = New Guna.UI2.WinForms.Guna2Button()
        Me.OKButton = New Guna.UI2.WinForms.Guna2Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ListDataModel, Me.DataColumn, Me.Column1})
        Me.DataGridView1.Location = New System.Drawing.Point(-2, 1)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(488, 193)
        Me.DataGridView1.TabIndex = 1
        '
        'ListDataModel
        '
        Me.ListDataModel.HeaderText = "Data Model"
        Me.ListDataModel.Name = "ListDataModel"
        Me.ListDataModel.Width = 160
        '
        'DataColumn
        '
        Me.DataColumn.HeaderText = "Data Column"
        Me.DataColumn.Name = "DataColumn"
        Me.DataColumn.Width = 160
        '
        'Column1
        '
        Me.Column1.HeaderText = "Icon"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 120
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
        Me.CancelButton.Location = New System.Drawing.Point(237, 200)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.ShadowDecoration.Enabled = True
        Me.CancelButton.ShadowDecoration.Shadow = New System.Windows.Forms.Padding(-1, -1, 5, 5)
        Me.CancelButton.Size = New System.Drawing.Size(82, 27)
        Me.CancelButton.TabIndex = 4
        Me.CancelButton.Text = "Cancel"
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
        Me.OKButton.Location = New System.Drawing.Point(149, 200)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.ShadowDecoration.Enabled = True
        Me.OKButton.ShadowDecoration.Shadow = New System.Windows.Forms.Padding(-1, -1, 5, 5)
        Me.OKButton.Size = New System.Drawing.Size(82, 27)
        Me.OKButton.TabIndex = 3
        Me.OKButton.Text = "OK"
        '
        'PropertiesNodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(488, 236)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "PropertiesNodes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Nodes Property"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents CancelButton As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents OKButton As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents ListDataModel As DataGridViewComboBoxColumn
    Friend WithEvents DataColumn As DataGridViewComboBoxColumn
    Friend WithEvents Column1 As DataGridViewComboBoxColumn
End Class
