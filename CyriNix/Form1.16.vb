' Part of the main form: a small colored list item type and the handlers behind several menu
' entries. One handler writes invoice numbers into a spreadsheet by looking up each row's external
' ID in the Invoice table, saves the file and ends the application. The File menu's opening
' handler decides whether Print is enabled and which developer items are visible. The Print
' handler finds the record's ID the same way, fills the page's print template with that record's
' values and hands it to a WebView2 control to print.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection.Emit
Imports System.Security.Permissions
Imports System.Xml.Serialization
Imports CyriNix.GeneralServices
Imports Guna.Charts.WinForms
Imports HTMLEditor.Module1
Imports Microsoft.VisualBasic.ApplicationServices
Imports OfficeOpenXml
Imports SharedClass
Imports SharedClass.Class1
Imports SharedClass.Class1.Forms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "    --Global Objects--"


    ''' <summary>
    ''' Holds display text together with foreground and background colors for one list entry.
    ''' </summary>
    Public Class ColoredItem

        Public Property Text As String
        Public Property ForeColor As Color
        Public Property BackColor As Color

        Public Sub New(ByVal text As String, ByVal foreColor As Color, Optional ByVal backColor As Color = Nothing)
            Me.Text = text
            Me.ForeColor = foreColor

            ' Color is a structure, so an omitted backColor arrives as the empty color and
            ' compares equal to Nothing; that case, and an explicit Color.Empty, both become
            ' LemonChiffon.
            If backColor = Nothing Then Me.BackColor = Color.LemonChiffon Else Me.BackColor = backColor
        End Sub

        ''' <summary>
        ''' List controls show an item through ToString, so only Text is displayed.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class
#End Region

    Private Sub PublishToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PublishToolStripMenuItem.Click
        PublishForm.ShowDialog()
    End Sub

    Private Sub CleanProjectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CleanProjectToolStripMenuItem.Click
    End Sub

    Private Sub VersionUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VersionUpdateToolStripMenuItem.Click
        VersionUpdate.ShowDialog()
    End Sub

    Private Sub UpdateExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateExcelToolStripMenuItem.Click
        Dim sheetIndex As Int32 = 0
        Dim row As Int64

        GeneralServices.Url = My.Settings.CyriNix_GeneralServices_GeneralServices

        ' EPPlus needs its license context set before a package is opened.
        ExcelPackage.LicenseContext = LicenseContext.Commercial


        Using xlPackage As New ExcelPackage(New IO.FileInfo("C:\Ralmeno\Amazon orders to ship.xlsx"))


            Dim sheet = xlPackage.Workbook.Worksheets(sheetIndex)

            ' Column 1 holds the external ID; rows with an empty first cell are skipped and left
            ' unchanged.
            For row = 1 To sheet.Dimension.Rows
                'Process each row
                If sheet.Cells(row, 1).GetValue(Of String) Is Nothing Then
                    Continue For
                End If

                Dim ds As DataSet
                ' Single quotes are doubled so the trimmed ID stays inside the SQL string literal.
                ds = ReturnRecords("SELECT InvoiceNbr FROM Invoice WHERE CompanyNbr = " & CompanyNbr & " AND ExternalID = '" & sheet.Cells(row, 1).GetValue(Of String).Trim.Replace("'", "''") & "'")

                ' Only the first matching invoice is written to column 2; with no match, the cell
                ' keeps its old value.
                If ds.Tables(0).Rows.Count > 0 Then
                    sheet.Cells(row, 2).Value = ds.Tables(0).Rows(0).Item("InvoiceNbr").ToString
                End If
            Next

            ' After the save, the End statement that follows stops the whole application.
            xlPackage.Save()
        End Using

        End
    End Sub

    Private Sub FileMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles FileMenuItem.DropDownOpening
        ' Print stays disabled unless the page has a print template and a record ID above zero is
        ' loaded.
        PrintToolStripMenuItem.Enabled = False

        If SelectedForm IsNot Nothing Then
            ' Any non-empty template compares greater than ""; a Nothing template compares as
            ' empty.
            If GetModel(SelectedForm, "printTemplate") > "" Then
                Dim recordID As Long = 0
                For Each item As SharedClass.Class1.FormControl In GetModelForm(SelectedForm).formControls
                    If item.isID Then
                        ' Prefixing "0" lets Val turn empty text into 0, while "42" becomes "042"
                        ' and then 42; if several controls are marked as ID, the last one wins.
                        recordID = Val("0" & GetControl(item.Name, Nothing).Text)
                    End If
                Next
                If recordID > 0 Then PrintToolStripMenuItem.Enabled = True
            End If
        End If

        ' Every item is hidden first and shown again only for Developer, so the menu is rebuilt
        ' each time it opens.
        RunModeToolStripMenuItem.Visible = False
        DesignModeToolStripMenuItem.Visible = False
        NewToolStripMenuItem.Visible = False
        SaveToolStripMenuItem.Visible = False
        PublishToolStripMenuItem.Visible = False
        CleanProjectToolStripMenuItem.Visible = False
        CopyModelToolStripMenuItem.Visible = False
        If SecurityGroup = "Developer" Then
            RunModeToolStripMenuItem.Visible = True
            DesignModeToolStripMenuItem.Visible = True
            NewToolStripMenuItem.Visible = True
            SaveToolStripMenuItem.Visible = True
            PublishToolStripMenuItem.Visible = True
            CleanProjectToolStripMenuItem.Visible = True
            CopyModelToolStripMenuItem.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Prints the record shown, found as the File menu finds it: the page's printTemplate is HTML
    ''' in which each {Field} of that record becomes its value; the hidden PrintWebView is given
    ''' the document and asked to print it.
    ''' </summary>
    Private Async Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        Dim recordID As Long = 0
        Dim recordDataModel As String = ""
        For Each item As SharedClass.Class1.FormControl In GetModelForm(SelectedForm).formControls
            If item.isID Then
                recordID = Val("0" & GetControl(item.Name, Nothing).Text)
                recordDataModel = item.dataModel
            End If
        Next
        Dim Document As String = GetModel(SelectedForm, "printTemplate")
        For Each Field As KeyValuePair(Of String, Object) In GetRalmenoObject(recordDataModel, "ID=" & recordID)(0)
            ' Convert.ToString turns a Nothing value into an empty string; placeholders with no
            ' matching field stay in the text.
            Document = Document.Replace("{" & Field.Key & "}", Net.WebUtility.HtmlEncode(Convert.ToString(Field.Value)))
        Next
        ' CoreWebView2 can only be used once this initialization has finished.
        Await PrintWebView.EnsureCoreWebView2Async()
        PrintWebView.CoreWebView2.NavigateToString(Document)
        PrintWebView.CoreWebView2.ShowPrintUI()
    End Sub

End Class
