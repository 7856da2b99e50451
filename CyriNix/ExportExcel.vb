Imports OfficeOpenXml
Imports System.IO

Public Class ExportExcel
    Public myFile As String = "c:\ralmeno\Excel" & Guid.NewGuid.ToString() & ".xlsx"

    ''' <summary>
    ''' Runs the query typed in SQLCommandString through Form1.ReturnRecords and writes its first
    ''' table to a new workbook. It opens that workbook in the associated application and waits for
    ''' it to close. If the file's last-write time changed and the user agrees, it builds one UPDATE
    ''' template per FROM table and prints one filled statement per sheet row to the console.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The button is re-enabled only in the Catch block; a successful run closes the form
        ' instead.
        Button1.Enabled = False
        ' Each export writes a file of its own; an earlier one may be open or already saved.
        myFile = "c:\ralmeno\Excel" & Guid.NewGuid.ToString() & ".xlsx"
        Try
            ' MkDir throws when the folder already exists, and the empty Catch swallows that so
            ' the export goes ahead either way.
            MkDir("c:\ralmeno")
        Catch ex As Exception

        End Try

        'set license context
        ExcelPackage.LicenseContext = LicenseContext.Commercial
        ' Nothing reaches disk until Save; the package only holds the target path for now.
        Dim excelPack As New ExcelPackage(myFile)
        Dim sheet = excelPack.Workbook.Worksheets.Add("Sheet1")


        Try
            StatusLabel.Text = "Retreiving data...."
            StatusLabel.Visible = True
            StatusLabel.BringToFront()
            ' DoEvents lets the label repaint before ReturnRecords blocks the UI thread.
            Application.DoEvents()

            ' Only Tables(0) of the returned DataSet is exported or used later.
            Dim ds As DataSet = Form1.ReturnRecords(SQLCommandString.Text)
            'column header
            Dim column As Integer = 0
            For Each dtcol As DataColumn In ds.Tables(0).Columns
                column += 1
                sheet.Cells(1, column).Value = dtcol.ColumnName
                sheet.Column(column).Width = sheet.Cells(1, column).Value.Length + 3
                sheet.Cells(1, column).Style.Font.Bold = True

                ' The case is chosen by the full type name string, so "System.Int32" matches but a
                ' nullable wrapper or any other numeric type falls to Case Else.
                Select Case dtcol.DataType.ToString
                    Case "System.DateTime"
                        sheet.Cells(1, column).Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Left
                    Case "System.Int32", "System.Int64", "System.Single"
                        sheet.Cells(1, column).Style.HorizontalAlignment = Style.ExcelHorizontalAlignment.Center
                        sheet.Column(column + 1).Style.Numberformat.Format = "@"
                    Case Else
                        sheet.Cells(1, column).Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Left
                End Select
            Next
            ' Row 1 holds the headers, and the counter is incremented before each write, so the
            ' first data row lands on sheet row 2.
            Dim rowCounter As Long = 1

            StatusLabel.Visible = False
            Application.DoEvents()
            ' With zero rows the Maximum is 0 and the loop below never runs, leaving a header-only
            ' sheet.
            ProgressBar1.Maximum = ds.Tables(0).Rows.Count

            For Each row As DataRow In ds.Tables(0).Rows
                ' The Value is set before the increment, so it runs from 1 to Rows.Count and never
                ' passes Maximum.
                ProgressBar1.Value = CInt(rowCounter)
                rowCounter += 1
                ' The variable column is a zero-based index into the DataRow; the sheet column is
                ' always column + 1.
                column = -1

                For Each col As DataColumn In ds.Tables(0).Columns
                    column += 1
                    Dim celdata As ExcelRange = sheet.Cells(CInt(rowCounter), (column + 1))
                    Select Case col.DataType.ToString
                        Case "System.DateTime"
                            celdata.Value = row(column).ToString
                            celdata.Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Left
                        Case "System.Int32", "System.Int64", "System.Single", "System.Double"
                            ' Numbers longer than 10 characters stay as text with format "@", so
                            ' "12345678901" is not turned into a rounded double. Shorter ones go
                            ' through Val, where a DBNull's empty string becomes 0.
                            If row(column).ToString.Length > 10 Then
                                celdata.Value = row(column).ToString
                                celdata.Style.Numberformat.Format = "@"
                            Else
                                celdata.Value = Val(row(column).ToString)
                            End If

                            celdata.Style.HorizontalAlignment = Style.ExcelHorizontalAlignment.Center
                        Case Else
                            celdata.Value = row(column).ToString
                            celdata.Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Left
                    End Select
                    ' The width is the larger of the current width and this cell's text length
                    ' plus 3; for example, a width of 9 and a 12-character value give 15.
                    sheet.Column(column + 1).Width = Math.Max(sheet.Column(column + 1).Width, (sheet.Cells(CInt(rowCounter), column + 1).Value.ToString.Length + 3))
                Next
            Next

            StatusLabel.Text = "Saving Excel file...."
            StatusLabel.Visible = True
            StatusLabel.BringToFront()
            Application.DoEvents()

            excelPack.Save()
            excelPack.Dispose()
            Dim newFileDateTime As DateTime


            StatusLabel.Text = "Opening Excel...."
            StatusLabel.Visible = True
            StatusLabel.BringToFront()
            Application.DoEvents()


            Dim excelProcess As Process
            ' Starting the .xlsx path hands it to the application associated with that extension.
            excelProcess = Process.Start(myFile)
            ' WaitForInputIdle waits up to 30 seconds for the application to be ready before the
            ' form's controls are hidden.
            excelProcess.WaitForInputIdle(30000)
            ProgressBar1.Visible = False
            SQLCommandString.Visible = False
            StatusLabel.Visible = False
            newFileDateTime = File.GetLastWriteTime(myFile)
            excelProcess.WaitForExit()
            Dim lastChangedDateTime As DateTime = File.GetLastWriteTime(myFile)
            If newFileDateTime = lastChangedDateTime Then
                Me.DialogResult = DialogResult.Cancel
            Else
                If Form1.ShowMessageBox("The excel file has been updated.  Do you wish to apply these changes", vbYesNo) = vbYes Then
                    ' The query is tokenised on single spaces, and the loop starts at index 1,
                    ' skipping the first token. For example, "SELECT ID, Name FROM Customers WHERE
                    ' X=1" yields columns ID and Name, location 3 and the table Customers.
                    Dim myArray() As String = SQLCommandString.Text.Split(" "c)
                    Dim selectColumns As New List(Of String)
                    Dim location As Integer = 0
                    For i As Integer = 1 To UBound(myArray)
                        Select Case myArray(i).ToUpper
                            ' Modifiers and numeric tokens such as a TOP count add no column.
                            Case "TOP", "DISTINCT", "ALL"
                                'do nothing
                            Case "AS"
                                'add each of the comma separated items
                                If InStr(myArray(i + 1), ",") > 0 Then
                                    ' A next token like "N,Age" is cut to "Age" and picked up as a
                                    ' column on the next pass. An alias with no comma is skipped
                                    ' by advancing i.
                                    myArray(i + 1) = Mid(myArray(i + 1), InStr(myArray(i + 1), ",") + 1)
                                Else
                                    i = i + 1
                                End If
                            Case "FROM"
                                location = i
                                Exit For
                            Case Else
                                If IsNumeric(myArray(i)) Then
                                Else
                                    If InStr(myArray(i), ",") > 0 Then
                                        Dim splitarray() As String = myArray(i).Split(","c)
                                        For x As Integer = 0 To UBound(splitarray)
                                            If splitarray(x).Trim > "" Then
                                                selectColumns.Add(splitarray(x).Trim)
                                            End If
                                        Next
                                    Else
                                        If myArray(i).Trim > "" Then
                                            selectColumns.Add(myArray(i).Trim)
                                        End If
                                    End If
                                End If
                        End Select
                    Next
                    Dim fromTables As New List(Of String)
                    ' Tables are collected from the tokens after FROM up to WHERE, with
                    ' comma-joined names split apart.
                    For i As Integer = location + 1 To UBound(myArray)
                        Select Case myArray(i).ToUpper
                            Case "WHERE"
                                Exit For
                            Case Else
                                If InStr(myArray(i), ",") > 0 Then
                                    Dim splitarray() As String = myArray(i).Split(","c)
                                    For x As Integer = 0 To UBound(splitarray)
                                        If splitarray(x).Trim > "" Then
                                            fromTables.Add(splitarray(x).Trim)
                                        End If
                                    Next
                                Else
                                    If myArray(i).Trim > "" Then
                                        fromTables.Add(myArray(i).Trim)
                                    End If
                                End If
                        End Select
                    Next
                    Dim columnNames() As String = selectColumns.ToArray
                    Dim tableNames() As String = fromTables.ToArray
                    ProgressBar1.Value = 0
                    ' The progress bar takes one step per data row for each table.
                    ProgressBar1.Maximum = ds.Tables(0).Rows.Count * fromTables.Count

                    For j As Integer = 0 To UBound(tableNames)
                        Dim updateSQL As String = "UPDATE " & tableNames(j) & " SET "
                        Dim idColumn As Integer = 0
                        For i As Integer = 0 To UBound(columnNames)
                            ' Unqualified names get the current table's prefix. Because the array
                            ' itself is changed, those names keep the first table's prefix for
                            ' every later table.
                            If InStr(columnNames(i), ".") = 0 Then
                                columnNames(i) = tableNames(j) & "." & columnNames(i)
                            End If
                            Dim temp() As String = columnNames(i).Split("."c)
                            If UBound(temp) = 1 Then
                                If temp(0).ToUpper = tableNames(j).ToUpper Then
                                    ' The ID column becomes the key. Every other column of this
                                    ' table becomes a "<columnN>" placeholder, where N is its
                                    ' select-list position and equals its sheet column. For
                                    ' example, ID and Name give "UPDATE Customers SET
                                    ' Name='<column2>' WHERE ID=<column1>".
                                    If temp(1).ToUpper = "ID" Then
                                        idColumn = i
                                    Else
                                        updateSQL = updateSQL & temp(1) & "='<column" & (i + 1) & ">',"
                                    End If
                                End If
                            End If
                        Next
                        ' Mid drops the trailing comma. When no ID column exists, idColumn stays
                        ' 0, so the key becomes <column1>.
                        updateSQL = Mid(updateSQL, 1, Len(updateSQL) - 1) & " WHERE ID=<column" & idColumn + 1 & ">"
                        ' The saved workbook is reopened so that the user's edits are read, not
                        ' the data that was exported.
                        Using package As New ExcelPackage(New FileInfo(myFile))
                            Dim excelWorkSheet = package.Workbook.Worksheets(0)
                            ' Dimension is Nothing for an empty sheet, so no statements are
                            ' produced; the rows start at 2 to skip the headers.
                            If Not excelWorkSheet.Dimension Is Nothing Then
                                For iRow As Integer = 2 To excelWorkSheet.Dimension.Rows
                                    ProgressBar1.Value = ProgressBar1.Value + 1
                                    Dim newsql As String = updateSQL
                                    For iCol As Integer = 1 To excelWorkSheet.Dimension.Columns
                                        ' "<column1>" cannot match inside "<column10>" because the
                                        ' closing ">" differs, so each placeholder gets only its
                                        ' own cell's text.
                                        newsql = newsql.Replace("<column" & iCol.ToString & ">", excelWorkSheet.Cells(iRow, iCol).GetValue(Of String))
                                    Next
                                    ' Each filled statement is written to the console output only.
                                    Console.WriteLine(newsql)
                                Next
                            End If
                        End Using
                    Next j
                    Me.DialogResult = DialogResult.OK
                Else
                    Me.DialogResult = DialogResult.Cancel
                End If
            End If
            Me.Close()
            ' The form is closed and disposed on both the OK and the Cancel paths.
            MyBase.Dispose()

        Catch ex As Exception
            ' Any failure restores the controls so the user can edit the query and retry. A saved
            ' file stays on disk under its generated name.
            Button1.Enabled = True
            StatusLabel.Visible = False
            ProgressBar1.Visible = True
            SQLCommandString.Visible = True
            Form1.ShowMessageBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub
End Class
