''' <summary>
''' Drills Greek nouns with their article by showing one and checking the English typed for it. Load
''' fills the parallel Words and Answers arrays. One click on the form, the text box, a label or the
''' progress bar runs StartUp, which ends the blinking prompt and places a random word at slot Num.
''' Enter then calls CheckIt, which grades the entry, shrinks the pool on success and shuffles the
''' next word into view.
''' </summary>
Public Class Vocab2
    ''' <summary>
    ''' Num starts at 45, the last filled slot. It marks both the displayed slot and how many words
    ''' remain unanswered, and it sets the array bounds below.
    ''' </summary>
    Private Num As Integer = 45
    Private Answer As Boolean
    ''' <summary>
    ''' Both arrays run from 0 to 45. Slot i of Answers matches slot i of Words, and slot 0 is only
    ''' swap scratch.
    ''' </summary>
    Private Words(Num) As String
    Private Answers(Num) As String
    Private Sub Vocab2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        If Answer = False Then StartUp()
    End Sub

    Private Sub Vocab2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GreekMainForm.Show()
    End Sub

    Private Sub Vocab2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim a As Integer
        ' Nine nouns are written five times. Pass a fills slots a*9+1 through a*9+9, so pass 4
        ' ends at 45.
        For a = 0 To 4
            Words(a * 9 + 1) = "o adelfoV"
            Words(a * 9 + 2) = "o anqrwpoV"
            Words(a * 9 + 3) = "o apostoloV"
            Words(a * 9 + 4) = "o douloV"
            Words(a * 9 + 5) = "o qanatoV"
            Words(a * 9 + 6) = "o logoV"
            Words(a * 9 + 7) = "o nomoV"
            Words(a * 9 + 8) = "o oikoV"
            Words(a * 9 + 9) = "o uioV"
            Answers(a * 9 + 1) = "the brother"
            Answers(a * 9 + 2) = "the man"
            Answers(a * 9 + 3) = "the apostle"
            Answers(a * 9 + 4) = "the slave"
            Answers(a * 9 + 5) = "the death"
            Answers(a * 9 + 6) = "the word"
            Answers(a * 9 + 7) = "the law"
            Answers(a * 9 + 8) = "the house"
            Answers(a * 9 + 9) = "the son"
        Next a
    End Sub

    Private Sub txtEnglish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer = False Then StartUp()
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        ' Enter only counts after StartUp has set Answer and enabled the box.
        If Answer = True And e.KeyValue = Keys.Enter Then CheckIt()
    End Sub

    Private Sub CheckIt()
        Dim RndNum As Integer
        ' The comparison ignores case on both sides but trims only the typed text, so "The Son "
        ' is accepted for "the son".
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers(Num)) Then
            ' The word just answered now sits at Num+1, outside the range the draw uses, so it is
            ' retired.
            Num = Num - 1
            ' Each correct answer adds 10 to the bar. The drill ends when the bar equals its
            ' Maximum.
            ProgressBar1.Value = ProgressBar1.Value + 10
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()
            End If
            Randomize()
            ' RndNum lies in 1 to Num, so only unanswered slots can be swapped into view.
            RndNum = Int(Rnd() * Num) + 1
            Words(0) = Words(Num)
            Words(Num) = Words(RndNum)
            Words(RndNum) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(RndNum)
            Answers(RndNum) = Answers(0)
            lblGreek.Text = Words(Num)
        Else
            ' On a miss the correct answer is shown. Num is not lowered, so the same noun can be
            ' drawn again immediately.
            MsgBox(Answers(Num))
            Randomize()
            ' With Num at 45 and Rnd at 0.2, Int(9)+1 gives 10, so slot 10 is swapped with slot 45
            ' through slot 0.
            RndNum = Int(Rnd() * Num) + 1
            Words(0) = Words(Num)
            Words(Num) = Words(RndNum)
            Words(RndNum) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(RndNum)
            Answers(RndNum) = Answers(0)
            lblGreek.Text = Words(Num)
        End If

        txtEnglish.Text = ""
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Before the drill starts, each tick toggles the box between the two prompt texts.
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
        ' Setting Answer here makes StartUp run once, and it also lets Enter reach CheckIt.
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
