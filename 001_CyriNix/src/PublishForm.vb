Imports Newtonsoft.Json

''' <summary>
''' Sends the checked pages of the model to the server's ApplicationForms, each as the next
''' Version of that page, so that Version Update on other computers fetches them.
''' </summary>
Public Class PublishForm

    Private Sub PublishForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        For Each Page In Form1.Forms.forms
            PagesCheckedListBox.Items.Add(Page.name, True)
        Next
    End Sub

    Private Sub PublishButton_Click(sender As Object, e As EventArgs) Handles PublishButton.Click
        Dim Published As Integer = 0
        For Each Page In Form1.Forms.forms
            If Not PagesCheckedListBox.CheckedItems.Contains(Page.name) Then Continue For
            Dim Version As Long = 0
            For Each Row As Object In Form1.GetRalmenoObject("ApplicationForms", "Form=" & Uri.EscapeDataString(Page.name))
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
