''' <summary>
''' Quizzes translation of a built-up Greek verb form. MakeSentence joins one of eight stems from
''' Words to one of six personal endings, shows the result, and stores the expected English
''' sentence, built from the matching entry in Meanings, in Answers. StartUp runs once on the first
''' click, stops the prompt timer and makes the first question. Each Enter then calls CheckIt, which
''' scores the reply and makes a new random question. Each correct reply adds 10 to ProgressBar1,
''' and reaching its Maximum ends the drill and returns to GreekMainForm.
''' </summary>
Public Class Trans2

    Dim Num As Integer = 40
    Dim Answer As Boolean
    ''' <summary>
    ''' Only slots 1 to 8 are filled, matching the range drawn in MakeSentence.
    ''' </summary>
    Dim Words(10) As String
    Dim Meanings(10) As String
    Dim Endings(10) As String
    Dim Answers As String
    Dim Questions As String

    Private Sub Trans2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        If Answer = False Then Call StartUp()
    End Sub

    Private Sub Trans2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GreekMainForm.Show()
    End Sub

    Private Sub Trans2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Words(1) = "blep"
        Words(2) = "ginwsk"
        Words(3) = "graf"
        Words(4) = "didask"
        Words(5) = "ec"
        Words(6) = "lamban"
        Words(7) = "leg"
        Words(8) = "lu"

        ' Each meaning ends in a period that becomes part of the expected reply, so the typed
        ' answer must include it.
        Meanings(1) = "seeing."
        Meanings(2) = "knowing."
        Meanings(3) = "writing."
        Meanings(4) = "teaching."
        Meanings(5) = "having."
        Meanings(6) = "taking."
        Meanings(7) = "saying."
        Meanings(8) = "loosing."


    End Sub

    Private Sub txtEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer = False Then Call StartUp()
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        If Answer = True And e.KeyValue = Keys.Enter Then Call CheckIt()
    End Sub
    Private Sub CheckIt()


        ' The trimmed, upper-cased reply is compared with the upper-cased expected sentence, so
        ' "he is teaching." matches "He is teaching.".
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers) Then
            Num = Num - 1
            ProgressBar1.Value = ProgressBar1.Value + 10
            ' Only reaching Maximum exactly ends the drill; a wrong reply leaves the bar
            ' unchanged.
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()

            End If
        Else
            ' On a miss the expected English is shown before a new question replaces it.
            MsgBox(Answers)
        End If

        ' Runs after either branch, so a missed item is not asked again.
        Call MakeSentence()


    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If txtEnglish.Text = "(Click to Begin)" Then
            txtEnglish.Text = "Instructions: Translate into English"
        Else
            txtEnglish.Text = "(Click to Begin)"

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
            txtEnglish.Enabled = True
            MakeSentence()

            txtEnglish.Focus()
        End If
    End Sub

    Private Sub MakeSentence()
        ' Randomize reseeds the generator from the system timer before each draw.
        Randomize()
        ' Rnd is at least 0 and below 1, so this gives 1 to 8; for example Rnd 0.45 gives Int(3.6)
        ' + 1 = 4, the stem "didask" with "teaching.".
        Dim q As Integer = Int(Rnd() * 8) + 1
        Questions = Words(q)
        Answers = Meanings(q)

        Randomize()
        ' The same scheme over 1 to 6 picks person and number; with q = 3 the example becomes
        ' "didaskei", answered by "He is teaching.".
        q = Int(Rnd() * 6) + 1
        Select Case q
            Case 1
                Questions = Questions & "w"
                Answers = "I am " & Answers
            Case 2
                Questions = Questions & "eiV"
                Answers = "You are " & Answers
            Case 3
                Questions = Questions & "ei"
                Answers = "He is " & Answers
            Case 4
                Questions = Questions & "omen"
                Answers = "We are " & Answers
            Case 5
                Questions = Questions & "ete"
                Answers = "Ye are " & Answers
            Case 6
                Questions = Questions & "ousi"
                Answers = "They are " & Answers
        End Select

        lblGreek.Text = Questions
        txtEnglish.Text = ""

    End Sub
End Class
