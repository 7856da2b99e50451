Imports System.Dynamic
Imports Newtonsoft.Json

''' <summary>
''' Signs a user in through the server's UserLogin route and gives Form1 the user's state. At the
''' start Form1 shows it as a dialog; after Logout it is shown on its own, and a sign-in then
''' shows Form1 again and reloads its pages. Closing it without signing in ends the program.
''' </summary>
Public Class Login

    Private Sub SignInButton_Click(sender As Object, e As EventArgs) Handles SignInButton.Click
        If UserNameTextBox.Text = "" Or PasswordTextBox.Text = "" Then
            MessageLabel.Text = "Enter your user name and password."
            Exit Sub
        End If
        Form1.APIUser = UserNameTextBox.Text
        Form1.APIPassword = PasswordTextBox.Text
        Dim Reply As String
        Try
            Reply = Form1.CallAPIMethod("UserLogin", "LoginName=" & Uri.EscapeDataString(UserNameTextBox.Text) & "&Password=" & Uri.EscapeDataString(PasswordTextBox.Text), "")
        Catch ex As Exception
            MessageLabel.Text = ex.Message
            Exit Sub
        End Try
        ' A wrong user name or password answers an error object instead of the user's record.
        If Not Reply.StartsWith("[") Then
            MessageLabel.Text = "The user name or password is not right."
            Exit Sub
        End If
        Dim User As Object = JsonConvert.DeserializeObject(Of List(Of ExpandoObject))(Reply)(0)
        Form1.LoggedInUserName = User.LoginName
        Form1.SecurityGroup = User.SecurityGroup
        Form1.CompanyNbr = User.CompanyNbr
        Form1.APIToken = User.APIToken
        DialogResult = DialogResult.OK
        If Not Modal Then
            Form1.Show()
            Form1.Form1_Load(Form1, EventArgs.Empty)
            Close()
        End If
    End Sub

    Private Sub Login_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If DialogResult <> DialogResult.OK Then End
    End Sub

End Class
