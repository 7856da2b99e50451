''' <summary>
''' Edits the node columns of one ModelControl through a three-column grid of combo cells: data
''' model, data column and icon. On load, each saved column becomes a row. Its model choices come
''' from the schema lists of the row above, with the first row using ModelControl.dataModel, and its
''' column choices come from that row's own model. Editing a model cell refills that row's column
''' choices, and entering the new-row placeholder seeds its model choices from the row above. OK
''' replaces ModelControl.controlColumns with the non-blank rows and redraws Form1, while Cancel
''' leaves them untouched; ModelControl must be assigned before the form loads.
''' </summary>
Public Class PropertiesNodes

    Public ModelControl As SharedClass.Class1.FormControl

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OKButton.Click
        ' The list is rebuilt from scratch, so rows deleted in the grid drop out and the grid
        ' order becomes the stored order.
        ModelControl.controlColumns.Clear()
        ' index counts only kept rows, so blank rows leave no gap: rows "A", blank, "B" get
        ' columnIndex 0 and 1.
        Dim index As Integer = -1
        For Each row As DataGridViewRow In DataGridView1.Rows
            ' Rows whose model cell is Nothing or only whitespace are skipped; the Nothing test
            ' must come first because ToString on Nothing throws.
            If row.Cells(0).Value IsNot Nothing Then
                If row.Cells(0).Value.ToString.Trim <> "" Then
                    index += 1
                    Dim ctrColumn As New SharedClass.Class1.controlColumns
                    ' Name and folderDataModel are both taken from the model cell.
                    ctrColumn.Name = row.Cells(0).Value
                    ctrColumn.folderDataModel = row.Cells(0).Value
                    ctrColumn.folderDataColumn = row.Cells(1).Value
                    ctrColumn.icon = row.Cells(2).Value
                    ctrColumn.columnIndex = index
                    ModelControl.controlColumns.Add(ctrColumn)
                End If
            End If
        Next
        ' The redraw runs only after the list is complete, so it sees the new columns.
        Form1.DrawForm(Nothing)
        Me.Close()
    End Sub

    Private Sub PropertiesNodes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DataGridView1.Rows.Clear()
        DataGridView1.AllowUserToAddRows = True


        ' modelList holds the parent model whose sub-models fill the current row's choices; it
        ' starts at the control's own model and moves down one level per row at the end of the
        ' loop.
        Dim modelList As String = ModelControl.dataModel

        ' Populate rows from ModelControl.controlColumns
        For Each controlColumn As SharedClass.Class1.controlColumns In ModelControl.controlColumns
            Dim rowIndex As Integer = DataGridView1.Rows.Add()

            Dim cboDataModelNodes As New DataGridViewComboBoxCell()
            cboDataModelNodes.Items.Clear()
            cboDataModelNodes.Items.Add("")
            ' The saved model is added right after the blank, so the value assigned below is among
            ' the items, since a combo cell whose value is not an item raises the grid's
            ' DataError; matching schema entries are skipped to avoid a duplicate.
            cboDataModelNodes.Items.Add(controlColumn.folderDataModel)
            Dim schemas() As String = Form1.GeneralServices.GetSchemaLists(modelList)

            For Each schemaloop As String In schemas
                If schemaloop <> controlColumn.folderDataModel Then
                    cboDataModelNodes.Items.Add(schemaloop)
                End If
            Next

            DataGridView1.Rows(rowIndex).Cells(0) = cboDataModelNodes
            DataGridView1.Rows(rowIndex).Cells(0).Value = controlColumn.folderDataModel

            Dim cboDataColumnNodes As New DataGridViewComboBoxCell()
            cboDataColumnNodes.Items.Clear()
            cboDataColumnNodes.Items.Add("")
            ' A null or empty saved column is not added because the blank item already stands for
            ' it.
            If String.IsNullOrEmpty(controlColumn.folderDataColumn) = False Then cboDataColumnNodes.Items.Add(controlColumn.folderDataColumn)
            schemas = Form1.GeneralServices.GetSchemaColumns(controlColumn.folderDataModel)

            For Each schemaloop As String In schemas
                If schemaloop <> controlColumn.folderDataColumn Then
                    cboDataColumnNodes.Items.Add(schemaloop)
                End If
            Next

            DataGridView1.Rows(rowIndex).Cells(1) = cboDataColumnNodes
            ' If maps a null folderDataColumn to "" so the value matches the blank item.
            DataGridView1.Rows(rowIndex).Cells(1).Value = If(controlColumn.folderDataColumn, "")

            Dim cboIconList As New DataGridViewComboBoxCell()
            cboIconList.Items.Clear()
            cboIconList.Items.Add("")
            cboIconList.Items.AddRange({"Icon1", "Icon2", "Folder", "File", "Warning"})

            DataGridView1.Rows(rowIndex).Cells(2) = cboIconList
            DataGridView1.Rows(rowIndex).Cells(2).Value = If(controlColumn.icon, "")

            ' With saved models "Orders" then "Lines", the second row's choices come from
            ' GetSchemaLists("Orders").
            modelList = controlColumn.folderDataModel
        Next

    End Sub

    'Edited modified and new 
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Mono's grid commits a value picked in the new-row placeholder only after this event, so
        ' the row is handled again once it is committed (and not when the pick was dropped).
        If e.RowIndex = DataGridView1.NewRowIndex Then
            BeginInvoke(New MethodInvoker(Sub() If e.RowIndex <> DataGridView1.NewRowIndex Then DataGridView1_CellEndEdit(sender, e)))
            Exit Sub
        End If
        If e.ColumnIndex = 0 And e.RowIndex > -1 Then
            ' A cleared combo can leave Nothing; it is turned into "" so the ToString calls below
            ' never meet Nothing.
            If DataGridView1.Rows(e.RowIndex).Cells(0).Value Is Nothing Then
                DataGridView1.Rows(e.RowIndex).Cells(0).Value = ""
            End If

            If DataGridView1.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then
                'Empty model/name code just set data column to nothing
                DataGridView1.Rows(e.RowIndex).Cells(1).Value = ""
                ' Column 1 is treated as a combo cell; its list is cut to the blank item since
                ' there is no model to list columns for.
                Dim cboDataColumnNodes As DataGridViewComboBoxCell = DataGridView1.Rows(e.RowIndex).Cells(1)
                cboDataColumnNodes.Items.Clear()
                cboDataColumnNodes.Items.Add("")
            Else
                'sub model data columns

                Dim datacolumn As String
                ' The current data column is kept so it can be restored below if the new model
                ' still has it.
                If DataGridView1.Rows(e.RowIndex).Cells(1).Value Is Nothing Then
                    datacolumn = ""
                Else
                    datacolumn = DataGridView1.Rows(e.RowIndex).Cells(1).Value.ToString
                End If


                'Deal with changes and data column
                DataGridView1.Rows(e.RowIndex).Cells(1).Value = ""

                Dim cboDataColumnNodes As DataGridViewComboBoxCell = DataGridView1.Rows(e.RowIndex).Cells(1)
                cboDataColumnNodes.Items.Clear()
                ' Column 0 is the edited cell here, so this lists the columns of the newly chosen
                ' model.
                Dim schemas() As String = Form1.GeneralServices.GetSchemaColumns(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString)
                cboDataColumnNodes.Items.Add("")
                For Each schemaloop As String In schemas
                    cboDataColumnNodes.Items.Add(schemaloop)
                    ' With old column "Price" and new columns {"Id","Price"}, Price is put back;
                    ' with only {"Id"} the cell stays blank.
                    If schemaloop = datacolumn Then
                        DataGridView1.Rows(e.RowIndex).Cells(1).Value = datacolumn
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub DataGridView1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        ' Only the new-row placeholder is seeded; existing rows keep the items set at load or by
        ' CellEndEdit.
        If e.RowIndex = DataGridView1.NewRowIndex Then
        Else
            Return
        End If

        Select Case e.RowIndex
            Case < 0
                Return
            Case DataGridView1.NewRowIndex

                Dim model As String = ""
                ' The first row takes sub-models of the control's own model, later rows those of
                ' the model in the row above; an unset row above yields "" as the parent.
                If e.RowIndex = 0 Then
                    model = ModelControl.dataModel
                Else
                    Dim previousModel As Object = DataGridView1.Rows(e.RowIndex - 1).Cells(0).Value
                    If previousModel IsNot Nothing Then
                        model = previousModel.ToString
                    End If
                End If

                ' TryCast leaves cells of other types alone instead of throwing.
                Dim cboDataModelNodes As DataGridViewComboBoxCell = TryCast(DataGridView1.Rows(e.RowIndex).Cells(0), DataGridViewComboBoxCell)
                If cboDataModelNodes IsNot Nothing Then
                    cboDataModelNodes.Items.Clear()
                    cboDataModelNodes.Items.Add("")

                    ' Populate the combo box with the sub models of the previous level
                    Dim schemas() As String = Form1.GeneralServices.GetSchemaLists(model)
                    For Each schemaloop As String In schemas
                        cboDataModelNodes.Items.Add(schemaloop)
                    Next
                End If

                ' The column list starts with only the blank item and is filled by CellEndEdit
                ' once a model is picked.
                Dim cboDataColumnNodes As DataGridViewComboBoxCell = TryCast(DataGridView1.Rows(e.RowIndex).Cells(1), DataGridViewComboBoxCell)
                If cboDataColumnNodes IsNot Nothing Then
                    cboDataColumnNodes.Items.Clear()
                    cboDataColumnNodes.Items.Add("")
                End If

                Dim cboIconList As DataGridViewComboBoxCell = TryCast(DataGridView1.Rows(e.RowIndex).Cells(2), DataGridViewComboBoxCell)
                If cboIconList IsNot Nothing Then
                    cboIconList.Items.Clear()
                    cboIconList.Items.Add("")
                End If

        End Select
    End Sub


End Class
