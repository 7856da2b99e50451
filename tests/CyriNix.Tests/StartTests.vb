Public Class StartTests

    <Test>
    Public Sub MainWindowLoadsItsDesignerResources()
        Using Window As New CyriNix.Form1
            Assert.AreEqual({"MQTT_Cloud.gif", "scannericon.jpg"}, Window.ControlIconImageList.Images.Keys.Cast(Of String).ToArray())
            Assert.AreEqual({"folder.gif", "open.gif", "pageicon.jpg"}, Window.SmallIcons.Images.Keys.Cast(Of String).ToArray())
            Assert.IsNotNull(Window.AccountPropertiesIcon.Image)
            Assert.IsNotNull(Window.Icon)
        End Using
    End Sub

    <Test>
    Public Sub ScriptRunsWithTheObjectItIsGivenAndTheWindow()
        Dim Box As New TextBox With {.Name = "TextBox1"}
        Dim Result = Harness.Form1.ExecuteDynamicCode(Box, "sender.Text = ""from a script"" : Return Form1.DBType")
        Assert.AreEqual("from a script", Box.Text)
        Assert.AreEqual("MSSQL", Result)
    End Sub

    <Test>
    Public Sub ScriptWithACompileErrorThrowsTheCompilersMessage()
        Dim ex = Assert.Catch(Sub() Harness.Form1.ExecuteDynamicCode(Nothing, "Dim x As Integer = "))
        StringAssert.Contains("Expression expected", ex.Message)
    End Sub

End Class
