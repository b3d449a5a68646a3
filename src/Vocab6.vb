''' <summary>
''' Quizzes the English form of eight names, each stored five times in the parallel arrays Words and
''' Answers so that one index pairs a prompt with its answer. Until a click reaches StartUp, a timer
''' alternates two instruction messages in txtEnglish. StartUp then shows a random prompt, and each
''' Enter press calls CheckIt to grade the entry, count progress and swap the next random pair into
''' slot Num. Any close, including the one after the bar fills, shows GreekMainForm.
''' </summary>
Public Class Vocab6
    ''' <summary>
    ''' Sizes Words and Answers at construction, so it must stay declared above them. CheckIt lowers
    ''' it once per correct answer.
    ''' </summary>
    Private Num As Integer = 40
    Private Answer As Boolean
    Dim Words(Num), Answers(Num) As String

    Private Sub Vocab6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        If Answer = False Then Call StartUp()
    End Sub
    Private Sub Vocab6_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        GreekMainForm.Show()
    End Sub

    Private Sub Vocab6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Num(1 to 40, 0 reserved)

        Dim i As Integer
        ' Each pass writes slots i*8+1 to i*8+8, so i = 4 writes 33 to 40.
        For i = 0 To 4
            Words(i * 8 + 1) = "Abraam"
            Words(i * 8 + 2) = "Dauid"
            Words(i * 8 + 3) = "Iakwb"
            Words(i * 8 + 4) = "IhsouV"
            Words(i * 8 + 5) = "IwannhV"
            Words(i * 8 + 6) = "MwshV"
            Words(i * 8 + 7) = "PauloV"
            Words(i * 8 + 8) = "PetroV"

            Answers(i * 8 + 1) = "Abraham"
            Answers(i * 8 + 2) = "David"
            Answers(i * 8 + 3) = "Jacob"
            Answers(i * 8 + 4) = "Jesus"
            Answers(i * 8 + 5) = "John"
            Answers(i * 8 + 6) = "Moses"
            Answers(i * 8 + 7) = "Paul"
            Answers(i * 8 + 8) = "Peter"
        Next
    End Sub

    Private Sub txtEnglish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer = False Then Call StartUp()
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        ' Enter is ignored until StartUp sets Answer.
        If Answer = True And e.KeyValue = Keys.Enter Then Call CheckIt()
    End Sub
    Private Sub CheckIt()
        ' Compares upper-cased text, trimming only the typed side.
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers(Num)) Then
            ' Shrinking Num retires the pair just answered, since picks come only from 1 to Num.
            Num = Num - 1
            ProgressBar1.Value = ProgressBar1.Value + 10
            ' Ends only on an exact match with Maximum, which is reached one +10 step per correct
            ' answer.
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()
            End If
            Randomize()
            ' Int(Rnd() * Num) + 1 gives 1 to Num: at Num = 40, Rnd = 0.99 yields Int(39.6) + 1 =
            ' 40.
            Dim Pick As Integer = Int(Rnd() * Num) + 1
            Words(0) = Words(Num)
            Words(Num) = Words(Pick)
            Words(Pick) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(Pick)
            Answers(Pick) = Answers(0)
            lblGreek.Text = Words(Num)
        Else
            ' The expected name is shown and the pair stays in play.
            MsgBox(Answers(Num))
            Randomize()
            Dim Pick As Integer = Int(Rnd() * Num) + 1
            Words(0) = Words(Num)
            Words(Num) = Words(Pick)
            Words(Pick) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(Pick)
            Answers(Pick) = Answers(0)
            lblGreek.Text = Words(Num)
        End If
        txtEnglish.Text = ""
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick flips between the two messages.
        If txtEnglish.Text = "(Click to Begin)" Then
            txtEnglish.Text = "Instructions: Translate into English"
        Else : txtEnglish.Text = "(Click to Begin)"
        End If
    End Sub

    Private Sub lblGreek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGreek.Click
        If Answer = False Then Call StartUp()
    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click
        If Answer = False Then Call StartUp()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        If Answer = False Then Call StartUp()
    End Sub

    Private Sub StartUp()
        If Answer = False Then
            Answer = True
            Timer1.Enabled = False
            txtEnglish.Text = ""
            txtEnglish.Enabled = True
            Randomize()
            ' Num is still 40 here, since CheckIt cannot run before Answer is set.
            Dim Pick As Integer = Int(Rnd() * Num) + 1
            Words(0) = Words(Num)
            Words(Num) = Words(Pick)
            Words(Pick) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(Pick)
            Answers(Pick) = Answers(0)
            lblGreek.Text = Words(Num)
            txtEnglish.Focus()
        End If
    End Sub
End Class
