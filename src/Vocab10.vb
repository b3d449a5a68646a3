''' <summary>
''' Runs a timed vocabulary drill that shows a Greek preposition and checks the English typed for
''' it. Load fills two parallel arrays. The first click on any of several controls calls StartUp
''' once, which stops the blinking prompt and shows a randomly chosen word. Each Enter sends the
''' typed text to CheckIt, which grades it against the slot at Num and then swaps a random
''' unanswered slot into that position. Closing the form, whether by the user or after the bar
''' fills, brings GreekMainForm back.
''' </summary>
Public Class Vocab10
    ''' <summary>
    ''' Num is both the slot of the word on screen and the count of words not yet answered
    ''' correctly; it is declared before the arrays because it sizes them.
    ''' </summary>
    Private Num As Integer = 60
    Private Answer As Boolean
    ''' <summary>
    ''' Words and Answers are parallel, so every swap must move the same two slots in both. Slot 0
    ''' never holds a word and serves only as the swap temporary.
    ''' </summary>
    Private Words(Num) As String
    Private Answers(Num) As String
    Private Sub Vocab10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        If Answer = False Then StartUp()
    End Sub

    Private Sub Vocab10_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GreekMainForm.Show()
    End Sub

    Private Sub Vocab10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim a As Integer
        ' Each pass writes slots a*12+1 to a*12+12, so the five passes fill slots 1 to 60 and the
        ' last slot matches the starting Num.
        For a = 0 To 4
            Words(a * 12 + 1) = "ana"
            Words(a * 12 + 2) = "apo"
            Words(a * 12 + 3) = "dia"
            Words(a * 12 + 4) = "eiV"
            Words(a * 12 + 5) = "ek"
            Words(a * 12 + 6) = "en"
            Words(a * 12 + 7) = "epi"
            Words(a * 12 + 8) = "kata"
            Words(a * 12 + 9) = "para"
            Words(a * 12 + 10) = "proV"
            Words(a * 12 + 11) = "uper"
            Words(a * 12 + 12) = "upo"
            Answers(a * 12 + 1) = "up"
            Answers(a * 12 + 2) = "from"
            Answers(a * 12 + 3) = "through"
            Answers(a * 12 + 4) = "into"
            Answers(a * 12 + 5) = "out of"
            Answers(a * 12 + 6) = "in"
            Answers(a * 12 + 7) = "on"
            Answers(a * 12 + 8) = "down"
            Answers(a * 12 + 9) = "alongside"
            Answers(a * 12 + 10) = "toward"
            Answers(a * 12 + 11) = "above"
            Answers(a * 12 + 12) = "under"
        Next a
    End Sub

    Private Sub txtEnglish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer = False Then StartUp()
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        ' Before StartUp the box is disabled and Answer is False, so Enter can't trigger a
        ' check.
        If Answer = True And e.KeyValue = Keys.Enter Then CheckIt()
    End Sub

    Private Sub CheckIt()
        Dim RndNum As Integer
        ' Only the typed text is trimmed, and case is ignored on both sides, so " Out Of " matches
        ' "out of".
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers(Num)) Then
            ' Lowering Num leaves the answered word above the live range 1 to Num, so it can never
            ' be drawn again.
            Num = Num - 1
            ProgressBar1.Value = ProgressBar1.Value + 10
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()
            End If
            Randomize()
            ' Rnd returns a value from 0 up to but not including 1, so RndNum runs from 1 to Num.
            ' For example, with Num at 59 and Rnd at 0.5, Int(29.5)+1 gives 30, and slots 30 and
            ' 59 trade places through slot 0.
            RndNum = Int(Rnd() * Num) + 1
            Words(0) = Words(Num)
            Words(Num) = Words(RndNum)
            Words(RndNum) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(RndNum)
            Answers(RndNum) = Answers(0)
            lblGreek.Text = Words(Num)
        Else
            ' A miss shows the expected answer and keeps Num unchanged, so the missed word stays
            ' in the pool and the draw may bring it straight back.
            MsgBox(Answers(Num))
            Randomize()
            RndNum = Int(Rnd() * Num) + 1
            Words(0) = Words(Num)
            Words(Num) = Words(RndNum)
            Words(RndNum) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(RndNum)
            Answers(RndNum) = Answers(0)
            lblGreek.Text = Words(Num)
        End If

        ' The box is emptied after either outcome so the next answer starts blank.
        txtEnglish.Text = ""
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The two prompts alternate on each tick until StartUp switches the timer off.
        If txtEnglish.Text = "(Click to Begin)" Then
            txtEnglish.Text = "Instructions: Translate into English"
        Else
            txtEnglish.Text = "(Click to Begin)"
        End If
    End Sub

    Private Sub lblGreek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGreek.Click
        If Answer = False Then StartUp()
    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click
        If Answer = False Then StartUp()
    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        If Answer = False Then StartUp()
    End Sub

    Private Sub StartUp()
        Dim RndNum As Integer
        ' Answer is set first, so later clicks on any of the start controls do nothing.
        If Answer = False Then
            Answer = True
            Timer1.Enabled = False
            txtEnglish.Text = ""
            txtEnglish.Enabled = True
            Randomize()
            RndNum = Int(Rnd() * Num) + 1
            Words(0) = Words(Num)
            Words(Num) = Words(RndNum)
            Words(RndNum) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(RndNum)
            Answers(RndNum) = Answers(0)
            lblGreek.Text = Words(Num)
            txtEnglish.Focus()
        End If
    End Sub
End Class
