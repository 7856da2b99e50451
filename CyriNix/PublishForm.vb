Imports Newtonsoft.Json

''' <summary>
''' Sends the checked pages of the model to the server's ApplicationForms, each as the next
''' Version of that page, so that Version Update on other computers fetches them.
''' </summary>
Public Class PublishForm

    Private Sub PublishForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The dialog is closed, not disposed, so Load runs again on its next showing.
        PagesCheckedListBox.Items.Clear()
        For Each Page In Form1.Forms.forms
            PagesCheckedListBox.Items.Add(Page.name, True)
        Next
    End Sub

    Private Sub PublishButton_Click(sender As Object, e As EventArgs) Handles PublishButton.Click
        Dim Published As Integer = 0
        For Each Page In Form1.Forms.forms
            If Not PagesCheckedListBox.CheckedItems.Contains(Page.name) Then Continue For
            Dim Version As Long = 0
            Dim Rows As Object = Form1.GetRalmenoObject("ApplicationForms", "Form=" & Uri.EscapeDataString(Page.name))
            ' Nothing when the server could not be asked: without the page's versions none is sent.
            If Rows Is Nothing Then
                Form1.ShowMessageBox("The versions of " & Page.name & " could not be read", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            For Each Row As Object In Rows
                Version = Math.Max(Version, CLng(Row.Version))
            Next
            Dim Record As New Dictionary(Of String, Object) From {{"ID", ""}, {"Form", Page.name}, {"Version", Version + 1}, {"Model", JsonConvert.SerializeObject(Page)}, {"Application", Page.application}, {"UpdatedBy", Form1.LoggedInUserName}, {"UpdateDate", Now}}
            Dim Reply As Object = JsonConvert.DeserializeObject(Of Dynamic.ExpandoObject)(Form1.CallAPIMethod("ApplicationForms", "", JsonConvert.SerializeObject({Record})))
            If Reply.success <> 1 Then
                Form1.ShowMessageBox(Reply.message, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Published += 1
        Next
        Form1.ShowMessageBox(Published & " pages published", MsgBoxStyle.OkOnly)
        Close()
    End Sub

End Class
