Option Strict On
'this form is for the alphabet lessons
'the form only includes basic word test words
'when all test words are used the user gets a message
'the user is given a random greek letter and must provide the english translation
Public Class Alphabet
    Private Num As Integer = 100 'num of alphabet words
    Private Answer As Boolean 'the state of the answer being there or not
    ''' <summary>
    ''' Sized 0..Num. Entries 1..Num hold the letters, and the current letter always sits at index
    ''' Num.
    ''' </summary>
    Private Words(Num) As String 'greek test letters
    Private Answers(Num) As String 'english test answers

    Private Sub Alphabet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        If Not Answer Then StartUp()
    End Sub

    Private Sub Alphabet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GreekMainForm.Show() 'shows main form
    End Sub

    Private Sub Alphabet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Four passes of 25 fill indices 1..100 exactly. This ties the pass count to Num = 100.
        For i As Integer = 0 To 3
            Words(i * 25 + 1) = "a"
            Words(i * 25 + 2) = "b"
            Words(i * 25 + 3) = "g"
            Words(i * 25 + 4) = "d"
            Words(i * 25 + 5) = "e"
            Words(i * 25 + 6) = "z"
            Words(i * 25 + 7) = "h"
            Words(i * 25 + 8) = "q"
            Words(i * 25 + 9) = "i"
            Words(i * 25 + 10) = "k"
            Words(i * 25 + 11) = "l"
            Words(i * 25 + 12) = "m"
            Words(i * 25 + 13) = "n"
            Words(i * 25 + 14) = "x"
            Words(i * 25 + 15) = "o"
            Words(i * 25 + 16) = "p"
            Words(i * 25 + 17) = "r"
            Words(i * 25 + 18) = "s"
            Words(i * 25 + 19) = "V"
            Words(i * 25 + 20) = "t"
            Words(i * 25 + 21) = "u"
            Words(i * 25 + 22) = "f"
            Words(i * 25 + 23) = "c"
            Words(i * 25 + 24) = "y"
            Words(i * 25 + 25) = "w"

            Answers(i * 25 + 1) = "a"
            Answers(i * 25 + 2) = "b"
            Answers(i * 25 + 3) = "g"
            Answers(i * 25 + 4) = "d"
            Answers(i * 25 + 5) = "e"
            Answers(i * 25 + 6) = "z"
            Answers(i * 25 + 7) = "e"
            Answers(i * 25 + 8) = "th"
            Answers(i * 25 + 9) = "i"
            Answers(i * 25 + 10) = "k"
            Answers(i * 25 + 11) = "l"
            Answers(i * 25 + 12) = "m"
            Answers(i * 25 + 13) = "n"
            Answers(i * 25 + 14) = "ks"
            Answers(i * 25 + 15) = "o"
            Answers(i * 25 + 16) = "p"
            Answers(i * 25 + 17) = "r"
            Answers(i * 25 + 18) = "s"
            Answers(i * 25 + 19) = "s"
            Answers(i * 25 + 20) = "t"
            Answers(i * 25 + 21) = "u"
            Answers(i * 25 + 22) = "ph"
            Answers(i * 25 + 23) = "ch"
            Answers(i * 25 + 24) = "ps"
            Answers(i * 25 + 25) = "o"
        Next
    End Sub

    Private Sub txtEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Not Answer Then StartUp() 'starts quiz when user clicks textbox
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        ' Before StartUp, Enter does nothing.
        If Answer And e.KeyValue = Keys.Enter Then CheckIt() 'only if answer and enter pressed
    End Sub

    Private Sub CheckIt()
        Dim i As Integer 'random index
        ' Matches against Answers, not Words, because several keys differ (for example "q" expects
        ' "th"). Case and surrounding spaces are ignored.
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers(Num)) Then 'compare user input
            ' Retires the word just answered by moving the pool's upper bound below it. The next
            ' swap then draws only from 1..Num, so each letter is asked once per correct answer.
            Num = Num - 1
            ProgressBar1.Value = ProgressBar1.Value + 1 'increment bar
            ' The bar's Maximum is left at its default of 100, which matches the 100 loaded words.
            ' Changing either breaks the finish check.
            If ProgressBar1.Value = ProgressBar1.Maximum Then 'if user completed lesson
                MsgBox("Great work!") 'complete message
                GreekMainForm.Show() 'shows main form
                Me.Close() 'close this form
            End If
            Randomize() 'seeding randomizer
            ' Int(Rnd() * Num) + 1 gives 1..Num. For example, with Num = 100 and Rnd() = 0.995,
            ' Int(99.5) + 1 = 100.
            i = CInt(Int(Rnd() * Num) + 1)
            ' Index 0 is never loaded and serves only as swap scratch. Words and Answers must get
            ' the same swap, or they stop matching.
            Words(0) = Words(Num) 'new word arangement
            Words(Num) = Words(i)
            Words(i) = Words(0)
            Answers(0) = Answers(Num) 'new answer arangement
            Answers(Num) = Answers(i)
            Answers(i) = Answers(0)
            lblGreek.Text = Words(Num) 'new word
        Else
            ' Num is not lowered here, so the missed letter stays in the pool and may be drawn
            ' again at once when i = Num.
            MsgBox(Answers(Num)) 'displays the correct answer
            Randomize() 'seeding randomizer
            i = CInt(Int(Rnd() * Num) + 1)
            Words(0) = Words(Num)
            Words(Num) = Words(i)
            Words(i) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(i)
            Answers(i) = Answers(0)
            lblGreek.Text = Words(Num)
        End If
        txtEnglish.Text = "" 'clear text box
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Alternates the two prompts every 2000 ms until StartUp disables the timer.
        If txtEnglish.Text = "(Click to Begin)" Then
            txtEnglish.Text = "Instructions: Translate into English"
        Else
            txtEnglish.Text = "(Click to Begin)"
        End If
    End Sub

    Private Sub lblGreek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGreek.Click
        If Not Answer Then StartUp() 'begin test
    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click
        If Not Answer Then StartUp() 'begin test
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        If Not Answer Then StartUp() 'begin test
    End Sub

    Private Sub StartUp()
        If Not Answer Then
            ' Answer is never set back to False, so the quiz starts only once per form.
            Answer = True
            Timer1.Enabled = False
            txtEnglish.Text = ""
            txtEnglish.Enabled = True
            Randomize()
            Dim i As Integer = CInt(Int(Rnd() * Num) + 1)
            Words(0) = Words(Num)
            Words(Num) = Words(i)
            Words(i) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(i)
            Answers(i) = Answers(0)
            lblGreek.Text = Words(Num)
            txtEnglish.Focus()
        End If
    End Sub

    Private Sub txtEnglish_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtEnglish.TextChanged

    End Sub
End Class
