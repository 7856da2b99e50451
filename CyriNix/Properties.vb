' Shows a tool window whose two-column grid lists the selected designer item's properties as
' name/value rows and writes edits back to the model held by Form1. Every edit and button click
' updates the model first, then redraws the page through Form1.DrawForm, then points Form1's
' selection at the rebuilt control or column, and only then refills the grid through FillGrid. The
' helper subs append groups of rows to the grid. Choice-type values use combo-box cells whose
' value must be one of their own items, so each helper fills the items first and then selects the
' matching one.
Imports System.ComponentModel
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Properties
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base class is disposed in Finally, so it still runs if disposing the component
            ' list throws.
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
        Me.PropertiesGridView = New System.Windows.Forms.DataGridView()
        Me.PropertyName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PropertyValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.PropertiesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'PropertiesGridView
        Me.PropertiesGridView.AllowUserToAddRows = False
        Me.PropertiesGridView.AllowUserToDeleteRows = False
        Me.PropertiesGridView.AllowUserToResizeRows = False
        Me.PropertiesGridView.BackgroundColor = System.Drawing.SystemColors.Window
        Me.PropertiesGridView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PropertiesGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PropertiesGridView.ColumnHeadersVisible = False
        Me.PropertiesGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PropertyName, Me.PropertyValue})
        Me.PropertiesGridView.Location = New System.Drawing.Point(0, 0)
        Me.PropertiesGridView.Name = "PropertiesGridView"
        Me.PropertiesGridView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.PropertiesGridView.RowHeadersVisible = False
        Me.PropertiesGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.PropertiesGridView.Size = New System.Drawing.Size(257, 380)
        Me.PropertiesGridView.TabIndex = 3
        'PropertyName
        Me.PropertyName.HeaderText = "Column1"
        Me.PropertyName.Name = "PropertyName"
        Me.PropertyName.ReadOnly = True
        Me.PropertyName.Width = 110
        'PropertyValue
        Me.PropertyValue.HeaderText = "Column1"
        Me.PropertyValue.Name = "PropertyValue"
        Me.PropertyValue.Width = 130
        'OpenFileDialog1
        Me.OpenFileDialog1.Filter = "Image Files|*.bmp;*.gif;*jpg;*.jpeg|All Files|*.*"
        Me.OpenFileDialog1.Title = "Load Image"
        'Properties
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(258, 382)
        Me.Controls.Add(Me.PropertiesGridView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Properties"
        Me.Text = "Properties"
        Me.TopMost = True
        CType(Me.PropertiesGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PropertiesGridView As DataGridView
    Friend WithEvents PropertyName As DataGridViewTextBoxColumn
    Friend WithEvents PropertyValue As DataGridViewTextBoxColumn
    Friend WithEvents OpenFileDialog1 As OpenFileDialog

    ''' <summary>
    ''' Its only use is to encrypt a new LoginPassword with Form1.APIToken before that value reaches
    ''' the model.
    ''' </summary>
    Dim Encrypt As New Encrypt()

    ''' <summary>
    ''' An edited value goes into the model through Form1.UpdateModel: of the selected grid or list
    ''' column, of the page when Form1 itself is selected, else of the selected control. The page's
    ''' Location is its left,top; Caption is the text of the caption label; a new LoginPassword is
    ''' stored encrypted with the API token. A rename carries over to the controls that name the
    ''' control as their container or caption. The page is redrawn, the selection pointed at the
    ''' redrawn control or column, and the grid refilled (after this event, as it rebuilds rows).
    ''' </summary>
    Private Sub PropertiesGridView_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles PropertiesGridView.CellEndEdit
        ' Column 0 holds the property name and column 1 holds its value.
        Dim Name As String = PropertiesGridView.Rows(e.RowIndex).Cells(0).Value
        ' A cleared cell has no value, so Nothing becomes an empty string before any comparison or
        ' Split below.
        Dim Value As String = If(PropertiesGridView.Rows(e.RowIndex).Cells(1).Value, "").ToString
        ' A selected grid column takes precedence over a selected list-view column; both are held
        ' as Object so that .Name resolves late-bound on either type.
        Dim Column As Object = If(Form1.SelectedColumn, CObj(Form1.SelectedListViewColumn))
        If Column Is Nothing And Form1.SelectedControl Is Nothing Then Exit Sub
        Dim Selected As String = If(Column Is Nothing, Form1.SelectedControl.Name, Column.Name)
        Dim Target As String = Selected
        Try
            ' A colour the page can't draw is refused before it is stored.
            If Name.EndsWith("Color") AndAlso Value > "" Then ColorTranslator.FromHtml(Value)
            ' Form1 with no column selected means the page itself, whose properties are stored on
            ' the page model rather than on a control entry.
            If Selected = "Form1" And Column Is Nothing Then
                If Name = "Location" Then
                    ' The value is split on the comma, so "10,20" stores left "10" and top "20".
                    ' With no comma, index 1 throws after left is already stored, and the Catch
                    ' logs it.
                    Form1.UpdateModel(Form1.SelectedForm, "left", Value.Split(",")(0))
                    Form1.UpdateModel(Form1.SelectedForm, "top", Value.Split(",")(1))
                ElseIf Name <> "Name" Then
                    Form1.UpdateModel(Form1.SelectedForm, Name, Value)
                End If
            Else
                Select Case Name
                    Case "Caption" : Target = Form1.GetModel(Form1.SelectedForm, Selected, "caption") : Name = "Text"
                    Case "Date/Time" : Name = "datetime"
                    ' The masked placeholder means the password was not retyped. Exit Sub inside
                    ' the Try leaves before the redraw, the reselection and the refill.
                    Case "LoginPassword" : If Value = "************" Then Exit Sub Else Value = Encrypt.EncryptString(Value, Form1.APIToken)
                End Select
                ' VB string comparison treats Nothing as empty, so this holds only for a non-empty
                ' target name.
                If Target > "" Then Form1.UpdateModel(Form1.SelectedForm, Target, Name, Value)
                If Name = "Name" Then
                    For Each fc In Form1.GetModelForm(Form1.SelectedForm).formControls
                        If fc.inControl = Selected Then fc.inControl = Value
                        If fc.caption = Selected Then fc.caption = Value
                    Next
                    ' From here on, Selected holds the new name, so the lookups after the Try find
                    ' the renamed item on the redrawn page.
                    Selected = Value
                End If
            End If
            Form1.DrawForm()
        Catch ex As Exception
            Console.WriteLine(ex.Message & " | " & ex.StackTrace)
        End Try
        If Form1.SelectedColumn IsNot Nothing Then
            Form1.SelectedColumn = CType(Form1.GetControl(Form1.GetModelControl(Form1.SelectedForm, Selected).Name), DataGridView).Columns(Selected)
        ElseIf Form1.SelectedListViewColumn IsNot Nothing Then
            Form1.SelectedListViewColumn = CType(Form1.GetControl(Form1.GetModelControl(Form1.SelectedForm, Selected).Name), ListView).Columns(Selected)
        ElseIf Selected <> "Form1" Then
            Form1.SelectedControl = Form1.GetControl(Selected)
        End If
        BeginInvoke(New MethodInvoker(AddressOf FillGrid))
    End Sub

    ''' <summary>
    ''' The grid's buttons: Columns and Nodes open their editors on the selected control's model,
    ''' Image picks a picture and copies it into c:\ralmeno\, where DrawForm reads it; these redraw
    ''' the page, so the selection and the grid are renewed. The others (Code) open the script of
    ''' the row's name in CodeBehind.
    ''' </summary>
    Private Sub PropertiesGridView_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles PropertiesGridView.CellContentClick
        ' A click on a header row (index -1) or on an ordinary text cell does nothing; only button
        ' cells act.
        If e.RowIndex < 0 OrElse TypeOf PropertiesGridView.Rows(e.RowIndex).Cells(e.ColumnIndex) IsNot DataGridViewButtonCell Then Exit Sub
        Dim Name As String = PropertiesGridView.Rows(e.RowIndex).Cells(0).Value
        ' Every case relies on a selected control, and its name is taken before any dialog can
        ' change the selection.
        Dim Selected As String = Form1.SelectedControl.Name
        Select Case Name
            ' These dialogs close themselves and are disposed here once closed, so the next one
            ' loads afresh; one disposed while shown would leave the other windows disabled.
            Case "Columns"
                PropertiesColumns.ModelControl = Form1.GetModelControl(Form1.SelectedForm, Selected)
                PropertiesColumns.ShowDialog()
                PropertiesColumns.Dispose()
            Case "Nodes"
                PropertiesNodes.ModelControl = Form1.GetModelControl(Form1.SelectedForm, Selected)
                PropertiesNodes.ShowDialog()
                PropertiesNodes.Dispose()
            Case "Image"
                ' Cancelling the file dialog leaves the model and the grid untouched.
                If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
                Dim Image As String = IO.Path.GetFileName(OpenFileDialog1.FileName)
                ' Only the file name is kept, so a picture with the same name as one already in
                ' the folder overwrites it (the third argument of File.Copy).
                Dim Copy As String = IO.Path.Combine(IO.Path.GetFullPath("c:\ralmeno\"), Image)
                ' When the chosen file is already in that folder, the copy is skipped rather than
                ' copying a file onto itself.
                If Copy <> OpenFileDialog1.FileName Then IO.File.Copy(OpenFileDialog1.FileName, Copy, True)
                ' The model stores only the bare file name, not the source path.
                Form1.UpdateModel(Form1.SelectedForm, Selected, "image", Image)
                Form1.DrawForm()
            Case Else
                CodeBehind.SaveButton.Tag = Name
                CodeBehind.ShowDialog()
                ' Editing a script does not change the page, so the redraw, reselection and refill
                ' below are skipped.
                Exit Sub
        End Select
        If Selected <> "Form1" Then Form1.SelectedControl = Form1.GetControl(Selected)
        FillGrid()
    End Sub
    ''' <summary>
    ''' Appends the DataSource row. RestAPI adds DataModel, DataColumn and IsID rows; MQTT adds
    ''' MQTTClient, Topic and Item rows. Any other stored source leaves the DataSource row with
    ''' nothing selected and adds nothing more.
    ''' </summary>
    Sub AddDataSourceProperty(FormControl As SharedClass.Class1.FormControl)
        Dim DataSourceComboBox As New DataGridViewComboBoxCell()
        DataSourceComboBox.Items.Add("RestAPI")
        DataSourceComboBox.Items.Add("MQTT")

        Dim SchemaTableComboBoxCell As New DataGridViewComboBoxCell()

        Dim SchemaColumnComboBoxCell As New DataGridViewComboBoxCell()

        Dim IsIDTableComboBoxCell As New DataGridViewComboBoxCell()
        IsIDTableComboBoxCell.Items.Add("True")
        IsIDTableComboBoxCell.Items.Add("False")

        Dim MQTTClientComboBoxCell As New DataGridViewComboBoxCell()
        PropertiesGridView.Rows.Add("DataSource", "")
        ' Rows.Add creates text cells from the column types, so each choice row is added with a
        ' placeholder and its value cell is then swapped for a combo-box cell.
        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = DataSourceComboBox
        Select Case FormControl.dataSource
            Case "RestAPI"
                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = DataSourceComboBox.Items(0)
                PropertiesGridView.Rows.Add("DataModel", "")
                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = SchemaTableComboBoxCell
                Dim Tables() As String = Form1.GeneralServices.GetSchemaTables()
                SchemaTableComboBoxCell.Items.Clear()
                For Each SchemaTable In Tables
                    SchemaTableComboBoxCell.Items.Add(SchemaTable)
                    If (SchemaTable = FormControl.dataModel) Then
                        ' The value is set only when a schema table equals the stored model. A
                        ' stored name missing from the returned list leaves the cell blank.
                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = SchemaTableComboBoxCell.Items(SchemaTableComboBoxCell.Items.Count - 1)
                    End If
                Next
                PropertiesGridView.Rows.Add("DataColumn", "")
                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = SchemaColumnComboBoxCell
                SchemaColumnComboBoxCell.Items.Clear()
                ' Columns are requested only once a data model is chosen, so with no model the
                ' DataColumn row has an empty list.
                If FormControl.dataModel > "" Then
                    Dim Columns() As String = Form1.GeneralServices.GetSchemaColumns(FormControl.dataModel)
                    For Each SchemaColumn In Columns
                        SchemaColumnComboBoxCell.Items.Add(SchemaColumn)
                        If (SchemaColumn = FormControl.dataColumn) Then
                            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = SchemaColumnComboBoxCell.Items(SchemaColumnComboBoxCell.Items.Count - 1)
                        End If
                    Next
                End If
                PropertiesGridView.Rows.Add("IsID", "")
                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = IsIDTableComboBoxCell
                ' Only the exact string "True" selects True; an empty or any other stored value
                ' shows False.
                If FormControl.isID = "True" Then
                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = IsIDTableComboBoxCell.Items(0)
                Else
                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = IsIDTableComboBoxCell.Items(1)
                End If
            Case "MQTT"
                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = DataSourceComboBox.Items(1)
                PropertiesGridView.Rows.Add("MQTTClient", "")
                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = MQTTClientComboBoxCell
                MQTTClientComboBoxCell.Items.Clear()
                ' The client list holds only controls of type MQTTClient on the page being edited,
                ' offered by their names.
                Dim Form = Form1.GetModelForm(Form1.SelectedForm)
                For Each FormControl1 In Form.formControls
                    If FormControl1.Type = "MQTTClient" Then
                        MQTTClientComboBoxCell.Items.Add(FormControl1.Name)
                        If FormControl1.Name = FormControl.MQTTClient Then
                            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = MQTTClientComboBoxCell.Items(MQTTClientComboBoxCell.Items.Count - 1)
                        End If
                    End If
                Next
                ' Topic and Item are free text, so these rows keep ordinary text cells.
                PropertiesGridView.Rows.Add("Topic", FormControl.topic)
                PropertiesGridView.Rows.Add("Item", FormControl.item)
        End Select
    End Sub

    ''' <summary>
    ''' Appends Height and Width as text rows, then Enabled and Visible as True/False choices.
    ''' </summary>
    Sub AddSizeVisibleProperty(FormControl As SharedClass.Class1.FormControl)
        Dim EnabledComboBox As New DataGridViewComboBoxCell()
        EnabledComboBox.Items.Add("True")
        EnabledComboBox.Items.Add("False")

        Dim VisibleComboBox As New DataGridViewComboBoxCell()
        VisibleComboBox.Items.Add("True")
        VisibleComboBox.Items.Add("False")

        PropertiesGridView.Rows.Add("Height", FormControl.height)
        PropertiesGridView.Rows.Add("Width", FormControl.width)

        ' The cell passed to Add only lands as a value in the text cell, which the next line
        ' replaces with the combo-box cell itself.
        PropertiesGridView.Rows.Add("Enabled", EnabledComboBox)
        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = EnabledComboBox
        ' Any stored value other than "True", including an empty one, selects False.
        If (FormControl.enabled = "True") Then
            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = EnabledComboBox.Items(0)
        Else
            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = EnabledComboBox.Items(1)
        End If

        PropertiesGridView.Rows.Add("Visible", VisibleComboBox)
        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = VisibleComboBox
        ' Visible follows the same rule: only "True" selects True.
        If (FormControl.visible = "True") Then
            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = VisibleComboBox.Items(0)
        Else
            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = VisibleComboBox.Items(1)
        End If
    End Sub

    ''' <summary>
    ''' Appends FontSize as a text row and four True/False choice rows for bold, italic, underline
    ''' and strikethrough. Each choice row is built the same way as in the other helpers.
    ''' </summary>
    Sub AddFontProperty(FormControl As SharedClass.Class1.FormControl)
        Dim FontBoldComboBox As New DataGridViewComboBoxCell()
        FontBoldComboBox.Items.Add("True")
        FontBoldComboBox.Items.Add("False")

        Dim FontItalicComboBox As New DataGridViewComboBoxCell()
        FontItalicComboBox.Items.Add("True")
        FontItalicComboBox.Items.Add("False")

        Dim FontUnderlineComboBox As New DataGridViewComboBoxCell()
        FontUnderlineComboBox.Items.Add("True")
        FontUnderlineComboBox.Items.Add("False")

        Dim FontStrikethroughComboBox As New DataGridViewComboBoxCell()
        FontStrikethroughComboBox.Items.Add("True")
        FontStrikethroughComboBox.Items.Add("False")

        PropertiesGridView.Rows.Add("FontSize", FormControl.fontSize)

        PropertiesGridView.Rows.Add("FontBold", FontBoldComboBox)
        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = FontBoldComboBox
        ' Only the exact string "True" selects True, so an unset style shows False.
        If (FormControl.fontBold = "True") Then
            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = FontBoldComboBox.Items(0)
        Else
            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = FontBoldComboBox.Items(1)
        End If

        PropertiesGridView.Rows.Add("FontItalic", FontItalicComboBox)
        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = FontItalicComboBox
        If (FormControl.fontItalic = "True") Then
            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = FontItalicComboBox.Items(0)
        Else
            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = FontItalicComboBox.Items(1)
        End If

        PropertiesGridView.Rows.Add("FontUnderline", FontUnderlineComboBox)
        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = FontUnderlineComboBox
        If (FormControl.fontUnderline = "True") Then
            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = FontUnderlineComboBox.Items(0)
        Else
            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = FontUnderlineComboBox.Items(1)
        End If

        PropertiesGridView.Rows.Add("FontStrikethrough", FontStrikethroughComboBox)
        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = FontStrikethroughComboBox
        If (FormControl.fontStrikethrough = "True") Then
            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = FontStrikethroughComboBox.Items(0)
        Else
            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = FontStrikethroughComboBox.Items(1)
        End If
    End Sub
End Class
