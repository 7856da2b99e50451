''' <summary>
''' Checks that running a script with an unfinished statement throws an exception that carries the
''' compiler's own message.
''' </summary>
Public Class StartTests

    <Test>
    Public Sub ScriptWithACompileErrorThrowsTheCompilersMessage()
        Dim ex = Assert.Catch(Sub() Harness.Form1.ExecuteDynamicCode(Nothing, "Dim x As Integer = "))
        StringAssert.Contains("Expression expected", ex.Message)
    End Sub

End Class
