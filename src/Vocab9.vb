''' <summary>
''' A flash-card quiz that shows a Greek word from a pool of forty and checks the typed English
''' meaning when Enter is pressed. Load fills slots 1 to 40 of two parallel arrays, and slot 0
''' serves only as swap space. Clicking the form or one of several controls runs StartUp once, which
''' sets Answer and shows the first word. Each check then swaps a random word from slots 1 to Num
''' into slot Num and displays it. Closing the form shows GreekMainForm again.
''' </summary>
Public Class Vocab9
    ''' <summary>
    ''' Num is both the pool size and the index of the word being shown; it starts at 40 to match
    ''' the filled slots.
    ''' </summary>
    Dim Num As Integer = 40
    Dim Answer As Boolean
    Dim Words(Num) As String
    Dim Answers(Num) As String
    ''' <summary>
    ''' Several click handlers share this guard, so only the first click reaches StartUp and later
    ''' clicks do nothing.
    ''' </summary>
    Private Sub Vocab9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        If Answer = False Then
            StartUp()
        End If
    End Sub

    Private Sub Vocab9_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        GreekMainForm.Show()
    End Sub

    Private Sub Vocab9_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I As Integer

        ' Each pass fills slots I*8+1 to I*8+8, so I=4 fills 33 to 40 and every word appears five
        ' times, with Answers kept at the same index.
        For I = 0 To 4
            Words(I * 8 + 1) = "agaqoV"
            Words(I * 8 + 2) = "dikaioV"
            Words(I * 8 + 3) = "escatoV"
            Words(I * 8 + 4) = "kakoV"
            Words(I * 8 + 5) = "mikroV"
            Words(I * 8 + 6) = "nekroV"
            Words(I * 8 + 7) = "pistoV"
            Words(I * 8 + 8) = "prwtoV"
            Answers(I * 8 + 1) = "good"
            Answers(I * 8 + 2) = "righteous"
            Answers(I * 8 + 3) = "last"
            Answers(I * 8 + 4) = "bad"
            Answers(I * 8 + 5) = "small"
            Answers(I * 8 + 6) = "dead"
            Answers(I * 8 + 7) = "faithful"
            Answers(I * 8 + 8) = "first"
        Next I
    End Sub

    Private Sub txtEnglish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer = False Then
            StartUp()
        End If
    End Sub
    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        ' Enter is ignored until StartUp sets Answer.
        If Answer = True And e.KeyValue = Keys.Enter Then
            CheckIt()
        End If
    End Sub

    Private Sub CheckIt()
        Dim RndNum As Integer
        ' The typed text is trimmed and uppercased, but the stored answer is only uppercased, so
        ' the match ignores case and outer spaces.
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers(Num)) Then
            ' Lowering Num retires the answered word: from 40 it becomes 39, the word left in slot
            ' 40 is outside the pool, and the next pick comes from 1 to 39.
            Num = Num - 1
            ProgressBar1.Value = ProgressBar1.Value + 10
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()
            End If
            Randomize()
            ' RndNum falls in 1 to Num, so swapping it into slot Num picks a random word still in
            ' the pool.
            RndNum = Int(Rnd() * Num) + 1
            Words(0) = Words(Num)
            Words(Num) = Words(RndNum)
            Words(RndNum) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(RndNum)
            Answers(RndNum) = Answers(0)
            lblGreek.Text = Words(Num)
        Else
            ' A wrong answer shows the meaning and keeps Num, so the missed word stays in the pool
            ' and can come back.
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

        txtEnglish.Text = ""
    End Sub

    ''' <summary>
    ''' Before StartUp stops the timer, the box alternates between the prompt and the instructions.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If txtEnglish.Text = "(Click to Begin)" Then
            txtEnglish.Text = "Instructions: Translate into English"
        Else
            txtEnglish.Text = "(Click to Begin)"
        End If
    End Sub

    Private Sub lblGreek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGreek.Click
        If Answer = False Then
            StartUp()
        End If
    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click
        If Answer = False Then
            StartUp()
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        If Answer = False Then
            StartUp()
        End If
    End Sub

    Private Sub StartUp()
        Dim RndNum As Integer
        If Answer = False Then
            ' Setting Answer first makes later clicks skip StartUp and lets Enter reach CheckIt.
            Answer = True
            Timer1.Enabled = False
            txtEnglish.Text = ""
            txtEnglish.Enabled = True
            Randomize()
            RndNum = Int(Rnd() * Num) + 1
            ' Slot 0 holds the outgoing value while the two slots trade places.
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
