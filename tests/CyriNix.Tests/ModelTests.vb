Imports Newtonsoft.Json
Imports SharedClass

Public Class ModelTests

    <Test>
    Public Sub PageModelReadsBackWhole()
        Dim Page As New Class1.Form With {.name = "Orders", .width = 800, .OnLoad = "Return 1"}
        Dim Grid As New Class1.FormControl With {.Name = "DataGridView1", .Type = "DataGridView", .visible = True, .fontSize = 9.5, .inControl = "Panel1"}
        Grid.controlColumns.Add(New Class1.controlColumns With {.Name = "Col1", .Width = 100, .sort = "ASC"})
        Page.formControls.Add(Grid)
        Dim Forms As New Class1.Forms
        Forms.forms.Add(Page)

        Dim Saved As String = JsonConvert.SerializeObject(Forms)
        Dim Read As Class1.Forms = JsonConvert.DeserializeObject(Of Class1.Forms)(Saved)

        Assert.AreEqual(Saved, JsonConvert.SerializeObject(Read))
        Assert.AreEqual("ASC", Read.forms(0).formControls(0).controlColumns(0).sort)
    End Sub

    <Test>
    Public Sub ListsMissingOrNullInTheJsonAreEmpty()
        Dim Read = JsonConvert.DeserializeObject(Of Class1.Forms)("{""forms"":[{""name"":""A"",""formControls"":[{""Name"":""B"",""controlColumns"":null}]},{""name"":""C"",""formControls"":null}]}")
        Assert.AreEqual(0, Read.forms(0).formControls(0).controlColumns.Count)
        Assert.AreEqual(0, Read.forms(1).formControls.Count)
        Assert.AreEqual(0, JsonConvert.DeserializeObject(Of Class1.Forms)("{""forms"":null}").forms.Count)
    End Sub

End Class
