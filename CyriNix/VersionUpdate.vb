''' <summary>
''' Pulls the newest version of every form from the server, replaces Form1's in-memory form list
''' with them, and saves that list as JSON to the user's forms.txt before closing the window.
''' </summary>
Public Class VersionUpdate
    Private Sub UpgradeButton_Click(sender As Object, e As EventArgs) Handles UpgradeButton.Click


        Dim WS As New GeneralServices.GeneralServices
        WS.Url = Form1.GeneralServices.Url
        ' Backup taken before forms.txt is overwritten below; a user whose pages came from the
        ' server at the start has no forms.txt yet.
        If IO.File.Exists("c:\ralmeno\oneapp\" & Form1.LoggedInUserName & "\forms.txt") Then FileCopy("c:\ralmeno\oneapp\" & Form1.LoggedInUserName & "\forms.txt", "c:\ralmeno\oneapp\" & Form1.LoggedInUserName & "\forms.save")
        ' The correlated subquery keeps, for each Form, only rows whose Version equals that form's
        ' maximum, so tied top versions would both return.
        Dim TempDataSet As DataSet = WS.ReturnDataset("serviceuser", "SELECT * FROM ApplicationForms A1 WHERE Version = (SELECT MAX(Version) FROM ApplicationForms A2 WHERE A1.Form = A2.Form) ")
        ' Clearing first means the list holds only server rows; an empty result writes an empty
        ' list.
        Form1.Forms.forms.Clear()
        For Each Row As DataRow In TempDataSet.Tables(0).Rows
            Dim UpgradeForm As SharedClass.Class1.Form = Newtonsoft.Json.JsonConvert.DeserializeObject(Of SharedClass.Class1.Form)(Row("Model").ToString())
            Form1.Forms.forms.Add(UpgradeForm)
        Next
        Dim FormsToText As String = Newtonsoft.Json.JsonConvert.SerializeObject(Form1.Forms)
        ' False overwrites instead of appending.
        My.Computer.FileSystem.WriteAllText("c:\ralmeno\oneapp\" & Form1.LoggedInUserName & "\forms.txt", FormsToText, False)
        Me.Close()
    End Sub
End Class
