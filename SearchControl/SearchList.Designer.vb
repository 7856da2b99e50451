Imports SharedClass

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SearchList))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.PageNumberLabel = New System.Windows.Forms.Label()
        Me.PageSizeLabel = New System.Windows.Forms.Label()
        Me.PageNumberComboBox = New System.Windows.Forms.ComboBox()
        Me.PageSizeComboBox = New System.Windows.Forms.ComboBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.SearchButton = New System.Windows.Forms.PictureBox()
        Me.SearchText = New System.Windows.Forms.TextBox()
        CType(Me.SearchButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(5, 32)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(539, 247)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'PageNumberLabel
        '
        Me.PageNumberLabel.AutoSize = True
        Me.PageNumberLabel.Location = New System.Drawing.Point(440, 286)
        Me.PageNumberLabel.Name = "PageNumberLabel"
        Me.PageNumberLabel.Size = New System.Drawing.Size(32, 13)
        Me.PageNumberLabel.TabIndex = 1
        Me.PageNumberLabel.Text = "Page"
        '
        'PageSizeLabel
        '
        Me.PageSizeLabel.AutoSize = True
        Me.PageSizeLabel.Location = New System.Drawing.Point(274, 286)
        Me.PageSizeLabel.Name = "PageSizeLabel"
        Me.PageSizeLabel.Size = New System.Drawing.Size(55, 13)
        Me.PageSizeLabel.TabIndex = 2
        Me.PageSizeLabel.Text = "Page Size"
        '
        'PageNumberComboBox
        '
        Me.PageNumberComboBox.FormattingEnabled = True
        Me.PageNumberComboBox.Location = New System.Drawing.Point(478, 283)
        Me.PageNumberComboBox.Name = "PageNumberComboBox"
        Me.PageNumberComboBox.Size = New System.Drawing.Size(65, 21)
        Me.PageNumberComboBox.TabIndex = 3
        '
        'PageSizeComboBox
        '
        Me.PageSizeComboBox.FormattingEnabled = True
        Me.PageSizeComboBox.Items.AddRange(New Object() {"10", "50", "100", "200", "500", "1000"})
        Me.PageSizeComboBox.Location = New System.Drawing.Point(335, 283)
        Me.PageSizeComboBox.Name = "PageSizeComboBox"
        Me.PageSizeComboBox.Size = New System.Drawing.Size(65, 21)
        Me.PageSizeComboBox.TabIndex = 4
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Location = New System.Drawing.Point(6, 10)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(60, 13)
        Me.TitleLabel.TabIndex = 5
        Me.TitleLabel.Text = "Search List"
        '
        'SearchButton
        '
        Me.SearchButton.Image = CType(resources.GetObject("SearchButton.Image"), System.Drawing.Image)
        Me.SearchButton.Location = New System.Drawing.Point(523, 6)
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(20, 20)
        Me.SearchButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.SearchButton.TabIndex = 6
        Me.SearchButton.TabStop = False
        '
        'SearchText
        '
        Me.SearchText.Location = New System.Drawing.Point(398, 6)
        Me.SearchText.Name = "SearchText"
        Me.SearchText.Size = New System.Drawing.Size(121, 20)
        Me.SearchText.TabIndex = 7
        '
        'SearchList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SearchText)
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.PageSizeComboBox)
        Me.Controls.Add(Me.PageNumberComboBox)
        Me.Controls.Add(Me.PageSizeLabel)
        Me.Controls.Add(Me.PageNumberLabel)
        Me.Controls.Add(Me.ListView1)
        Me.Name = "SearchList"
        Me.Size = New System.Drawing.Size(551, 313)
        CType(Me.SearchButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents ListView1 As Windows.Forms.ListView
    Friend WithEvents PageNumberLabel As Windows.Forms.Label
    Friend WithEvents PageSizeLabel As Windows.Forms.Label
    Friend WithEvents PageNumberComboBox As Windows.Forms.ComboBox
    Friend WithEvents PageSizeComboBox As Windows.Forms.ComboBox
    Friend WithEvents TitleLabel As Windows.Forms.Label
    Friend WithEvents SearchButton As Windows.Forms.PictureBox
    Friend WithEvents SearchText As Windows.Forms.TextBox
End Class
