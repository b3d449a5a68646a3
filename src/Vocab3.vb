''' <summary>
''' Runs a drill where a Greek entry shows in lblGreek and the user types its English meaning into
''' txtEnglish, pressing Enter to check it. Load fills indices 1 to 40 of the parallel Words and
''' Answers arrays and leaves index 0 free as swap space. A click on the form or on any of its
''' handled controls calls StartUp, which stops the prompt timer, sets Answer and shows a random
''' entry. After that, each Enter runs CheckIt against Answers(Num) until the progress bar reaches
''' its maximum.
''' </summary>
Public Class Vocab3
    ''' <summary>
    ''' Num is the top index of the entries still in play, and entries above it were answered
    ''' correctly. It also sizes both arrays, so they hold indices 0 to 40.
    ''' </summary>
    Dim Num As Integer = 40
    ''' <summary>
    ''' Answer turns True on the first StartUp and is never reset, so it blocks later starts and
    ''' lets Enter reach CheckIt.
    ''' </summary>
    Dim Answer As Boolean
    Dim Words(Num) As String
    Dim Answers(Num) As String

    Private Sub Vocab3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        If Answer Then Exit Sub
        StartUp()
    End Sub

    Private Sub Vocab3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GreekMainForm.Show()
    End Sub

    Private Sub Vocab3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' Pass i writes indices i*8+1 to i*8+8, so i = 0 to 4 covers 1 to 40 and each of the eight
        ' pairs appears five times.
        For i = 0 To 4
            Words((i * 8) + 1) = "o aggeloV"
            Words((i * 8) + 2) = "o qeoV"
            Words((i * 8) + 3) = "o kosmoV"
            Words((i * 8) + 4) = "o kurioV"
            Words((i * 8) + 5) = "o liqoV"
            Words((i * 8) + 6) = "o ouranoV"
            Words((i * 8) + 7) = "o topoV"
            Words((i * 8) + 8) = "o cristoV"
            Answers((i * 8) + 1) = "the angel"
            Answers((i * 8) + 2) = "the god"
            Answers((i * 8) + 3) = "the world"
            Answers((i * 8) + 4) = "the lord"
            Answers((i * 8) + 5) = "the stone"
            Answers((i * 8) + 6) = "the heaven"
            Answers((i * 8) + 7) = "the place"
            Answers((i * 8) + 8) = "the christ"
        Next
    End Sub

    Private Sub txtEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer Then Exit Sub
        StartUp()
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        If Answer And e.KeyValue = Keys.Enter Then CheckIt()
    End Sub

    Private Sub CheckIt()
        Dim RndNum As Integer
        ' The typed text is trimmed and upper-cased, and the stored answer is upper-cased, so "
        ' The Angel " matches "the angel".
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers(Num)) Then
            ' Lowering Num first leaves the answered pair at the old top index, outside the range
            ' that later draws use.
            Num = Num - 1
            ' Each correct answer adds 10, and the drill ends only when the value equals Maximum
            ' exactly.
            ProgressBar1.Value = ProgressBar1.Value + 10
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()
            End If
            Randomize()
            ' Int(Rnd() * Num) + 1 gives 1 to Num, so with Num = 39 the pick is 1 to 39 and index
            ' 0 is never chosen.
            RndNum = Int(Rnd() * Num) + 1
            ' Index 0 holds one value while Num and RndNum trade places, and Answers is swapped
            ' the same way so each pair stays aligned.
            Words(0) = Words(Num)
            Words(Num) = Words(RndNum)
            Words(RndNum) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(RndNum)
            Answers(RndNum) = Answers(0)
            lblGreek.Text = Words(Num)
        Else
            ' A wrong answer shows the expected English and keeps Num, so the missed pair stays in
            ' the pool and returns at once if RndNum equals Num.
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

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Until a start click disables the timer, each tick switches the box between the two
        ' prompt texts.
        If txtEnglish.Text = "(Click to Begin)" Then
            txtEnglish.Text = "Instructions: Translate into English"
        Else
            txtEnglish.Text = "(Click to Begin)"
        End If

    End Sub

    Private Sub lblGreek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGreek.Click
        If Answer Then Exit Sub
        StartUp()
    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click
        If Answer Then Exit Sub
        StartUp()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        If Answer Then Exit Sub
        StartUp()
    End Sub

    Private Sub StartUp()
        ' StartUp acts at most once per form, because it sets Answer and every later call returns
        ' here.
        If Answer Then Exit Sub
        Answer = True
        Timer1.Enabled = False
        Dim RndNum As Integer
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
    End Sub
End Class
