Imports Newtonsoft.Json
Imports SharedClass

Public Class ModelTests

    <Test>
    Public Sub ListsMissingOrNullInTheJsonAreEmpty()
        ' A null controlColumns, a null formControls and a null forms array each read back as an
        ' empty list, so Count works on them instead of failing on Nothing.
        Dim Read = JsonConvert.DeserializeObject(Of Class1.Forms)("{""forms"":[{""name"":""A"",""formControls"":[{""Name"":""B"",""controlColumns"":null}]},{""name"":""C"",""formControls"":null}]}")
        Assert.AreEqual(0, Read.forms(0).formControls(0).controlColumns.Count)
        Assert.AreEqual(0, Read.forms(1).formControls.Count)
        Assert.AreEqual(0, JsonConvert.DeserializeObject(Of Class1.Forms)("{""forms"":null}").forms.Count)
    End Sub

End Class
