''' <summary>
''' Checks the chart control's title settings. Colours can be given as HTML text or as colour names,
''' the font size has a lower bound and keeps the style flags set before it, and an unknown
''' alignment name falls back to the middle.
''' </summary>
Public Class ChartTests

    <Test>
    Public Sub TitleTakesHtmlColoursForTitleAndChart()
        Dim Chart As New Chart.UserControl1
        Chart.TitleForeColor = "#FF0000"
        Chart.TitleBackColor = "Navy"
        Assert.AreEqual(Color.FromArgb(255, 0, 0).ToArgb(), Chart.ChartTitle.ForeColor.ToArgb())
        Assert.AreEqual(Chart.ChartTitle.ForeColor, Chart.GunaChart1.ForeColor)
        Assert.AreEqual(Color.Navy.ToArgb(), Chart.GunaChart1.BackColor.ToArgb())
        Assert.Catch(Sub() Chart.TitleForeColor = "not a colour")
    End Sub

    <Test>
    Public Sub TitleFontHasAFloorAndTheStylesAsked()
        Dim Chart As New Chart.UserControl1
        Chart.TitleFontSize = 4
        ' A size of 4 is below the floor, so the title keeps 8.5. The italic and strikeout flags
        ' set before the next size change both show in the style after it.
        Assert.AreEqual(8.5F, Chart.ChartTitle.Font.Size)
        Chart.TitleFontItalic = True
        Chart.TitleFontStrikethrough = True
        Chart.TitleFontSize = 14
        Assert.AreEqual(14.0F, Chart.ChartTitle.Font.Size)
        Assert.AreEqual(FontStyle.Italic Or FontStyle.Strikeout, Chart.ChartTitle.Font.Style)
    End Sub

    <Test>
    Public Sub TitleAlignmentFallsBackToMiddleCenter()
        Dim Chart As New Chart.UserControl1
        Chart.TitleTextAlign = "BottomRight"
        Assert.AreEqual(ContentAlignment.BottomRight, Chart.ChartTitle.TextAlign)
        Chart.TitleTextAlign = "Sideways"
        Assert.AreEqual(ContentAlignment.MiddleCenter, Chart.ChartTitle.TextAlign)
    End Sub

End Class
