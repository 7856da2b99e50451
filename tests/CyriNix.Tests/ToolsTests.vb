Imports System.IO
Imports Microsoft.CodeAnalysis
Imports Microsoft.CodeAnalysis.VisualBasic
Imports Newtonsoft.Json
Imports OfficeOpenXml

''' <summary>
''' The Tools and File menu items: Publish, Version Update, Export to Excel, Update Excel, Generate Data
''' Model and Print, each started from its menu item as a user starts it.
''' </summary>
Public Class ToolsTests

    Private Shared ReadOnly Property Form1 As CyriNix.Form1
        Get
            Return Harness.Form1
        End Get
    End Property

    ''' <summary>
    ''' Runs action; each window that it shows (other than those already shown) is handed, in the
    ''' order they appear, to the next of Replies, and closed after it if still open; windows beyond
    ''' Replies are closed. Returns the windows answered.
    ''' </summary>
    Private Shared Function Answering(action As Action, ParamArray Replies() As Action(Of Form)) As List(Of Form)
        ' Answered's count picks the next reply. Failure keeps only the first exception any reply
        ' throws, and it is rethrown once action ends.
        Dim Answered As New List(Of Form), Failure As Exception = Nothing
        ' Windows that are already visible before action runs are never answered.
        Dim Seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible))
        ' Being a forms timer, it ticks on the UI thread even while action shows a modal dialog,
        ' so every 50 ms it can find the windows that action opened.
        Dim Timer As New Timer With {.Interval = 50}
        AddHandler Timer.Tick, Sub()
                                   ' A dialog shown again (closed, not disposed) counts as a new one.
                                   Seen.RemoveWhere(Function(f) Not f.Visible)
                                   ' ToList takes the new windows first, so Seen and the open
                                   ' forms can change while they are handled.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso Not Seen.Contains(x)).ToList()
                                       Seen.Add(f)
                                       ' With two Replies, the first new window gets Replies(0),
                                       ' the second gets Replies(1), and a third is only closed.
                                       Dim Reply As Action(Of Form) = If(Answered.Count < Replies.Length, Replies(Answered.Count), Sub(x) x.Close())
                                       Answered.Add(f)
                                       ' BeginInvoke queues the reply on the window's message
                                       ' loop, so it runs after this tick returns.
                                       f.BeginInvoke(Sub()
                                                         Try
                                                             Reply(f)
                                                         Catch ex As Exception
                                                             Failure = If(Failure, ex)
                                                         Finally
                                                             ' Closing after the reply keeps a reply that leaves
                                                             ' its window open from holding action up.
                                                             If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                                                         End Try
                                                     End Sub)
                                   Next
                               End Sub
        Timer.Start()
        Try
            action()
        Finally
            ' Disposing the timer stops further ticks whether action returns or throws.
            Timer.Dispose()
        End Try
        ' Mono keeps an exception of a BeginInvoke call to itself: it is thrown here.
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
        Return Answered
    End Function

    ''' <summary>OK on the server message box (whose text Mono's WebBrowser does not show).</summary>
    Private Shared ReadOnly OK As Action(Of Form) = Sub(f) CType(f, CyriNix.MessageBox).OKButton.PerformClick()

    ''' <summary>Opens and closes the File menu, which shows the items for the user's group.</summary>
    Private Shared Sub OpenFileMenu()
        ' DoEvents lets the opening drop-down be handled before it is hidden again, so the File
        ' items are set up for the clicks and checks that follow.
        Form1.FileMenuItem.ShowDropDown()
        Application.DoEvents()
        Form1.FileMenuItem.HideDropDown()
    End Sub

    ''' <summary>
    ''' An anonymous page of the Fulfillment application, 500 by 300, with a single label NoteLabel
    ''' whose text is the page name, so a stored model can be traced back to its page. Description
    ''' stays Nothing unless it is given.
    ''' </summary>
    Private Shared Function Page(Name As String, Optional Description As String = Nothing) As Object
        Return New With {.name = Name, .application = "Fulfillment", .description = Description, .width = 500, .height = 300,
                         .formControls = {New With {.Name = "NoteLabel", .Type = "Label", .text = Name, .x = 20, .y = 20, .width = 200, .height = 20, .visible = True, .enabled = True}}}
    End Function

    Private Shared Function Published(PageName As String) As List(Of Object)
        ' Row is late bound. The server's rows for this page are sorted by Version, oldest first,
        ' so index 1 is the second version.
        Return (From Row As Object In CType(Form1.GetRalmenoObject("ApplicationForms", "Form=" & PageName), IEnumerable(Of Object)) Order By CLng(Row.Version)).ToList()
    End Function

    Private Shared Function Versions(PageName As String) As Long()
        ' For a page published twice this is {1, 2}, and for one never published it is empty.
        Return (From Row In Published(PageName) Select CLng(Row.Version)).ToArray()
    End Function

    ''' <summary>
    ''' Unchecks the page named Unchecked in the Publish dialog when it is listed, publishes, and
    ''' answers the message box that follows with OK. An empty name matches no item, so every page
    ''' is sent. Returns the windows in the order they were shown.
    ''' </summary>
    Private Shared Function Publish(Unchecked As String) As List(Of Form)
        OpenFileMenu()
        Return Answering(Sub() Form1.PublishToolStripMenuItem.PerformClick(),
                         Sub(f)
                             Dim Dialog = CType(f, CyriNix.PublishForm)
                             Dim i As Integer = Dialog.PagesCheckedListBox.Items.IndexOf(Unchecked)
                             If i >= 0 Then Dialog.PagesCheckedListBox.SetItemChecked(i, False)
                             Dialog.PublishButton.PerformClick()
                         End Sub, OK)
    End Function

    <Test>
    Public Sub PublishSendsEachCheckedPageAsItsNextVersion()
        ' The Guid suffix gives names that no other run has used, so only this test's versions are
        ' counted.
        Dim A As String = "A" & Guid.NewGuid().ToString("N"), B As String = "B" & Guid.NewGuid().ToString("N")
        Harness.Start(JsonConvert.SerializeObject(New With {.forms = {Page(A), Page(B)}}))
        Form1.DesignModeToolStripMenuItem.PerformClick()
        ' The first publish sends both pages, each as version 1.
        Publish("")
        ' Shown again, the dialog lists each page once, so unchecking B leaves it out.
        Dim Second = Publish(B)
        Form1.RunModeToolStripMenuItem.PerformClick()

        ' A was sent twice, as 1 and then 2. B was sent only once, because it was unchecked the
        ' second time.
        Assert.AreEqual({1L, 2L}, Versions(A))
        Assert.AreEqual({1L}, Versions(B))
        Assert.AreEqual(2, CType(Second(0), CyriNix.PublishForm).PagesCheckedListBox.Items.Count)
        ' Published(A)(1) is version 2. It records the signed-in user, the page's application, and
        ' the page as JSON whose first control's text is the page name.
        Dim Row As Object = Published(A)(1)
        Assert.AreEqual("developer", Row.UpdatedBy)
        Assert.AreEqual("Fulfillment", Row.Application)
        Assert.AreEqual(A, JsonConvert.DeserializeObject(Of SharedClass.Class1.Form)(Row.Model).formControls(0).text)
        ' The second window of that publish is the server's message box.
        Assert.IsInstanceOf(Of CyriNix.MessageBox)(Second(1))
    End Sub

    <Test>
    Public Sub PublishStopsWhenThePagesVersionsCannotBeRead()
        Dim A As String = "A" & Guid.NewGuid().ToString("N")
        Harness.Start(JsonConvert.SerializeObject(New With {.forms = {Page(A)}}))
        Form1.DesignModeToolStripMenuItem.PerformClick()
        ' With a wrong API password the server refuses to read the versions. Finally restores the
        ' password and run mode even if Publish throws, so later tests start as usual.
        Form1.APIPassword = "wrong"
        Dim Shown As List(Of Form)
        Try
            Shown = Publish("")
        Finally
            Form1.APIPassword = "developer"
            Form1.RunModeToolStripMenuItem.PerformClick()
        End Try
        ' Nothing is sent, and the server's refusal is shown in its message box.
        Assert.AreEqual(2, Shown.Count)
        Assert.IsInstanceOf(Of CyriNix.MessageBox)(Shown(1))
        Assert.AreEqual(0, Versions(A).Length)
    End Sub

    <Test>
    Public Sub PublishThenVersionUpdateRoundTripsAPage()
        Dim A As String = "A" & Guid.NewGuid().ToString("N")
        ' The same page is published twice, first with the description "first" and then "second",
        ' so the server's newest version carries "second".
        Harness.Start(JsonConvert.SerializeObject(New With {.forms = {Page(A, "first")}}))
        Form1.DesignModeToolStripMenuItem.PerformClick()
        Publish("")
        Harness.Start(JsonConvert.SerializeObject(New With {.forms = {Page(A, "second")}}))
        Form1.DesignModeToolStripMenuItem.PerformClick()
        Publish("")
        Form1.RunModeToolStripMenuItem.PerformClick()

        ' Another computer, whose model has an older page of its own.
        Dim Old As String = JsonConvert.SerializeObject(New With {.forms = {Page("Old page")}})
        Harness.Start(Old)
        OpenFileMenu()
        ' Upgrade is the only reply, and any further window is closed unanswered.
        Answering(Sub() Form1.VersionUpdateToolStripMenuItem.PerformClick(), Sub(f) CType(f, CyriNix.VersionUpdate).UpgradeButton.PerformClick())

        ' The model in memory and the one in forms.txt must both hold A's newest version and drop
        ' the old page. forms.save must hold exactly the JSON this start was given.
        Dim Written = JsonConvert.DeserializeObject(Of SharedClass.Class1.Forms)(File.ReadAllText("c:\ralmeno\oneapp\developer\forms.txt"))
        For Each Model In {Form1.Forms, Written}
            Assert.AreEqual("second", Model.forms.Single(Function(p) p.name = A).description)
            Assert.IsFalse(Model.forms.Any(Function(p) p.name = "Old page"))
        Next
        Assert.AreEqual(Old, File.ReadAllText("c:\ralmeno\oneapp\developer\forms.save"))
    End Sub

    <Test>
    Public Sub VersionUpdateWithoutAFormsFileWritesOne()
        Harness.Start()
        ' Both files are deleted after Start, so the update has no earlier file. It must write
        ' forms.txt from the model it loads and leave no forms.save.
        File.Delete("c:\ralmeno\oneapp\developer\forms.txt")
        File.Delete("c:\ralmeno\oneapp\developer\forms.save")
        OpenFileMenu()
        Answering(Sub() Form1.VersionUpdateToolStripMenuItem.PerformClick(), Sub(f) CType(f, CyriNix.VersionUpdate).UpgradeButton.PerformClick())
        Assert.AreEqual(JsonConvert.SerializeObject(Form1.Forms), File.ReadAllText("c:\ralmeno\oneapp\developer\forms.txt"))
        Assert.IsFalse(File.Exists("c:\ralmeno\oneapp\developer\forms.save"))
        Assert.IsTrue(Form1.Enabled, "the closed dialog leaves the window usable")
    End Sub

    <Test>
    Public Sub VersionUpdateThatCannotReachTheServerKeepsThePages()
        Harness.Start(JsonConvert.SerializeObject(New With {.forms = {Page("Kept page")}}))
        OpenFileMenu()
        ' The service is pointed at a local port from Harness.FreePort, where the test expects
        ' nothing to answer. Assert.Catch needs that failure to reach Answering's caller.
        Form1.GeneralServices.Url = "http://127.0.0.1:" & Harness.FreePort() & "/generalservices/servicesv1a.asmx"
        Try
            Assert.Catch(Sub() Answering(Sub() Form1.VersionUpdateToolStripMenuItem.PerformClick(), Sub(f) CType(f, CyriNix.VersionUpdate).UpgradeButton.PerformClick()))
        Finally
            ' Restored in Finally so that later tests reach the test server again.
            Form1.GeneralServices.Url = Harness.Url
        End Try
        ' The failed update leaves the model's pages as they were.
        Assert.AreEqual({"Kept page"}, Form1.Forms.forms.Select(Function(p) p.name).ToArray())
    End Sub

    Private Shared Function NewInvoice(InvoiceNbr As Long, ExternalID As String, Optional CustomerName As String = "Customer") As Long
        ' An empty ID asks for a new record. The first of the reply's results is returned as its
        ' ID, which the export test finds in the ID column.
        Dim Reply As Object = JsonConvert.DeserializeObject(Of Dynamic.ExpandoObject)(Form1.CallAPIMethod("Invoice", "", JsonConvert.SerializeObject({New With {.ID = "", .InvoiceNbr = InvoiceNbr, .ExternalID = ExternalID, .CustomerName = CustomerName, .InvoiceDate = "2026-12-01"}})))
        Return CLng(Reply.results(0))
    End Function

    <Test>
    Public Sub ExportToExcelWritesTheQueryRowsAndReachesTheSpreadsheetProgram()
        Harness.Start()
        Dim First As Long = NewInvoice(6001, "export-first-row")
        NewInvoice(6002, "export-2")
        Dim Dialog As CyriNix.ExportExcel = Nothing, Status As String = Nothing, FirstFile As String = Nothing
        Dim Shown = Answering(Sub() Form1.ExcelToolStripMenuItem.PerformClick(),
                  Sub(f)
                      Dialog = CType(f, CyriNix.ExportExcel)
                      ' Big is InvoiceNbr times 10,000,000, so 6001 gives 60010000000, eleven
                      ' digits, which is the case of the text rule checked below.
                      Dialog.SQLCommandString.Text = "SELECT ID, ExternalID, InvoiceDate, InvoiceNbr * 10000000 AS Big FROM Invoice WHERE ExternalID LIKE 'export-%' ORDER BY ID"
                      ' This click saves a file and then fails to open it. The error box it shows
                      ' is the second window, answered by the second reply.
                      Dialog.Button1.PerformClick()
                      ' The dialog stays after the error; the next export is a file of its own.
                      FirstFile = Dialog.myFile
                      ' The second click's error box is a third window, which has no reply and is
                      ' just closed.
                      Dialog.Button1.PerformClick()
                  End Sub,
                  Sub(f)
                      ' Read while the first error box is up, so it is the status the dialog
                      ' showed while opening.
                      Status = Dialog.StatusLabel.Text
                      OK(f)
                  End Sub)

        ' The file is saved before it is opened; opening a document is the desktop's part, which
        ' Mono here cannot do, so its error is the message shown while "Opening Excel" is up.
        Assert.AreEqual("Opening Excel....", Status)
        Assert.IsInstanceOf(Of CyriNix.MessageBox)(Shown(1))
        Assert.IsInstanceOf(Of CyriNix.MessageBox)(Shown(2))
        Assert.AreNotEqual(FirstFile, Dialog.myFile)
        ' Read back as the dialog's second path reads it.
        Using Package As New ExcelPackage(New FileInfo(Dialog.myFile))
            Dim Sheet = Package.Workbook.Worksheets(0)
            ' The header row and the two export invoices.
            Assert.AreEqual(3, Sheet.Dimension.Rows)
            Assert.AreEqual({"ID", "ExternalID", "InvoiceDate", "Big"}, (From c In Enumerable.Range(1, 4) Select Sheet.Cells(1, c).GetValue(Of String)).ToArray())
            Assert.IsTrue(Sheet.Cells(1, 1).Style.Font.Bold)
            Assert.AreEqual(Style.ExcelHorizontalAlignment.Center, Sheet.Cells(1, 1).Style.HorizontalAlignment)
            ' The ID comes back as a Double, the type of a number in a cell read from a saved
            ' sheet.
            Assert.AreEqual(CDbl(First), Sheet.Cells(2, 1).Value)
            Assert.AreEqual("export-first-row", Sheet.Cells(2, 2).Value)
            ' More than ten digits are kept as text.
            Assert.AreEqual("60010000000", Sheet.Cells(2, 4).Value)
            ' "@" is the text number format.
            Assert.AreEqual("@", Sheet.Cells(2, 4).Style.Numberformat.Format)
            ' Each column is as wide as its longest text plus 3.
            Assert.AreEqual("export-first-row".Length + 3, Sheet.Column(2).Width, 1)
            Assert.AreEqual(Sheet.Cells(2, 3).GetValue(Of String).Length + 3, Sheet.Column(3).Width, 1)
        End Using
    End Sub

    ''' <summary>
    ''' Signs in and runs Tools > Update Excel, which ends the program when it has saved the sheet;
    ''' UpdateExcelFillsInTheInvoiceNumbersOfTheFirstSheet runs it in a process of its own.
    ''' </summary>
    Public Shared Sub UpdateExcelAsAUser(Url As String)
        ' Raises how many connections the process may open to one host, for the calls to the
        ' service.
        Net.ServicePointManager.DefaultConnectionLimit = 1000
        ' Points the application's GeneralServices setting at Url before Start, so the program
        ' reaches the server of the test that launched it.
        CyriNix.My.MySettings.Default("CyriNix_GeneralServices_GeneralServices") = Url
        Harness.Start()
        Form1.UpdateExcelToolStripMenuItem.PerformClick()
    End Sub

    <Test>
    Public Sub UpdateExcelFillsInTheInvoiceNumbersOfTheFirstSheet()
        Harness.Start()
        NewInvoice(7001, "update-1")
        ' The apostrophe in update'2 has to pass through the lookup of its invoice.
        NewInvoice(7002, "update'2")
        ' Another company's invoice with the same order number is not this company's.
        Form1.ExecuteNonQuery("INSERT INTO Invoice (InvoiceNbr, CompanyNbr, ExternalID) VALUES (9999, 2, 'update-3')")
        Dim Orders As String = "C:\Ralmeno\Amazon orders to ship.xlsx"
        File.Delete(Orders)
        Using Package As New ExcelPackage(Orders)
            Dim Sheet = Package.Workbook.Worksheets.Add("Orders")
            ' Column A holds orders and column B holds invoice cells. update-1 and the padded
            ' update'2 should get 7001 and 7002, with the latter replacing "old". update-3 and
            ' unknown keep their text, and the row with no order keeps "no order".
            Dim Rows = {{"Order", "Invoice"}, {"update-1", ""}, {" update'2 ", "old"}, {"update-3", "kept"}, {"", "no order"}, {"unknown", "kept"}}
            For r = 0 To Rows.GetUpperBound(0)
                For c = 0 To 1
                    ' Empty strings are skipped, so those cells stay empty.
                    If Rows(r, c) > "" Then Sheet.Cells(r + 1, c + 1).Value = Rows(r, c)
                Next
            Next
            ' A matching order on the second sheet must stay unfilled, since only the first sheet
            ' is updated.
            Package.Workbook.Worksheets.Add("Other").Cells(1, 1).Value = "update-1"
            Package.Save()
        End Using

        ' A small program whose Main calls UpdateExcelAsAUser, run as a user runs CyriNix.
        Dim Launcher As String = Path.Combine(Harness.Folder, "UpdateExcel.exe")
        Dim Source As String = "Module Launcher" & vbCrLf & "<System.STAThread> Sub Main(Args() As String)" & vbCrLf & "CyriNix.Tests.ToolsTests.UpdateExcelAsAUser(Args(0))" & vbCrLf & "End Sub" & vbCrLf & "End Module"
        ' Every loaded assembly that has a file becomes a reference, so the launcher can call into
        ' this test assembly.
        Dim References = From a In AppDomain.CurrentDomain.GetAssemblies() Where Not a.IsDynamic AndAlso a.Location > "" Select MetadataReference.CreateFromFile(a.Location)
        Dim Result = VisualBasicCompilation.Create("UpdateExcel", {VisualBasicSyntaxTree.ParseText(Source)}, References, New VisualBasicCompilationOptions(OutputKind.ConsoleApplication)).Emit(Launcher)
        Assert.IsTrue(Result.Success, String.Join(vbCrLf, Result.Diagnostics))
        ' mono runs the launcher with Harness.Url as Args(0), and MONO_PATH lets it find the
        ' test's assemblies in the test directory.
        Dim Info As New ProcessStartInfo("mono", """" & Launcher & """ " & Harness.Url) With {.UseShellExecute = False, .RedirectStandardError = True, .WorkingDirectory = Harness.Folder}
        Info.EnvironmentVariables("MONO_PATH") = TestContext.CurrentContext.TestDirectory
        Using Run As Process = Process.Start(Info)
            ' Standard error is read to its end before waiting, so a full pipe cannot stall the
            ' child. It becomes the failure message if the exit code is not 0, and the wait lasts
            ' at most two minutes.
            Dim Errors As String = Run.StandardError.ReadToEnd()
            Assert.IsTrue(Run.WaitForExit(120000))
            Assert.AreEqual(0, Run.ExitCode, Errors)
        End Using

        Using Package As New ExcelPackage(Orders)
            Dim Sheet = Package.Workbook.Worksheets(0)
            ' Row 1 keeps its header, rows 2 and 3 get the invoice numbers, and the rest are
            ' unchanged.
            Assert.AreEqual({"Invoice", "7001", "7002", "kept", "no order", "kept"}, (From r In Enumerable.Range(1, 6) Select Sheet.Cells(r, 2).GetValue(Of String)).ToArray())
            ' The matching order on the second sheet got no invoice number.
            Assert.IsNull(Package.Workbook.Worksheets(1).Cells(1, 2).Value)
        End Using
    End Sub

    <Test>
    Public Sub GenerateDataModelWritesTheServerCodeFileOfATable()
        Harness.Start()
        ' Each call first deletes the earlier output, so the file read is this run's. It then
        ' types the table name into the dialog's only text box, accepts, answers the result box
        ' with OK, and returns the generated code.
        Dim Generate = Function(TableName As String)
                           File.Delete("C:\Ralmeno\OneApp\" & TableName & ".vb")
                           Dim Shown = Answering(Sub() Form1.GenerateDataModelToolStripMenuItem.PerformClick(),
                                     Sub(f)
                                         f.Controls.OfType(Of TextBox).Single().Text = TableName
                                         CType(f.AcceptButton, Button).PerformClick()
                                     End Sub, OK)
                           Assert.IsInstanceOf(Of CyriNix.MessageBox)(Shown(1))
                           Return File.ReadAllText("C:\Ralmeno\OneApp\" & TableName & ".vb")
                       End Function

        Dim Code As String = Generate("Invoice")
        ' Fields come in column order, each tab-indented on its own CRLF line, with InvoiceNbr and
        ' InvoiceDate as Nullable and ID and CompanyNbr plain.
        StringAssert.Contains("Public Class Invoice" & vbCrLf & vbTab & "Public ID AS Long" & vbCrLf & vbTab & "Public InvoiceNbr AS Nullable(Of Long)" & vbCrLf & vbTab & "Public CompanyNbr AS Long" & vbCrLf & vbTab & "Public ExternalID AS String" & vbCrLf & vbTab & "Public InvoiceDate AS Nullable(Of Date)" & vbCrLf, Code)
        ' ID is left out of the insert's column list.
        StringAssert.Contains("""INSERT INTO Invoice (InvoiceNbr,CompanyNbr,ExternalID,InvoiceDate,CustomerName,Total) VALUES (", Code)
        StringAssert.Contains("Function ReturnInvoiceSQLString(", Code)
        ' A record asked for by its ID is still one of the caller's company.
        StringAssert.Contains("WHERE CompanyNbr = "" & CompanyNbr & "" AND ID = "" & ID", Code)
        ' Rows are read by the column's own name, and a 64-bit column keeps every digit.
        Form1.ExecuteNonQuery("CREATE TABLE IF NOT EXISTS GenTags (ID INTEGER PRIMARY KEY, CompanyNbr INT NOT NULL, Alias NVARCHAR(50), Views BIGINT NOT NULL)")
        Code = Generate("GenTags")
        ' Alias is a Visual Basic keyword, so the field name is bracketed, while the quoted column
        ' name is not.
        StringAssert.Contains("GenTagsRec.[Alias] = GenTags(""Alias"").ToString", Code)
        StringAssert.Contains("GenTagsRec.Views = ToLong(GenTags(""Views""))", Code)
    End Sub

    <Test>
    Public Sub GenerateDataModelWithNoTableNameDoesNothing()
        Harness.Start()
        Dim Shown = Answering(Sub() Form1.GenerateDataModelToolStripMenuItem.PerformClick(), Sub(f) CType(f.CancelButton, Button).PerformClick())
        ' Only the dialog was shown, with no message box after it, and nothing was written to a
        ' file named just .vb.
        Assert.AreEqual(1, Shown.Count)
        Assert.IsFalse(File.Exists("C:\Ralmeno\OneApp\.vb"))
    End Sub

    ''' <summary>
    ''' One Invoices page with an ID box marked isID and a CustomerName box, both bound to Invoice.
    ''' The template names columns in braces.
    ''' </summary>
    Private Shared Sub StartInvoicePage(Optional PrintTemplate As String = "<p>{InvoiceNbr} for {CustomerName}</p>")
        Harness.Start(JsonConvert.SerializeObject(New With {.forms = {New With {.name = "Invoices", .printTemplate = PrintTemplate, .formControls = {
            New With {.Name = "InvoiceID", .Type = "TextBox", .x = 20, .y = 30, .width = 100, .height = 25, .visible = True, .enabled = True, .isID = True, .dataModel = "Invoice", .dataColumn = "ID"},
            New With {.Name = "CustomerName", .Type = "TextBox", .x = 20, .y = 70, .width = 100, .height = 25, .visible = True, .enabled = True, .dataModel = "Invoice", .dataColumn = "CustomerName"}}}}}))
        Form1.RunModeToolStripMenuItem.PerformClick()
    End Sub

    <Test>
    Public Sub PrintSendsTheShownRecordsDocumentToThePrintView()
        StartInvoicePage()
        Dim ID As Long = NewInvoice(8001, "print", "Smith & Sons")
        ' Shows that invoice on the page through the filter ID=<id>.
        Form1.FillScreen("Invoice", "ID=" & ID)
        OpenFileMenu()
        Form1.PrintToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Dim Core = Form1.PrintWebView.CoreWebView2
        ' Braces are replaced by the record's values, HTML-encoded, so the & in Smith & Sons
        ' becomes &amp;.
        Assert.AreEqual("<p>8001 for Smith &amp; Sons</p>", Core.DocumentText)
        Dim Printed As Integer = Core.PrintCount
        ' A further click adds exactly one print.
        Form1.PrintToolStripMenuItem.PerformClick()
        Assert.AreEqual(Printed + 1, Core.PrintCount)
    End Sub

    <Test>
    Public Sub PrintIsEnabledOnlyWithATemplateAndARecordShown()
        ' Runs once with a template and once with an empty one. Either way, Print stays off until
        ' a record is shown.
        For Each Template In {"<p>{InvoiceNbr}</p>", ""}
            StartInvoicePage(Template)
            Dim ID As Long = NewInvoice(8002, "print")
            OpenFileMenu()
            Assert.IsFalse(Form1.PrintToolStripMenuItem.Enabled, "no record shown")
            Form1.FillScreen("Invoice", "ID=" & ID)
            OpenFileMenu()
            ' Template > "" is True only for the non-empty template, so once a record is shown,
            ' Print is on only when there is a template.
            Assert.AreEqual(Template > "", Form1.PrintToolStripMenuItem.Enabled, Template)
        Next
    End Sub

End Class
