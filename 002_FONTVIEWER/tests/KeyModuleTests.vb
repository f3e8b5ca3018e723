''' <summary>
''' Pins the key module's string codecs for dates, software codes and user types to fixed encodings
''' in both directions. It also checks that each converter answers malformed or unknown input with
''' an empty string rather than an exception.
''' </summary>
Public Class KeyModuleTests

    <Fact>
    Public Sub DateCodecRoundTrips()
        Assert.Equal("K0B5BFDC6E", ConvertDatetoID("2012/01/05 14:36:35"))
        Assert.Equal("2012/01/05 14:36:35", ConvertIDtoDate("K0B5BFDC6E"))
    End Sub

    <Fact>
    Public Sub SoftwareAndTypeCodecsRoundTrip()
        Assert.Equal("BE", ConvertSoftwaretoID("40"))
        Assert.Equal("40", ConvertIDtoSoftware("BE"))
        Assert.Equal("U", ConvertTypetoID("U"))
        Assert.Equal("U", ConvertIDtoType(ConvertTypetoID("U")))
        Assert.Equal("S", ConvertIDtoType(ConvertTypetoID("S")))
    End Sub

    <Fact>
    Public Sub BadInputGivesEmpty()
        Assert.Equal("", ConvertDatetoID("no date"))
        ' An ID of the wrong length and one with a single character changed both decode to an
        ' empty string.
        Assert.Equal("", ConvertIDtoDate("K0B"))
        Assert.Equal("", ConvertIDtoDate("K0BXBFDC6E"))
        Assert.Equal("", ConvertSoftwaretoID("SOFTWARE_ID"))
        Assert.Equal("", ConvertIDtoSoftware("B"))
        Assert.Equal("", ConvertTypetoID(""))
        Assert.Equal("", ConvertIDtoType("?"))
    End Sub

End Class
