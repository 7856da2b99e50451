Imports SharedClass.Class1

Public Class PropertiesColumns
    ''' <summary>
    ''' The caller must set ModelControl before the form loads, because Load reads its data model
    ''' and controlColumns, and OK rebuilds that list.
    ''' </summary>
    Public ModelControl As FormControl

    Private Sub PropertiesColumns_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dataColumn As New DataGridViewComboBoxColumn()
        dataColumn.Name = "DataColumn"
        dataColumn.HeaderText = "Data Column"
        dataColumn.FlatStyle = FlatStyle.Flat
        dataColumn.Width = 150
        dataColumn.DefaultCellStyle.NullValue = ""

        ' The first designer column is swapped for a combo column so that its choices come from
        ' the data model's schema.
        DataGridView1.Columns.RemoveAt(0)
        DataGridView1.Columns.Insert(0, dataColumn)
        Dim cb As DataGridViewComboBoxColumn = DirectCast(DataGridView1.Columns.Item("DataColumn"), DataGridViewComboBoxColumn)
        cb.Items.Clear()
        Dim columns() As String
        ' A non-empty listDataModel takes priority over dataModel; a Nothing value compares equal
        ' to "" here, so it falls through to dataModel.
        If ModelControl.listDataModel > "" Then
            columns = Form1.GeneralServices.GetSchemaColumns(ModelControl.listDataModel)
        Else
            columns = Form1.GeneralServices.GetSchemaColumns(ModelControl.dataModel)
        End If
        ' The blank choice lets a row have no data column, and OK drops such rows.
        cb.Items.Add("")
        For Each column In columns
            cb.Items.Add(column)
        Next

        For Each column In ModelControl.controlColumns
            ' Cell order is data column, header text, width, sort, matching the indexes read back
            ' in OK.
            Dim index As Integer = DataGridView1.Rows.Add("", column.Text, column.Width.ToString, "")
            Dim dataCol As String = column.dataColumn
            ' A combo cell's value must be one of its Items, so a stored name missing from the
            ' schema is added as a choice before it is assigned.
            If cb.Items.Contains(dataCol) Then
                DataGridView1.Rows(index).Cells(0).Value = dataCol
            Else
                If String.IsNullOrEmpty(dataCol) = False Then ' controls made in early version needed this.
                    cb.Items.Add(dataCol)
                    DataGridView1.Rows(index).Cells(0).Value = dataCol
                End If
            End If
            ' A Nothing sort is set to "" on the column object itself, not just in the grid.
            If column.sort Is Nothing Then column.sort = ""
            DataGridView1.Rows(index).Cells(3).Value = column.sort
        Next
    End Sub

    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OKButton.Click
        ' The list is rebuilt from the grid, and columnIndex counts only kept rows, so rows blank,
        ' Name, Age give indexes 0 and 1.
        ModelControl.controlColumns.Clear()
        Dim columnIndex As Integer = -1
        For Each gridRow As DataGridViewRow In DataGridView1.Rows
            If gridRow.Cells(0).Value IsNot Nothing Then
                If gridRow.Cells(0).Value.ToString.Trim <> "" Then
                    columnIndex = columnIndex + 1
                    Dim columns As New controlColumns
                    columns.Name = gridRow.Cells(0).Value
                    columns.dataColumn = gridRow.Cells(0).Value ' just use dataColumn
                    columns.columnIndex = columnIndex
                    ' A width that is not numeric, such as "abc", becomes 100.
                    If IsNumeric(gridRow.Cells(2).Value) Then
                        columns.Width = gridRow.Cells(2).Value
                    Else
                        columns.Width = 100
                    End If
                    columns.Text = gridRow.Cells(1).Value
                    columns.sort = gridRow.Cells(3).Value
                    ModelControl.controlColumns.Add(columns)
                End If
            End If
        Next
        Form1.DrawForm(Nothing)
        Close()
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        ' Closing without OK leaves the controlColumns list as it was.
        Close()
    End Sub
End Class
