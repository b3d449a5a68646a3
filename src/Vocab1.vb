''' <summary>
''' Drills translating the words loaded into Words into English, checking each typed reply. Load
''' fills the parallel Words and Answers arrays at indexes 1 to 40, and a timer flashes a prompt
''' until a click calls StartUp, which sets Answer and shows the first word. Enter in the text box
''' then calls CheckIt, which compares the reply with the answer at index Num. The current word
''' always sits at index Num and only indexes 1 to Num are still in play, so each correct reply
''' shrinks the pool by one and fills the progress bar until the form closes and the main form
''' returns.
''' </summary>
Public Class Vocab1
    ''' <summary>
    ''' Num is declared before the arrays because their bounds come from it. The value 40 is the
    ''' five passes times eight verbs filled in at load.
    ''' </summary>
    Dim Num As Integer = 40
    Dim Answer As Boolean
    Dim Words(Num) As String
    Dim Answers(Num) As String

    ''' <summary>
    ''' The form, text box, label, progress bar and Label1 click handlers all route to StartUp, and
    ''' StartUp repeats the Answer test, so clicks after the drill starts do nothing.
    ''' </summary>
    Private Sub Vocab1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        If Answer = False Then
            StartUp()
        End If

    End Sub

    ''' <summary>
    ''' Every close, including the one after the last correct reply, brings GreekMainForm back.
    ''' </summary>
    Private Sub Vocab1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GreekMainForm.Show()
    End Sub

    Private Sub Vocab1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I As Integer
        For I = 0 To 4
            Words(I * 8 + 1) = "blepw"
            Words(I * 8 + 2) = "ginwskw"
            Words(I * 8 + 3) = "grafw"
            Words(I * 8 + 4) = "didaskw"
            Words(I * 8 + 5) = "ecw"
            Words(I * 8 + 6) = "lambanw"
            Words(I * 8 + 7) = "legw"
            Words(I * 8 + 8) = "luw"
            Answers(I * 8 + 1) = "I am seeing"
            Answers(I * 8 + 2) = "I am knowing"
            Answers(I * 8 + 3) = "I am writing"
            Answers(I * 8 + 4) = "I am teaching"
            Answers(I * 8 + 5) = "I am having"
            Answers(I * 8 + 6) = "I am taking"
            Answers(I * 8 + 7) = "I am saying"
            Answers(I * 8 + 8) = "I am loosing"
        Next I
    End Sub

    Private Sub txtEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer = False Then
            StartUp()
        End If
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        ' Enter is ignored until StartUp has set Answer, so typing before the drill begins checks
        ' nothing.
        If Answer And e.KeyValue = Keys.Enter Then
            CheckIt()
        End If
    End Sub

    Private Sub CheckIt()
        Dim WordNumDum As Integer
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers(Num)) Then
            ' Lowering Num leaves the answered word at the old Num, outside the range 1 to Num, so
            ' it is never drawn again.
            Num = Num - 1
            ' The designer Maximum is 400, which is 40 words at 10 each, so keep both in step.
            ProgressBar1.Value = ProgressBar1.Value + 10
            ' This holds on the 40th correct reply, when Num has fallen to 0.
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()
            End If
            Randomize()
            ' This picks an index from 1 to Num. Swapping through slot 0 moves the chosen word to
            ' Num, where it is shown.
            WordNumDum = Int(Rnd() * Num) + 1
            Words(0) = Words(Num)
            Words(Num) = Words(WordNumDum)
            Words(WordNumDum) = Words(0)
            ' The same swap on Answers keeps each answer at the same index as its word.
            Answers(0) = Answers(Num)
            Answers(Num) = Answers(WordNumDum)
            Answers(WordNumDum) = Answers(0)

            lblGreek.Text = Words(Num)
        Else
            ' A wrong reply leaves Num unchanged, so the word stays in the pool.
            MsgBox(Answers(Num))
            ' The draw covers all of 1 to Num, including the word just missed, so it can come up
            ' again at once.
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
        txtEnglish.Text = ""
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Until StartUp disables the timer, each tick alternates the text box between the two
        ' prompts.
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
    ''' Runs only once per form, guarded by Answer, and turns off the flashing prompt.
    ''' </summary>
    Private Sub StartUp()
        Dim WordNumDum As Integer
        If Answer = False Then
            Answer = True
            Timer1.Enabled = False
            ' Clearing the flashing prompt keeps it from being read as the first reply.
            txtEnglish.Text = ""
            txtEnglish.Enabled = True
            Randomize()
            ' With Num at 40 and Rnd returning 0.5, Int(20)+1 picks index 21, whose word and
            ' answer are then swapped into slot 40 through slot 0.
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
