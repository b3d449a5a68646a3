''' <summary>
''' Runs a twenty-item drill. The first click on the form or any control calls StartUp, which stops
''' the blinking prompt timer and shows the verse at Words(Num). Each Enter in txtEnglish then calls
''' CheckIt, which compares the typed text with Answers(Num), moves Num on and shows the next verse.
''' Words and Answers are parallel arrays filled on Load for slots 1 to 20, and Num is the shared
''' position in both. Each correct reply adds 10 to ProgressBar1, and after the last item that score
''' decides whether the set restarts or the form returns to GreekMainForm.
''' </summary>
Public Class Nom

    ''' <summary>
    ''' Current item, counted from 1 to line up with the array slots filled on Load; CheckIt moves
    ''' it to 21 after the last item and sets it back to 1 on a retry.
    ''' </summary>
    Dim Num As Integer = 1
    ''' <summary>
    ''' False until the first click, so the click handlers start the drill only once and Enter does
    ''' nothing before then.
    ''' </summary>
    Dim Answer As Boolean
    Dim Words(21) As String
    Dim Answers(20) As String

    Private Sub Nom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        If Answer = False Then Call StartUp()
    End Sub

    Private Sub Nom_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by any route, including the Close in CheckIt, brings the main form back.
        GreekMainForm.Show()
    End Sub

    Private Sub Nom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Words(1) = "Let the brother of low degree rejoice in that he is exalted:"
        Words(2) = "But the rich, in that he is made low: "
        Words(3) = "...because as the flower of the grass he shall pass away."
        Words(4) = "For the sun is no sooner risen with a burning heat, but it withereth the grass,"
        Words(5) = "...and the flower thereof falleth, and the grace of the fashion of it perisheth:"
        Words(6) = "...so also shall the rich fade away in his ways."
        Words(7) = "Blessed is the man that endureth temptation: for when he is tried, he shall receive the crown of life, "
        Words(8) = "...which the Lord hath promised to them that love him."
        Words(9) = "Now faith is the substance of things hoped for,"
        Words(10) = "...the evidence of things not seen."
        Words(11) = "For by it the elders obtained a good report."
        Words(12) = "Then Philip went down to the city of Samaria, and preached Christ unto them."
        Words(13) = "And the people with one accord gave heed unto those things which Philip spake, hearing and seeing the miracles which he did."
        Words(14) = "Peter therefore was kept in prison:"
        Words(15) = "...but prayer was made without ceasing of the church unto God for him."
        Words(16) = "After this I looked, and, behold, a door was opened in heaven:"
        Words(17) = "Here is wisdom."
        Words(18) = "Let him that hath understanding count the number of the beast:"
        Words(19) = "And I heard a voice from heaven saying unto me, "
        Words(20) = "Write, Blessed are the dead which die in the Lord from henceforth: "

        Answers(1) = "the brother"
        Answers(2) = "the rich"
        Answers(3) = "the flower"
        Answers(4) = "the sun"
        Answers(5) = "the flower"
        Answers(6) = "the rich"
        Answers(7) = "the man"
        Answers(8) = "the Lord"
        Answers(9) = "faith"
        Answers(10) = "the evidence"
        Answers(11) = "the elders"
        Answers(12) = "Philip"
        Answers(13) = "the people"
        Answers(14) = "Peter"
        Answers(15) = "prayer"
        Answers(16) = "a door"
        Answers(17) = "wisdom"
        Answers(18) = "the number"
        Answers(19) = "a voice"
        Answers(20) = "the dead"
    End Sub

    Private Sub txtEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer = False Then Call StartUp()
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        ' Only Enter submits, and only after StartUp has set Answer; other keys just edit the
        ' reply.
        If Answer = True And e.KeyValue = Keys.Enter Then Call CheckIt()
    End Sub
    Private Sub CheckIt()


        ' The reply is compared without regard to case or surrounding spaces, so " PHILIP "
        ' matches Answers(12), "Philip".
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers(Num)) Then
            Num = Num + 1
            ProgressBar1.Value = ProgressBar1.Value + 10
        Else
            ' A miss shows the expected word and still moves on, so each item is asked once per
            ' pass.
            MsgBox(Answers(Num))
            Num = Num + 1
        End If

        ' Twenty items at 10 points each give at most 200; below 180 means three or more misses,
        ' so the pass restarts at item 1 with an empty bar.
        If Num = 21 And ProgressBar1.Value < 180 Then
            MsgBox("That is all we have - and you missed too many!")
            MsgBox("You really should do these again.  Press ENTER to try again!")
            ProgressBar1.Value = 0
            Num = 1

        End If
        ' Because the bar grows in steps of 10, above 170 is the same as at least 180, the
        ' opposite of the retry test, so at Num 21 exactly one of the two branches runs.
        If Num = 21 And ProgressBar1.Value > 170 Then
            MsgBox("Great work!")
            GreekMainForm.Show()
            Me.Close()
        End If

        ' Shows the verse for the new Num and clears the box for the next reply.
        lblGreek.Text = Words(Num)
        txtEnglish.Text = ""

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Switches the box between the two prompts on each tick until StartUp turns the timer off.
        If txtEnglish.Text = "(Click to Begin)" Then
            txtEnglish.Text = "Instructions: Read Scripture and identify Nominative word"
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

        ' Repeat calls do nothing, so only the first click sets up the drill.
        If Answer = False Then
            Answer = True
            Timer1.Enabled = False
            txtEnglish.Text = ""
            txtEnglish.Enabled = True
            ' Shows the verse for the current Num, which is 1 on the first start.
            lblGreek.Text = Words(Num)
            txtEnglish.Focus()
        End If
    End Sub
End Class
