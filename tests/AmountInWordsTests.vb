''' <summary>
''' Checks two mdlGlobal routines that spell an amount in words: RupeesToWord takes a number, groups
''' it by crore and lakh and puts paisa after "and", while AmountInWords takes text, groups by
''' thousand and million and answers non-numeric input with a message.
''' </summary>
Public Class AmountInWordsTests
    <Theory>
    <InlineData(12345678, "Rupees One Crore Twenty Three Lakh Forty Five Thousand Six Hundreds Seventy Eight Only")>
    <InlineData(7, "Rupees Seven Only")>
    <InlineData(45, "Rupees Forty Five Only")>
    <InlineData(105, "Rupees One Hundreds Five Only")>
    <InlineData(100000, "Rupees One Lakh Only")>
    <InlineData(7.25, "Rupees Seven and Twenty Five Paisa Only")>
    <InlineData(123.5, "Rupees One Hundreds Twenty Three and Fifty Paisa Only")>
    Public Sub RupeesToWordSpellsLakhAndCrore(ByVal amount As Double, ByVal expected As String)
        ' Runs of whitespace are collapsed to single spaces first, so only the words and their
        ' order are compared, not the spacing the routine produces.
        Dim words As String = System.Text.RegularExpressions.Regex.Replace(mdlGlobal.RupeesToWord(amount), "\s+", " ")
        Assert.Equal(expected, words)
    End Sub

    <Theory>
    <InlineData("1234", "One Thousand Two Hundred Thirty-Four Rupees")>
    <InlineData("1000500", "One Million Five Hundred Rupees")>
    <InlineData("15", "Fifteen Rupees")>
    <InlineData("20", "Twenty Rupees")>
    <InlineData("500.50", "Five Hundred Rupees And Fifty Paisa")>
    <InlineData("0.50", "Rupees And Fifty Paisa")>
    <InlineData("abc", "Please enter numeric values only.")>
    Public Sub AmountInWordsSpellsRupeesAndPaisa(ByVal amount As String, ByVal expected As String)
        Dim words As String = System.Text.RegularExpressions.Regex.Replace(mdlGlobal.AmountInWords(amount), "\s+", " ")
        Assert.Equal(expected, words)
    End Sub
End Class
