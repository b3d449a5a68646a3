''' <summary>
''' Checks rules shared by the drills: answering stays disabled until the first click, answers
''' ignore case and outer spaces, translations need their full stop, and the generated English stays
''' grammatical. It also checks when a drill restarts or finishes. Forms come from the program's
''' default instances, so a test that runs a drill to its end leaves that drill disposed and the
''' menu visible.
''' </summary>
Public Class RuleTests
    <Fact>
    Public Sub RightWordsRetireMissedOnesStayAndAFullBarFinishesTheDrill()
        Dim key = Known.Words("Transliterate")
        Dim form = Start("Transliterate")
        ' Missing the first item shows that a miss does not retire it: the loop below must still
        ' meet all fifty items, including this one, before the drill ends.
        Assert.Equal({key(Greek(form))}, Answer(form, "wrong"))
        Dim asked As New List(Of String)
        Dim shown As List(Of String)
        Do
            Assert.DoesNotContain(Greek(form), asked)
            asked.Add(Greek(form))
            shown = Answer(form, key(Greek(form)))
        Loop Until shown.Count > 0
        Assert.Equal({"Great work!"}, shown)
        Assert.Equal(50, asked.Count)
        Assert.True(form.IsDisposed)
        Assert.True(Menu().Visible)
    End Sub

    <Fact>
    Public Sub EnterDoesNothingBeforeAClickStartsTheDrill()
        Dim form = Drill("Vocab3")
        form.Show()
        Try
            Assert.Empty(Answer(form, "the angel"))
            Assert.Equal(0, Bar(form))
            ' Before any click the label still reads greek and the box is disabled, so the Enter
            ' above was ignored and scored nothing.
            Assert.Equal("greek", Greek(form))
            Assert.False(form.Controls("txtEnglish").Enabled)
            Click(form)
            Assert.True(form.Controls("txtEnglish").Enabled)
            Assert.True(Known.Words("Vocab3").ContainsKey(Greek(form)))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CaseAndOuterSpacesAreIgnored()
        Dim form = Start("Vocab10")
        Try
            ' Two leading spaces, one trailing space and upper case together must still count as a
            ' right answer.
            Assert.Empty(Answer(form, "  " & Known.Words("Vocab10")(Greek(form)).ToUpper() & " "))
            Assert.Equal(10, Bar(form))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TranslationNeedsTheFinalFullStop()
        Dim form = Start("Trans2")
        Try
            Dim english = Expected(form)
            ' Dropping only the final full stop is enough to be marked wrong, and the box shows
            ' the full English while the bar stays at 0.
            Assert.Equal({english}, Answer(form, english.TrimEnd("."c)))
            Assert.Equal(0, Bar(form))
        Finally
            form.Close()
        End Try
    End Sub

    <Theory>
    <InlineData("Trans3")>
    <InlineData("Trans4")>
    <InlineData("Trans7")>
    Public Sub TranslationEnglishSaysMenAndAnAngel(ByVal name As String)
        Dim form = Start(name)
        Try
            Dim make = form.GetType().GetMethod("MakeSentence", BindingFlags.Instance Or BindingFlags.NonPublic)
            ' MakeSentence picks at random, so it is called 50000 times. On the lowercased
            ' English, the pattern rejects "mans" and "a angel" as whole words.
            For i = 1 To 50000
                make.Invoke(form, Nothing)
                Assert.DoesNotMatch("\b(mans|a angel)\b", Expected(form).ToLower())
            Next
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SeventeenRightVersesStartTheRoundAgainAndEighteenFinishIt()
        Dim form = Start("Gen")
        Dim shown As New List(Of String)
        ' Answers 0 to 16 are right and 17 to 19 wrong. Each miss reports its verse's genitive,
        ' then two messages end the round and the drill restarts at the first verse with an empty
        ' bar.
        For i = 0 To 19
            shown.AddRange(Answer(form, If(i < 17, Genitives(i), "wrong")))
        Next
        Assert.Equal({Genitives(17), Genitives(18), Genitives(19), "That is all we have - and you missed too many!",
                      "You really should do these again.  Press ENTER to try again!"}, shown)
        Assert.Equal(0, Bar(form))
        Assert.StartsWith("And I heard a voice from heaven", Greek(form))

        shown.Clear()
        ' With eighteen right, the two misses still report their words, but the drill then
        ' finishes, disposes itself and shows the menu.
        For i = 0 To 19
            shown.AddRange(Answer(form, If(i < 18, Genitives(i), "wrong")))
        Next
        Assert.Equal({Genitives(18), Genitives(19), "Great work!"}, shown)
        Assert.True(form.IsDisposed)
        Assert.True(Menu().Visible)
    End Sub
End Class
