Public Class AmountInWordsTests
    <Fact>
    Public Sub RupeesToWordSpellsLakhAndCrore()
        Dim words As String = System.Text.RegularExpressions.Regex.Replace(mdlGlobal.RupeesToWord(12345678), "\s+", " ")
        Assert.Equal("Rupees One Crore Twenty Three Lakh Forty Five Thousand Six Hundreds Seventy Eight Only", words)
    End Sub
End Class
