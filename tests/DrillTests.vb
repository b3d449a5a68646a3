''' <summary>One test a drill: a right answer moves the bar by the drill's step, a wrong one shows the
''' expected English and leaves the bar.</summary>
Public Class DrillTests
    ''' <summary>
    ''' After one right answer the bar's Value must equal the step, so Alphabet is listed with 1 and
    ''' the rest with 10. The wrong answer that follows must leave the bar there.
    ''' </summary>
    <Theory>
    <InlineData("Alphabet", 1)>
    <InlineData("Transliterate", 10)>
    <InlineData("Vocab1", 10)>
    <InlineData("Vocab2", 10)>
    <InlineData("Vocab3", 10)>
    <InlineData("Vocab4", 10)>
    <InlineData("Vocab5", 10)>
    <InlineData("Vocab6", 10)>
    <InlineData("Vocab7", 10)>
    <InlineData("Vocab8", 10)>
    <InlineData("Vocab9", 10)>
    <InlineData("Vocab10", 10)>
    Public Sub WordDrillChecksTheEnglishOfTheWordShown(ByVal name As String, ByVal stepSize As Integer)
        ' The key maps the exact label text to its English, so each answer is looked up from
        ' whatever item the drill shows, not chosen in advance.
        Dim key = Known.Words(name)
        Dim form = Start(name)
        Try
            Assert.Empty(Answer(form, key(Greek(form))))
            Assert.Equal(stepSize, Bar(form))
            ' The right answer moved the label to a new item, so the expected English is read
            ' again. The single message box for the wrong answer must carry exactly that English.
            Dim missed = key(Greek(form))
            Assert.Equal({missed}, Answer(form, "wrong"))
            Assert.Equal(stepSize, Bar(form))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Vocab8TakesTheDiscipleForMaqhthV()
        Dim form = Start("Vocab8")
        Try
            ' The test cannot set the order of items, so it answers each one right until o maqhthV
            ' comes up, then gives "the disciple" for it.
            Do Until Greek(form) = "o maqhthV"
                Assert.Empty(Answer(form, Known.Words("Vocab8")(Greek(form))))
            Loop
            Assert.Empty(Answer(form, "the disciple"))
        Finally
            form.Close()
        End Try
    End Sub

    <Theory>
    <InlineData("Trans2")>
    <InlineData("Trans3")>
    <InlineData("Trans4")>
    <InlineData("Trans5")>
    <InlineData("Trans6")>
    <InlineData("Trans7")>
    <InlineData("Trans8")>
    Public Sub TranslationChecksTheEnglishOfTheSentenceShown(ByVal name As String)
        Dim form = Start(name)
        Try
            ' Expected reads the form's own English, so the test checks it separately: it must
            ' contain the verb that VerbOf gives for the Greek, e.g. "you are seeing" for blepeiV.
            Dim english = Expected(form)
            Assert.Contains(VerbOf(Greek(form)), english, StringComparison.OrdinalIgnoreCase)
            Assert.Empty(Answer(form, english))
            Assert.Equal(10, Bar(form))
            english = Expected(form)
            Assert.Contains(VerbOf(Greek(form)), english, StringComparison.OrdinalIgnoreCase)
            ' The wrong answer keeps its full stop, and the box must show the English built for
            ' the current sentence, not the one just answered.
            Assert.Equal({english}, Answer(form, "wrong."))
            Assert.Equal(10, Bar(form))
        Finally
            form.Close()
        End Try
    End Sub

    <Theory>
    <InlineData("Nom", "Let the brother of low degree", "the brother", "the rich")>
    <InlineData("Gen", "And I heard a voice from heaven", "heaven", "harpers")>
    Public Sub VerseDrillChecksTheWordOfEachVerseInTurn(ByVal name As String, ByVal verse As String, ByVal first As String, ByVal second As String)
        Dim form = Start(name)
        Try
            ' The verses come in a fixed order. After the first verse's word is answered right, a
            ' wrong answer reports the second verse's word, which shows the drill has moved on.
            Assert.StartsWith(verse, Greek(form))
            Assert.Empty(Answer(form, first))
            Assert.Equal(10, Bar(form))
            Assert.Equal({second}, Answer(form, "wrong"))
            Assert.Equal(10, Bar(form))
        Finally
            form.Close()
        End Try
    End Sub
End Class
