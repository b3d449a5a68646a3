''' <summary>
''' A drill form in which the user types the expected answer for a prompt word drawn at random from
''' two parallel 50-entry tables, and a progress bar tracks correct answers. Until the first click
''' on the form, the label, the progress bar or the text box, a timer alternates instruction text in
''' the box and Enter does nothing. StartUp sets the Answer flag, which enables checking, and shows
''' the first word. After that, each Enter press calls CheckIt. Both routines pick the next word by
''' swapping a random entry from 1..Num into slot Num of both arrays, so each word stays paired with
''' its answer.
''' </summary>
Public Class Transliterate
    ''' <summary>
    ''' Num is the highest array index still in play and the slot of the word on screen; it drops by
    ''' one per correct answer, so answered words end up above it and never come back.
    ''' </summary>
    Dim Num As Integer = 50
    ''' <summary>
    ''' Answer stays False until StartUp runs; it stops repeat clicks from restarting the drill and
    ''' keeps Enter from checking before a word is shown.
    ''' </summary>
    Dim Answer As Boolean
    ''' <summary>
    ''' Num is 50 when these are declared, so each array holds indices 0..50; 1..50 hold data and 0
    ''' is scratch space for the swaps.
    ''' </summary>
    Dim Words(Num) As String
    Dim Answers(Num) As String

    Private Sub Transliterate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        If Answer = False Then
            StartUp()
        End If

    End Sub

    ''' <summary>
    ''' Closing the form in any way brings the main form back.
    ''' </summary>
    Private Sub Transliterate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GreekMainForm.Show()
    End Sub

    Private Sub Transliterate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each index here must match the same index in Answers, because every swap moves both
        ' arrays together.
        Words(1) = "bag"
        Words(2) = "gw"
        Words(3) = "delta"
        Words(4) = "eyilon"
        Words(5) = "rw"
        Words(6) = "leg"
        Words(7) = "bhta"
        Words(8) = "qot"
        Words(9) = "bagg"
        Words(10) = "zhta"
        Words(11) = "baptizw"
        Words(12) = "moon"
        Words(13) = "sitV"
        Words(14) = "dogV"
        Words(15) = "lht"
        Words(16) = "miq"
        Words(17) = "bit"
        Words(18) = "keep"
        Words(19) = "rhma"
        Words(20) = "tigkel"
        Words(21) = "roda"
        Words(22) = "pix"
        Words(23) = "six"
        Words(24) = "crist"
        Words(25) = "cord"
        Words(26) = "mud"
        Words(27) = "skum"
        Words(28) = "liz"
        Words(29) = "liy"
        Words(30) = "stix"
        Words(31) = "foto"
        Words(32) = "morf"
        Words(33) = "sell"
        Words(34) = "lend"
        Words(35) = "qanx"
        Words(36) = "qankV"
        Words(37) = "starV"
        Words(38) = "krust"
        Words(39) = "lambda"
        Words(40) = "iota"
        Words(41) = "alfa"
        Words(42) = "gamma"
        Words(43) = "hta"
        Words(44) = "kappa"
        Words(45) = "mu"
        Words(46) = "xi"
        Words(47) = "omikron"
        Words(48) = "wmhga"
        Words(49) = "sigma"
        Words(50) = "uyilon"

        Answers(1) = "bag"
        Answers(2) = "go"
        Answers(3) = "delta"
        Answers(4) = "epsilon"
        Answers(5) = "rho"
        Answers(6) = "leg"
        Answers(7) = "beta"
        Answers(8) = "thot"
        Answers(9) = "bang"
        Answers(10) = "zeta"
        Answers(11) = "baptidzo"
        Answers(12) = "moon"
        Answers(13) = "sits"
        Answers(14) = "dogs"
        Answers(15) = "let"
        Answers(16) = "pembrook"
        Answers(17) = "bit"
        Answers(18) = "keep"
        Answers(19) = "rhema"
        Answers(20) = "tingel"
        Answers(21) = "rhoda"
        Answers(22) = "piks"
        Answers(23) = "siks"
        Answers(24) = "christ"
        Answers(25) = "chord"
        Answers(26) = "mud"
        Answers(27) = "skum"
        Answers(28) = "liz"
        Answers(29) = "lips"
        Answers(30) = "stiks"
        Answers(31) = "photo"
        Answers(32) = "morph"
        Answers(33) = "sell"
        Answers(34) = "lend"
        Answers(35) = "thanks"
        Answers(36) = "thanks"
        Answers(37) = "stars"
        Answers(38) = "krust"
        Answers(39) = "lambda"
        Answers(40) = "iota"
        Answers(41) = "alpha"
        Answers(42) = "gamma"
        Answers(43) = "eta"
        Answers(44) = "kappa"
        Answers(45) = "mu"
        Answers(46) = "ksi"
        Answers(47) = "omikron"
        Answers(48) = "omega"
        Answers(49) = "sigma"
        Answers(50) = "upsilon"
    End Sub

    Private Sub txtEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer = False Then
            StartUp()
        End If
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        ' And is not short-circuiting in Visual Basic, but both sides are plain values, so only
        ' the result matters: Enter checks only after StartUp has run.
        If Answer And e.KeyValue = Keys.Enter Then
            CheckIt()
        End If
    End Sub

    Private Sub CheckIt()
        Dim WordNumDum As Integer
        ' Leading and trailing spaces and letter case are ignored, so " Moon" matches "moon".
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers(Num)) Then
            ' Lowering Num before the swap leaves the word just answered at old Num, outside the
            ' range 1..Num that the next pick draws from.
            Num = Num - 1
            ' Each correct answer adds 10, so the finish test below uses exact equality with
            ' Maximum.
            ProgressBar1.Value = ProgressBar1.Value + 10
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()
            End If
            Randomize()
            ' Rnd is in [0,1), so the pick is in 1..Num; with Num = 49 and Rnd = 0.5 this gives
            ' Int(24.5)+1 = 25. A pick equal to Num leaves the word in place.
            WordNumDum = Int(Rnd() * Num) + 1
            ' Slot 0 holds Words(Num) during the three-step swap, so no table entry is lost.
            Words(0) = Words(Num)
            Words(Num) = Words(WordNumDum)
            Words(WordNumDum) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(WordNumDum)
            Answers(WordNumDum) = Answers(0)

            lblGreek.Text = Words(Num)
        Else
            ' A wrong answer shows the expected text and keeps Num unchanged, so the missed word
            ' stays in the pool and can be drawn again.
            MsgBox(Answers(Num))
            Randomize()
            WordNumDum = Int(Rnd() * Num) + 1
            Words(0) = Words(Num)
            Words(Num) = Words(WordNumDum)
            Words(WordNumDum) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(WordNumDum)
            Answers(WordNumDum) = Answers(0)
            lblGreek.Text = Words(Num)
        End If
        ' The box is cleared after either outcome, ready for the next word.
        txtEnglish.Text = ""
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' While the drill has not started, each tick flips the box between two prompts; StartUp
        ' stops the timer.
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
    ''' Every click handler calls this, and the check on Answer below makes only the first call take
    ''' effect.
    ''' </summary>
    Private Sub StartUp()
        Dim WordNumDum As Integer
        If Answer = False Then
            Answer = True
            Timer1.Enabled = False
            txtEnglish.Text = ""
            txtEnglish.Enabled = True
            Randomize()
            ' This is the same 1..Num pick as in CheckIt; at start Num is 50, so any of the 50
            ' words can come first.
            WordNumDum = Int(Rnd() * Num) + 1
            Words(0) = Words(Num)
            Words(Num) = Words(WordNumDum)
            Words(WordNumDum) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(WordNumDum)
            Answers(WordNumDum) = Answers(0)

            lblGreek.Text = Words(Num)
            txtEnglish.Focus()

        End If
    End Sub
End Class
