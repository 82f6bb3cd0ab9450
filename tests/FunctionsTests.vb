''' <summary>
''' Checks NoInWords spells 123456.75 with countryID 0, grouping lakh, thousand and hundred, then
''' paise.
''' </summary>
Public Class FunctionsTests
    <Fact>
    Public Sub AmountInWordsSpellsRupeesAndPaise()
        ActiveCompany.countryID = 0
        Assert.Equal("Rupees One Lac Twenty Three thousand Four Hundred and Fifty Six and Seventy Five Paise Only", NoInWords(123456.75D, "Rupees", "Paise"))
    End Sub
End Class
