''' <summary>
''' Drills Greek entries against their English meanings: lblGreek shows an entry from Words, and the
''' user types the meaning in txtEnglish and presses Enter. Load stores pairs at indices 1 to 40 of
''' Words and Answers, and index 0 is kept as swap space. Any handled click calls StartUp once,
''' which stops the blinking timer, sets Answer and shows a random entry. CheckIt then checks each
''' answer, and it shrinks the pool through Num and fills the progress bar until it reaches Maximum.
''' </summary>
Public Class Vocab4
    ''' <summary>
    ''' Num marks the last unanswered index and fixes the array bounds at 0 to 40.
    ''' </summary>
    Dim Num As Integer = 40
    ''' <summary>
    ''' Answer stays False until StartUp runs, and nothing sets it back.
    ''' </summary>
    Dim Answer As Boolean
    Dim Words(Num) As String
    Dim Answers(Num) As String

    Private Sub Vocab4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        If Answer Then Exit Sub
        StartUp()
    End Sub

    Private Sub Vocab4_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GreekMainForm.Show()
    End Sub

    Private Sub Vocab4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' Each pass fills eight consecutive slots, so five passes reach index 40. Several entries
        ' share an English answer, such as "but" twice and "not" twice, and each index is checked
        ' only against its own answer.
        For i = 0 To 4
            Words((i * 8) + 1) = "alla"
            Words((i * 8) + 2) = "gar"
            Words((i * 8) + 3) = "de"
            Words((i * 8) + 4) = "kai"
            Words((i * 8) + 5) = "ou"
            Words((i * 8) + 6) = "ouk"
            Words((i * 8) + 7) = "oude"
            Words((i * 8) + 8) = "oti"
            Answers((i * 8) + 1) = "but"
            Answers((i * 8) + 2) = "for"
            Answers((i * 8) + 3) = "but"
            Answers((i * 8) + 4) = "and"
            Answers((i * 8) + 5) = "not"
            Answers((i * 8) + 6) = "not"
            Answers((i * 8) + 7) = "nor"
            Answers((i * 8) + 8) = "because"
        Next
    End Sub

    Private Sub txtEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer Then Exit Sub
        StartUp()
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        ' Keys are ignored for checking until StartUp has begun the drill.
        If Answer And e.KeyValue = Keys.Enter Then CheckIt()
    End Sub

    Private Sub CheckIt()
        Dim RndNum As Integer
        ' Case and outer spaces in the typed text do not matter, so " AND " matches "and".
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers(Num)) Then
            ' Decrementing before the shuffle keeps the correctly answered pair at the old top
            ' index, outside the range of any later draw.
            Num = Num - 1
            ' Progress rises by 10 per correct answer, and completion requires an exact match with
            ' Maximum.
            ProgressBar1.Value = ProgressBar1.Value + 10
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()
            End If
            Randomize()
            ' The pick runs from 1 to Num, so after one correct answer (Num = 39) it is 1 to 39.
            RndNum = Int(Rnd() * Num) + 1
            ' The two arrays get the same three-step swap through slot 0, so Words(k) still pairs
            ' with Answers(k).
            Words(0) = Words(Num)
            Words(Num) = Words(RndNum)
            Words(RndNum) = Words(0)
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(RndNum)
            Answers(RndNum) = Answers(0)
            lblGreek.Text = Words(Num)
        Else
            ' A wrong answer shows the correct meaning, and the pair stays in the pool because Num
            ' is unchanged.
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
        ' Before the drill starts, the timer alternates the box between the two instruction texts.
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
        ' Answer guards against a second start from any of the click handlers.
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
