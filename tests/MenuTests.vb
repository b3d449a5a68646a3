''' <summary>
''' Checks each of the twenty-one menu buttons, found by caption: a click hides the menu and shows
''' the named drill, and closing that drill shows the menu again. The button is clicked twice so the
''' second round proves a closed drill is replaced by a new My.Forms instance and that the menu
''' still reappears.
''' </summary>
Public Class MenuTests
    <Theory>
    <InlineData("Alphabet", "Alphabet")>
    <InlineData("Transliterate", "Transliterate")>
    <InlineData("Vocabulary 1", "Vocab1")>
    <InlineData("Vocabulary 2", "Vocab2")>
    <InlineData("Vocabulary 3", "Vocab3")>
    <InlineData("Vocabulary 4", "Vocab4")>
    <InlineData("Vocabulary 5", "Vocab5")>
    <InlineData("Vocabulary 6", "Vocab6")>
    <InlineData("Vocabulary 7", "Vocab7")>
    <InlineData("Vocabulary 8", "Vocab8")>
    <InlineData("Vocabulary 9", "Vocab9")>
    <InlineData("Vocabulary 10", "Vocab10")>
    <InlineData("Translation 2", "Trans2")>
    <InlineData("Translation 3", "Trans3")>
    <InlineData("Translation 4", "Trans4")>
    <InlineData("Translation 5", "Trans5")>
    <InlineData("Translation 6", "Trans6")>
    <InlineData("Translation 7", "Trans7")>
    <InlineData("Translation 8", "Trans8")>
    <InlineData("Nominatives", "Nom")>
    <InlineData("Genitives", "Gen")>
    Public Sub ButtonOpensItsDrillAndClosingTheDrillShowsTheMenu(ByVal caption As String, ByVal name As String)
        Dim main = Menu()
        main.Show()
        Dim button = main.Controls.Cast(Of Control)().Single(Function(c) c.Text = caption)

        Click(button)
        Dim first = Drill(name)
        Assert.True(first.Visible)
        Assert.False(main.Visible)
        first.Close()
        Assert.True(main.Visible)

        Click(button)
        Dim second = Drill(name)
        Assert.NotSame(first, second)
        Assert.True(second.Visible)
        Assert.False(main.Visible)
        second.Close()
        Assert.True(main.Visible)
    End Sub
End Class
