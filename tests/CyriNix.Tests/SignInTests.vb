Imports System.IO
Imports Newtonsoft.Json

''' <summary>
''' The start: sign-in, the first page of the user's model, the application menus, log out and in.
''' </summary>
Public Class SignInTests

    ''' <summary>
    ''' Three pages in the forms file's JSON shape, with Inventory first: Label1 is on Inventory,
    ''' Label2 on Warehouse, and on Users a LoginName text box is bound to the LoginName column of
    ''' the Users data model. The tests below assert these names and texts.
    ''' </summary>
    Private Const Pages As String = "{""forms"":[" &
        "{""name"":""Inventory"",""width"":800,""height"":500,""formControls"":[{""Name"":""Label1"",""Type"":""Label"",""text"":""Inventory page"",""x"":20,""y"":40,""visible"":true}]}," &
        "{""name"":""Warehouse"",""formControls"":[{""Name"":""Label2"",""Type"":""Label"",""text"":""Warehouse page"",""x"":20,""y"":40,""visible"":true}]}," &
        "{""name"":""Users"",""formControls"":[{""Name"":""LoginName"",""Type"":""TextBox"",""x"":20,""y"":40,""width"":200,""height"":25,""visible"":true,""enabled"":true,""dataModel"":""Users"",""dataColumn"":""LoginName""}]}]}"

    <Test>
    Public Sub SignInTellsEmptyAndWrongAndLoadsTheUsersFirstPage()
        ' Gets the message label's text after each of the first two clicks and the window's
        ' Visible after the wrong one, so all three are compared in one assertion.
        Dim Told As New List(Of String)
        ' Written before the load, so the page drawn afterwards must be Inventory from Pages.
        File.WriteAllText("c:\ralmeno\oneapp\developer\forms.txt", Pages)
        Harness.Form1.LoggedInUserName = ""
        ' The clicks go in order: no password, then a wrong one, then the right one, which is the
        ' only click expected to sign in.
        Harness.Answer(Of CyriNix.Login)(Sub(l)
                                             l.UserNameTextBox.Text = "developer"
                                             l.SignInButton.PerformClick()
                                             Told.Add(l.MessageLabel.Text)
                                             l.PasswordTextBox.Text = "wrong"
                                             l.SignInButton.PerformClick()
                                             Told.Add(l.MessageLabel.Text)
                                             Told.Add(l.Visible.ToString)
                                             l.PasswordTextBox.Text = "developer"
                                             l.SignInButton.PerformClick()
                                         End Sub, Sub() Harness.Form1.Form1_Load(Harness.Form1, EventArgs.Empty))
        ' A missing password and a wrong one get different messages, and neither closes the
        ' sign-in window.
        Assert.AreEqual({"Enter your user name and password.", "The user name or password is not right.", "True"}, Told.ToArray())
        With Harness.Form1
            Assert.AreEqual({"developer", "Developer", "dev-api-token"}, { .LoggedInUserName, .SecurityGroup, .APIToken})
            Assert.AreEqual(1, .CompanyNbr)
            ' Inventory is first in Pages, so it is the page selected and drawn.
            Assert.AreEqual("Inventory", .SelectedForm)
            Assert.AreEqual("Inventory page", .Controls("Label1").Text)
        End With
    End Sub

    <Test>
    Public Sub WithoutFormsTxtThePagesComeFromTheServer()
        Harness.Start()
        Dim Page As New SharedClass.Class1.Form With {.name = "Published"}
        ' The page is sent as version 1 of its ApplicationForms row, and forms.txt is deleted
        ' afterwards, so the load below has no file and Published can only come from the server.
        Dim Row As New Dictionary(Of String, Object) From {{"ID", ""}, {"Form", "Published"}, {"Version", 1}, {"Model", JsonConvert.SerializeObject(Page)}}
        Harness.Form1.CallAPIMethod("ApplicationForms", "", JsonConvert.SerializeObject({Row}))
        File.Delete("c:\ralmeno\oneapp\developer\forms.txt")
        Harness.Form1.Form1_Load(Harness.Form1, EventArgs.Empty)
        CollectionAssert.Contains(Harness.Form1.Forms.forms.Select(Function(f) f.name).ToList(), "Published")
    End Sub

    <Test>
    Public Sub ApplicationMenusOpenTheirPages()
        Harness.Start(Pages)
        With Harness.Form1
            .RunModeToolStripMenuItem.PerformClick()
            ' Warehouse is found by its text among the Inventory menu's items. Its page replaces
            ' Inventory's, so Label1 goes and the title becomes the page name.
            .InventoryToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Warehouse").PerformClick()
            Assert.AreEqual("Warehouse", .Text)
            Assert.AreEqual("Warehouse page", .Controls("Label2").Text)
            Assert.IsNull(.Controls("Label1"))
            .AdministrationToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "User Settings").PerformClick()
            ' The Users page shows the signed-in user's name in its LoginName box.
            Assert.AreEqual("developer", .Controls("LoginName").Text)
            ' Opening the Administration menu itself leaves the page shown.
            .AdministrationToolStripMenuItem.PerformClick()
            Assert.AreEqual("Users", .SelectedForm)
            Assert.AreEqual({"EBay Shipping"}, .FulfillmentToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray())
        End With
    End Sub

    <Test>
    Public Sub LogOutShowsSignInAndSigningInShowsTheWindowAgain()
        Harness.Start(Pages)
        ' ToolStripMenuItem11 hides the main window, and Single fails unless exactly one Login
        ' window is then open.
        Harness.Form1.ToolStripMenuItem11.PerformClick()
        Dim SignIn As CyriNix.Login = Application.OpenForms.OfType(Of CyriNix.Login).Single()
        Assert.IsFalse(Harness.Form1.Visible)
        Assert.AreEqual("", SignIn.PasswordTextBox.Text)
        SignIn.UserNameTextBox.Text = "developer"
        SignIn.PasswordTextBox.Text = "developer"
        SignIn.SignInButton.PerformClick()
        ' Lets queued messages run, so the main window can be shown again before it is checked.
        Application.DoEvents()
        Assert.IsTrue(Harness.Form1.Visible)
        Assert.AreEqual("Inventory page", Harness.Form1.Controls("Label1").Text)
        Assert.IsTrue(SignIn.IsDisposed)
    End Sub

End Class
