''' <summary>
''' The main menu. Each button hides the menu and opens its drill; the drill's FormClosing shows
''' the menu again.
''' </summary>
Public Class GreekMainForm

    ''' <summary>
    ''' Every handler in this form follows the same two steps: hide the menu, then show the drill
    ''' through its VB default instance in My.Forms. Hiding rather than closing keeps this menu
    ''' instance alive, so the drill's closing handler still has a form to show again.
    ''' </summary>
    Private Sub btnAlphabet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlphabet.Click
        Me.Hide()
        ' Alphabet is the default instance. Once a drill has been closed and disposed, the next
        ' access creates a fresh form, which MenuTests checks by asserting that two clicks give
        ' different instances.
        Alphabet.Show()
    End Sub

    ''' <summary>
    ''' RuleTests runs this drill to its end. It expects fifty Greek items, each retired once
    ''' answered right, and then the form closes after a final "Great work!" message.
    ''' </summary>
    Private Sub btnTransliterate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransliterate.Click
        Me.Hide()
        Transliterate.Show()
    End Sub

    ''' <summary>
    ''' The ten vocabulary handlers differ only in the form they open. The tests expect these
    ''' drills, like Transliterate, to move the bar by 10 per right answer, while Alphabet moves it
    ''' by 1.
    ''' </summary>
    Private Sub btnVocab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVocab1.Click
        Me.Hide()
        Vocab1.Show()
    End Sub

    Private Sub btnVocab2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVocab2.Click
        Me.Hide()
        Vocab2.Show()
    End Sub

    Private Sub btnVocab3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVocab3.Click
        Me.Hide()
        Vocab3.Show()
    End Sub

    Private Sub btnVocab4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVocab4.Click
        Me.Hide()
        Vocab4.Show()
    End Sub

    Private Sub btnVocab5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVocab5.Click
        Me.Hide()
        Vocab5.Show()
    End Sub

    Private Sub btnVocab6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVocab6.Click
        Me.Hide()
        Vocab6.Show()
    End Sub

    Private Sub btnVocab7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVocab7.Click
        Me.Hide()
        Vocab7.Show()
    End Sub

    Private Sub btnVocab8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVocab8.Click
        Me.Hide()
        Vocab8.Show()
    End Sub

    Private Sub btnVocab9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVocab9.Click
        Me.Hide()
        Vocab9.Show()
    End Sub

    Private Sub btnVocab10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVocab10.Click
        Me.Hide()
        Vocab10.Show()
    End Sub

    ''' <summary>
    ''' Each translation form builds a Greek sentence in its MakeSentence method and keeps the
    ''' English in a private Answers field, which the tests read to know the right answer.
    ''' </summary>
    Private Sub btnTrans2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrans2.Click
        Me.Hide()
        Trans2.Show()
    End Sub

    Private Sub btnTrans3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrans3.Click
        Me.Hide()
        Trans3.Show()
    End Sub

    Private Sub btnTrans4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrans4.Click
        Me.Hide()
        Trans4.Show()
    End Sub

    Private Sub btnTrans5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrans5.Click
        Me.Hide()
        Trans5.Show()
    End Sub

    Private Sub btnTrans6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrans6.Click
        Me.Hide()
        Trans6.Show()
    End Sub

    Private Sub btnTrans7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrans7.Click
        Me.Hide()
        Trans7.Show()
    End Sub

    Private Sub btnTrans8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrans8.Click
        Me.Hide()
        Trans8.Show()
    End Sub

    ''' <summary>
    ''' Nom and Gen are the verse drills: they ask for one word per verse in a fixed order rather
    ''' than a random item.
    ''' </summary>
    Private Sub btnNom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNom.Click
        Me.Hide()
        Nom.Show()
    End Sub

    ''' <summary>
    ''' The tests expect Gen to hold twenty verses, with eighteen right answers finishing it and
    ''' seventeen sending it back to the first verse with an empty bar.
    ''' </summary>
    Private Sub btnGen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGen.Click
        Me.Hide()
        Gen.Show()
    End Sub

End Class
