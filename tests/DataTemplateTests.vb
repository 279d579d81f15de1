Public Class DataTemplateTests
    <Fact>
    Public Sub IndukSptDataReadsAndWritesTheNumberedBoxes()
        Dim ind As New DataTemplate.PPh42.IndukSpt
        ind.SetData(73) = 2.5
        ind.SetData(91) = "01/02/2026"
        Assert.Equal(2.5, CDbl(ind.Data(73)))
        Assert.Equal("01/02/2026", ind.Data(91))
    End Sub
End Class
