<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CodeBehind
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
        Me.Code = New System.Windows.Forms.RichTextBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Code
        '
        Me.Code.AcceptsTab = True
        Me.Code.Location = New System.Drawing.Point(2, 2)
        Me.Code.Name = "Code"
        Me.Code.Size = New System.Drawing.Size(796, 419)
        Me.Code.TabIndex = 0
        Me.Code.Text = ""
        Me.Code.WordWrap = False
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(296, 428)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 33)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(377, 428)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(75, 33)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'CodeBehind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 473)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.Code)
        Me.Name = "CodeBehind"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CodeBehind"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Code As RichTextBox
    Friend WithEvents SaveButton As Button
    Friend WithEvents CancelButton As Button
End Class
