''' <summary>
''' Quizzes the user on a set of prompt words by keeping each word and its expected answer at the
''' same index of two arrays, loaded once on Load. The drill waits until a click on the form or a
''' control runs StartUp, which ends the timer's alternating instructions and puts a randomly drawn
''' card at slot Num. Each Enter then goes to CheckIt, which grades the text and swaps a new random
''' card into slot Num. Correct cards are retired by shrinking Num, while slot 0 only carries values
''' during swaps.
''' </summary>
Public Class Vocab8
    ''' <summary>
    ''' Doubles as the count of cards left to answer and as the index of the shown card, falling
    ''' from 40 by one per correct reply.
    ''' </summary>
    Dim Num As Integer = 40
    ''' <summary>
    ''' Set once by StartUp; until then clicks may start the drill and Enter does nothing.
    ''' </summary>
    Dim Answer As Boolean
    ''' <summary>
    ''' Allocated with Num's initial 40, giving 41 slots, where slot 0 is scratch space and slots 1
    ''' to 40 hold cards.
    ''' </summary>
    Dim Words(Num) As String
    Dim Answers(Num) As String
    Private Sub Vocab8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        If Answer = False Then
            StartUp()
        End If
    End Sub


    Private Sub Vocab8_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GreekMainForm.Show()
    End Sub

    Private Sub Vocab8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' Each pass writes eight pairs at offset i * 8, so five passes cover 1 to 40; i = 2, for
        ' example, fills 17 to 24.
        For i = 0 To 4
            Words(i * 8 + 1) = "h agaph"
            Words(i * 8 + 2) = "h aleqeia"
            Words(i * 8 + 3) = "h grafh"
            Words(i * 8 + 4) = "h ekklesia"
            Words(i * 8 + 5) = "h kardia"
            Words(i * 8 + 6) = "o maqhthV"
            Words(i * 8 + 7) = "o profytyV"
            Words(i * 8 + 8) = "h zwh"
            Answers(i * 8 + 1) = "the love"
            Answers(i * 8 + 2) = "the truth"
            Answers(i * 8 + 3) = "the scripture"
            Answers(i * 8 + 4) = "the church"
            Answers(i * 8 + 5) = "the heart"
            Answers(i * 8 + 6) = "the disciple"
            Answers(i * 8 + 7) = "the prophet"
            Answers(i * 8 + 8) = "the life"
        Next i
    End Sub

    Private Sub txtEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer = False Then
            StartUp()
        End If

    End Sub
    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        ' Enter is only handled after StartUp has set Answer.
        If Answer And e.KeyValue = Keys.Enter Then
            CheckIt()
        End If
    End Sub
    Private Sub CheckIt()
        Dim Randnum As Integer
        ' Both sides are uppercased and the input is trimmed, so " THE TRUTH" matches "the truth".
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers(Num)) Then
            ' Num is decremented first, so the swap below can never draw the card just answered.
            Num = Num - 1
            ' The bar rises by 10 per correct reply, and the drill closes once it reaches its
            ' Maximum.
            ProgressBar1.Value = ProgressBar1.Value + 10
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()
            End If
            Randomize()
            ' The result lies in 1 to Num; with Num = 25 and Rnd() = 0.9, Int(22.5) + 1 gives 23.
            Randnum = Int(Rnd() * Num) + 1
            ' The swap goes through slot 0 and is repeated on Answers, so both arrays keep each
            ' pair at matching indexes.
            Words(0) = Words(Num)
            Words(Num) = Words(Randnum)
            Words(Randnum) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(Randnum)
            Answers(Randnum) = Answers(0)
            lblGreek.Text = Words(Num)
        Else
            ' Shows the expected answer and draws again from the same Num cards; when Randnum
            ' equals Num, the swap leaves the missed card on show.
            MsgBox(Answers(Num))
            Randomize()
            Randnum = Int(Rnd() * Num) + 1
            Words(0) = Words(Num)
            Words(Num) = Words(Randnum)
            Words(Randnum) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(Randnum)
            Answers(Randnum) = Answers(0)
            lblGreek.Text = Words(Num)
        End If
        txtEnglish.Text = ""
    End Sub
    ''' <summary>
    ''' Switches between the two instruction texts on each tick, until StartUp disables Timer1.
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

    ''' <summary>
    ''' Puts the first random card on show by the same swap as CheckIt and moves focus to txtEnglish
    ''' so the next keys go there.
    ''' </summary>
    Private Sub StartUp()
        If Answer = False Then
            Answer = True
            Timer1.Enabled = False
            txtEnglish.Text = ""
            txtEnglish.Enabled = True
            Randomize()
            Dim Randnum As Integer = Int(Rnd() * Num) + 1
            Words(0) = Words(Num)
            Words(Num) = Words(Randnum)
            Words(Randnum) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(Randnum)
            Answers(Randnum) = Answers(0)
            lblGreek.Text = Words(Num)
            txtEnglish.Focus()
        End If
    End Sub
End Class
