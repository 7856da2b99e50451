Imports Newtonsoft.Json

''' <summary>
''' The stand-in server answers the program's own SOAP proxy and its REST request code.
''' </summary>
Public Class ServerTests

    <Test>
    Public Sub ReturnDatasetRunsTheProgramsTopQuery()
        Dim Service As New CyriNix.GeneralServices.GeneralServices With {.Url = Harness.Url}
        Dim Result As DataSet = Service.ReturnDataset("dev-api-token", "SELECT TOP 1 * FROM [Users]")
        Assert.AreEqual(1, Result.Tables(0).Rows.Count)
        Assert.AreEqual("developer", Result.Tables(0).Rows(0)("LoginName"))
        Assert.AreEqual(GetType(Integer), Result.Tables(0).Columns("ID").DataType)
        Assert.AreEqual(0, Service.ReturnDataset("dev-api-token", "SELECT * FROM Invoice WHERE 1 = 0").Tables(0).Rows.Count)
        Assert.Catch(Of Web.Services.Protocols.SoapException)(Sub() Service.ReturnDataset("dev-api-token", "SELECT * FROM NoSuchTable"))
    End Sub

    <Test>
    Public Sub RecordPostedIsReadBack()
        Dim Window As New CyriNix.Form1 With {.APIUser = "developer", .APIPassword = "developer"}
        Window.GeneralServices.Url = Harness.Url
        Dim Reply As Object = JsonConvert.DeserializeObject(Of Dynamic.ExpandoObject)(Window.CallAPIMethod("Contacts", "", "[{""ID"":"""",""FirstName"":""Ada"",""LastName"":""Lovelace""}]"))
        Assert.AreEqual(1, Reply.success)
        Dim Read As Object = Window.GetRalmenoObject("Contacts", "ID=" & Reply.results(0))
        Assert.AreEqual("Lovelace", Read(0).LastName)
        Window.APIPassword = "wrong"
        StringAssert.Contains("Unauthorized", Window.CallAPIMethod("Contacts", "ID=" & Reply.results(0), ""))
        Window.Dispose()
    End Sub

End Class
