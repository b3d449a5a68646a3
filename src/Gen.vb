''' <summary>
''' A twenty-item fill-in quiz: Gen_Load fills two parallel arrays of passages and expected answers,
''' both used from index 1. While the quiz is idle, a timer alternates the text box between two
''' prompts. The first click on the form, the text box, lblGreek, ProgressBar1 or Label1 calls
''' StartUp, which shows passage Num and enables typing. Each Enter press then goes to CheckIt,
''' which grades the input, moves Num forward and, after item 20, either restarts the quiz or
''' returns to GreekMainForm.
''' </summary>
Public Class Gen
    ''' <summary>
    ''' Num is the 1-based position shared by Words and Answers; index 0 of both arrays is never
    ''' filled.
    ''' </summary>
    Dim Num As Integer = 1
    ''' <summary>
    ''' Answer stays False until StartUp runs; the click handlers only start the quiz while it is
    ''' False, and Enter only grades input while it is True.
    ''' </summary>
    Dim Answer As Boolean
    Dim Words(21) As String
    Dim Answers(20) As String

    Private Sub Gen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        If Answer = False Then StartUp()
    End Sub


    Private Sub Gen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GreekMainForm.Show()
    End Sub

    Private Sub Gen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Words(1) = "And I heard a voice from heaven,"
        Words(2) = "...and I heard the voice of harpers harping with their harps:"
        Words(3) = "And they sung as it were a new song before the throne"
        Words(4) = "and no man could learn that song but the hundred and forty and four thousand, which were redeemed from the earth."
        Words(5) = "These were redeemed from among men, being the firstfruits unto God and to the Lamb."
        Words(6) = "And in their mouth was found no guile: for they are without fault before the throne of God."
        Words(7) = "And I saw another angel fly...having the everlasting gospel to preach unto them that dwell on the earth,"
        Words(8) = "Here is the patience of the saints:"
        Words(9) = "...here are they that keep the commandments of God,"
        Words(10) = "What advantage then hath the Jew? or what profit is there of circumcision?"
        Words(11) = "Therefore by the deeds of the law there shall no flesh be justified in his sight:"
        Words(12) = "...for by the law is the knowledge of sin."
        Words(13) = "Then said they unto him, Who art thou? that we may give an answer to them that sent us."
        Words(14) = "And John bare record, saying, I saw the Spirit descending from heaven like a dove, and it abode upon him."
        Words(15) = "There was a man sent from God, whose name was John."
        Words(16) = "The same came for a witness, to bear witness of the Light, that all men through him might believe."
        Words(17) = "And this is the record of John,"
        Words(18) = "...when the Jews sent priests and Levites from Jerusalem to ask him, Who art thou?"
        Words(19) = "He staggered not at the promise of God through unbelief;"
        Words(20) = "...but was strong in faith, giving glory to God;"

        Answers(1) = "heaven"
        Answers(2) = "harpers"
        Answers(3) = "the throne"
        Answers(4) = "the earth"
        Answers(5) = "the lamb"
        Answers(6) = "God"
        Answers(7) = "the earth"
        Answers(8) = "the saints"
        Answers(9) = "God"
        Answers(10) = "circumcision"
        Answers(11) = "the law"
        Answers(12) = "sin"
        Answers(13) = "them"
        Answers(14) = "heaven"
        Answers(15) = "God"
        Answers(16) = "the light"
        Answers(17) = "John"
        Answers(18) = "Jerusalem"
        Answers(19) = "God"
        Answers(20) = "God"

    End Sub


    Private Sub txtEnglish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer = False Then StartUp()
    End Sub


    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        ' KeyDown goes to CheckIt only after StartUp has set Answer, so pressing Enter over the
        ' idle prompt text grades nothing.
        If Answer = True And e.KeyValue = Keys.Enter Then CheckIt()
    End Sub
    Private Sub CheckIt()
        ' The typed text is trimmed and upper-cased, and the stored answer is upper-cased, so "
        ' The Lamb " matches "the lamb".
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers(Num)) Then
            Num = Num + 1
            ProgressBar1.Value = ProgressBar1.Value + 10
        Else
            ' On a miss the expected answer is shown, and Num still advances, but no progress is
            ' added.
            MsgBox(Answers(Num))
            Num = Num + 1
        End If
        ' Each correct answer adds 10, so after 20 items a value below 180 means 17 or fewer were
        ' right; for example, 17 right gives 170, and the quiz restarts from item 1 with the bar
        ' cleared.
        If Num = 21 And ProgressBar1.Value < 180 Then
            MsgBox("That is all we have - and you missed too many!")
            MsgBox("You really should do these again.  Press ENTER to try again!")
            ProgressBar1.Value = 0
            Num = 1
        End If
        ' Because values move in steps of 10, "> 170" means at least 18 right, which is the exact
        ' complement of the restart test above.
        If Num = 21 And ProgressBar1.Value > 170 Then
            MsgBox("Great work!")
            GreekMainForm.Show()
            Me.Close()
        End If
        ' Shows the passage for the new Num, which is item 1 again after a restart, and clears the
        ' box for the next answer.
        lblGreek.Text = Words(Num)
        txtEnglish.Text = ""

    End Sub

    ''' <summary>
    ''' While the quiz is idle, any text other than "(Click to Begin)" is replaced by it, so the box
    ''' alternates between the two prompts on each tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If txtEnglish.Text = "(Click to Begin)" Then
            txtEnglish.Text = "Instructions: Read Scripture and identify Genitive word"
        Else : txtEnglish.Text = "(Click to Begin)"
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
    ''' <summary>
    ''' StartUp stops the prompt timer before clearing the box so that a tick cannot overwrite the
    ''' empty field, then gives the box focus so that Enter reaches txtEnglish_KeyDown.
    ''' </summary>
    Private Sub StartUp()
        If Answer = False Then
            Answer = True
            Timer1.Enabled = False
            txtEnglish.Text = ""
            txtEnglish.Enabled = True
            lblGreek.Text = Words(Num)
            txtEnglish.Focus()
        End If
    End Sub

End Class
