Imports Xunit

''' <summary>
''' The amount line that a printed check carries (008 ElbeZa.Common).
''' </summary>
Public Class CommonTests

    <Fact>
    Public Sub AmountInWordsReadsGroupsAndCents()
        ' Millions, thousands and units are spelled out, cents become a fraction over 100, and the
        ' line is filled to a fixed 90 characters; a single dollar is singular and 13 digits are
        ' refused.
        Dim line As String = ElbeZa.Common.ConvertAmountInWord("$1,234,042.5")
        Assert.StartsWith("One Million Two Hundred Thirty-Four Thousand Forty-Two Dollars and 50/100**", line)
        Assert.Equal(90, line.Length)
        Assert.StartsWith("One Dollar and 00/100**", ElbeZa.Common.ConvertAmountInWord("1"))
        Assert.Equal("Error in input value", ElbeZa.Common.ConvertAmountInWord("1234567890123"))
    End Sub

End Class
