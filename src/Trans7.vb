''' <summary>
''' Runs a translation drill: it builds a random sentence from verb and noun stems plus endings,
''' shows it in lblGreek, and checks the English typed into txtEnglish. A click on the form or one
''' of its controls calls StartUp once, which stops the blinking prompt and builds the first
''' sentence. After that, Enter calls CheckIt, which scores the reply and calls MakeSentence for the
''' next one. Questions and Answers hold the current pair, and Load must fill the stem tables before
''' any sentence is built.
''' </summary>
Public Class Trans7
    ''' <summary>
    ''' CheckIt decrements this on each correct answer.
    ''' </summary>
    Dim Num As Integer = 40

    ''' <summary>
    ''' Stays False until StartUp runs, so clicks start the drill and Enter is ignored until then.
    ''' </summary>
    Dim Answer As Boolean

    Private Sub Trans7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        If Answer = False Then StartUp()
    End Sub

    Private Sub Trans7_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Reopens the main form on every close, including the close CheckIt triggers after the bar
        ' fills.
        My.Forms.GreekMainForm.Show()

    End Sub

    ''' <summary>
    ''' Slot 0 of each table is never filled; verbs use slots 1 to 16 and nouns use 1 to 9.
    ''' </summary>
    Dim Verbs(20) As String
    Dim Nouns(10) As String
    Dim VMeanings(20) As String
    Dim NMeanings(10) As String
    Dim Endings(10) As String

    ''' <summary>
    ''' Answers is the expected English, including its final period, and Questions is the displayed
    ''' sentence.
    ''' </summary>
    Dim Answers As String
    Dim Questions As String

    Private Sub Trans7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Verbs(1) = "ag"
        Verbs(2) = "ball"
        Verbs(3) = "baptiz"
        Verbs(4) = "egeir"
        Verbs(5) = "krin"
        Verbs(6) = "men"
        Verbs(7) = "pemp"
        Verbs(8) = "fer"

        VMeanings(1) = "leading"
        VMeanings(2) = "throwing"
        VMeanings(3) = "baptising"
        VMeanings(4) = "raising"
        VMeanings(5) = "judging"
        VMeanings(6) = "remaining"
        VMeanings(7) = "sending"
        VMeanings(8) = "bearing"

        Verbs(9) = "blep"
        Verbs(10) = "ginwsk"
        Verbs(11) = "graf"
        Verbs(12) = "didask"
        Verbs(13) = "ec"
        Verbs(14) = "lamban"
        Verbs(15) = "leg"
        Verbs(16) = "lu"

        VMeanings(9) = "seeing"
        VMeanings(10) = "knowing"
        VMeanings(11) = "writing"
        VMeanings(12) = "teaching"
        VMeanings(13) = "having"
        VMeanings(14) = "taking"
        VMeanings(15) = "saying"
        VMeanings(16) = "loosing"

        Nouns(1) = "adelf"
        Nouns(2) = "anqrwp"
        Nouns(3) = "apostol"
        Nouns(4) = "doul"
        Nouns(5) = "qanat"
        Nouns(6) = "log"
        Nouns(7) = "nom"
        Nouns(8) = "oik"
        Nouns(9) = "ui"

        NMeanings(1) = "brother"
        NMeanings(2) = "man"
        NMeanings(3) = "apostle"
        NMeanings(4) = "slave"
        NMeanings(5) = "death"
        NMeanings(6) = "word"
        NMeanings(7) = "law"
        NMeanings(8) = "house"
        NMeanings(9) = "son"

    End Sub


    Private Sub txtEnglish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer = False Then StartUp()
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown

        ' Handle Enter key press.
        If Answer = True And e.KeyValue = Keys.Enter Then CheckIt()
    End Sub

    Private Sub CheckIt()
        ' Only the typed text is trimmed, and case is ignored, so for "He is judging." the period
        ' must be typed too.
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers) Then
            Num -= 1
            ' Each correct answer adds 10, so Maximum divided by 10 correct answers finish the
            ' drill.
            ProgressBar1.Value += 10
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                My.Forms.GreekMainForm.Show()
                Me.Close()
            End If
        Else : MsgBox(Answers)
        End If

        ' A new sentence is built whether the reply was right or wrong.
        MakeSentence()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Alternates the two prompts on each tick until StartUp disables the timer.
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
        If Answer = False Then
            ' The flag is set first so later clicks skip this block.
            Answer = True
            Timer1.Enabled = False
            txtEnglish.Enabled = True
            MakeSentence()
            txtEnglish.Focus()
        End If
    End Sub


    Private Sub MakeSentence()

        Dim Index As Integer
        Dim Index2 As Integer
        Dim Num2 As Integer
        Dim Subject As String
        Dim Singular As Boolean
        Dim Plural As Boolean
        Dim Second As Boolean

        ' Run the randomize statement.
        Randomize()
        ' Rnd is in [0,1), so Int(Rnd*8)+1 gives 1 to 8; for example 0.99*8 = 7.92 gives 8, and
        ' slots 9 to 16 are never drawn.
        Index = Int((Rnd() * 8)) + 1
        Questions = Verbs(Index)
        Answers = VMeanings(Index)


        Randomize()
        ' Picks one of six person/number endings; first person (cases 1 and 4) sets no flags, so
        ' it never gets a subject noun or an object.
        Index = Int((Rnd() * 6)) + 1

        Select Case Index
            Case 1
                Questions = Questions + "w"
                Answers = "I am " + Answers
            Case 2
                Questions = Questions + "eiV"
                Answers = "You are " + Answers
                Second = True
                Singular = True
            Case 3
                Questions = Questions + "ei"
                Answers = "He is " + Answers
                Singular = True
            Case 4
                Questions = Questions + "omen"
                Answers = "We are " + Answers
            Case 5
                Questions = Questions + "ete"
                Answers = "Ye are " + Answers
                Second = True
                Plural = True
            Case 6
                Questions = Questions + "ousi"
                Answers = "They are " + Answers
                Plural = True
        End Select

        Randomize()
        ' A subject noun is added half the time, and only where a flag was set.
        Num2 = Int((Rnd() * 2)) + 1

        ' Vocative singular: "You are leading" loses its first letter, so with noun 1 it becomes
        ' "brother, you are leading".
        If Num2 = 1 And Second = True And Singular = True Then
            Randomize()
            Index = Int((Rnd() * 9)) + 1
            Questions = Nouns(Index) + "e, " + Questions
            Answers = NMeanings(Index) + ", y" + Answers.Remove(0, 1)
        End If
        ' Index 2 takes the irregular plural "Men"; every other noun just adds "s".
        If Num2 = 1 And Second = True And Plural = True Then
            Randomize()
            Index = Int((Rnd() * 9)) + 1
            Questions = Nouns(Index) + "oi, " + Questions
            If Index = 2 Then
                Answers = "Men" + ", y" + Answers.Remove(0, 1)
            Else : Answers = NMeanings(Index) + "s, y" + Answers.Remove(0, 1)
            End If
        End If
        ' Replaces "He" by dropping two characters, so "He is judging" becomes "A slave is
        ' judging"; noun 3 takes "An", and the definite choice also puts "o " before the Greek.
        If Num2 = 1 And Second = False And Singular = True Then
            Randomize()
            Index = Int((Rnd() * 9)) + 1
            Questions = Nouns(Index) + "oV " + Questions

            Randomize()
            Index2 = Int((Rnd() * 2)) + 1
            If Index2 = 1 Then
                If Index = 3 Then
                    Subject = "An " + NMeanings(Index)
                Else
                    Subject = "A " + NMeanings(Index)
                End If
            Else
                Subject = "The " + NMeanings(Index)
                Questions = "o " + Questions
            End If

            Answers = Subject + Answers.Remove(0, 2)
        End If
        ' Remove(0,4) drops "They", so "They are sending" becomes "The sons are sending" when
        ' Index2 is 2, which also puts "oi " before the Greek.
        If Num2 = 1 And Second = False And Plural = True Then
            Randomize()
            Index = Int((Rnd() * 9)) + 1
            Questions = Nouns(Index) + "oi " + Questions
            Randomize()
            Index2 = Int((Rnd() * 2)) + 1
            If Index2 = 2 Then
                If Index = 2 Then
                    Answers = "The men" + Answers.Remove(0, 4)
                Else : Answers = "The " + NMeanings(Index) + "s" + Answers.Remove(0, 4)
                End If
                Questions = "oi " + Questions
            ElseIf Index = 2 Then
                Answers = "Men" + Answers.Remove(0, 4)
            Else : Answers = NMeanings(Index) + "s" + Answers.Remove(0, 4)
            End If
        End If

        Randomize()
        Num2 = Int((Rnd() * 2)) + 1
        'Object in accusative
        If Num2 = 1 And Singular = True Then
            Randomize()
            Index = Int((Rnd() * 9)) + 1
            Questions = Questions + " " + Nouns(Index) + "on"
            If Index = 3 Then
                Answers = Answers + " an " + NMeanings(Index)
            Else
                Answers = Answers + " a " + NMeanings(Index)
            End If
        End If
        If Num2 = 1 And Plural = True Then
            Randomize()
            Index = Int((Rnd() * 9)) + 1
            Questions = Questions + " " + Nouns(Index) + "ous"
            If Index = 2 Then
                Answers = Answers + " men"
            Else : Answers = Answers + " " + NMeanings(Index) + "s"
            End If
        End If


        ' Capitalises the first letter, which a vocative answer needs: "brother, you ..." becomes
        ' "Brother, you ...".
        Answers = UCase(Answers.Substring(0, 1)) + Answers.Remove(0, 1)

        ' A trailing "s", such as from the "ous" object ending, is rewritten as "V" before the
        ' period is added.
        If Questions.Substring(Questions.Length - 1) = "s" Then Questions = Questions.Remove(Questions.Length - 1, 1) + "V"

        ' add the period
        Questions = Questions + "."

        Answers = Answers + "."


        lblGreek.Text = Questions
        ' Clears the box so the next reply starts empty.
        txtEnglish.Text = ""

    End Sub


End Class
