''' <summary>
''' Runs a translation drill: a generated Greek sentence in transliteration appears in lblGreek, and
''' the English typed into txtEnglish is checked against it. Before the drill starts, Timer1 swaps
''' the textbox prompt on each tick, and a click on the form or most of its controls calls StartUp,
''' which has effect only once. Load must fill the word arrays before MakeSentence reads them.
''' MakeSentence writes Questions and Answers, and CheckIt reads Answers when Enter is pressed and
''' then calls MakeSentence for the next sentence. Closing the form shows GreekMainForm again.
''' </summary>
Public Class Trans3

    ''' <summary>
    ''' Starts at 40 and drops by one on each correct answer.
    ''' </summary>
    Dim Num As Integer = 40
    ''' <summary>
    ''' Stays False until StartUp runs, so clicks start the drill only once and Enter is ignored
    ''' until then.
    ''' </summary>
    Dim Answer As Boolean

    ''' <summary>
    ''' Each array's index 0 stays empty because the random picks start at 1.
    ''' </summary>
    Dim Verbs(0 To 10) As String
    Dim Nouns(0 To 10) As String
    Dim VMeanings(0 To 10) As String
    Dim NMeanings(0 To 10) As String
    Dim Endings(0 To 10) As String
    ''' <summary>
    ''' Expected English for the sentence on screen, read by CheckIt.
    ''' </summary>
    Dim Answers As String
    Dim Questions As String
    Private Sub Trans3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        If Answer = False Then
            StartUp()
        End If
    End Sub

    Private Sub Trans3_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        GreekMainForm.Show()

    End Sub

    Private Sub Trans3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Verb stems fill 1 to 8 and line up by index with VMeanings, which matches the 1 to 8
        ' range drawn in MakeSentence.
        Verbs(1) = "blep" : Verbs(2) = "ginwsk" : Verbs(3) = "graf" : Verbs(4) = "didask" : Verbs(5) = "ec" : Verbs(6) = "lamban" : Verbs(7) = "leg" : Verbs(8) = "lu"
        VMeanings(1) = "seeing" : VMeanings(2) = "knowing" : VMeanings(3) = "writing" : VMeanings(4) = "teaching" : VMeanings(5) = "having" : VMeanings(6) = "taking" : VMeanings(7) = "saying" : VMeanings(8) = "loosing"

        ' Noun stems fill 1 to 9 and pair by index with NMeanings. Index 2, "man", takes the
        ' irregular plural "men" in MakeSentence.
        Nouns(1) = "adelf" : Nouns(2) = "anqrwp" : Nouns(3) = "apostol" : Nouns(4) = "doul" : Nouns(5) = "qanat" : Nouns(6) = "log" : Nouns(7) = "nom" : Nouns(8) = "oik" : Nouns(9) = "ui"
        NMeanings(1) = "brother" : NMeanings(2) = "man" : NMeanings(3) = "apostle" : NMeanings(4) = "slave" : NMeanings(5) = "death" : NMeanings(6) = "word" : NMeanings(7) = "law" : NMeanings(8) = "house" : NMeanings(9) = "son"
    End Sub

    Private Sub txtEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer = False Then
            StartUp()
        End If
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        If Answer = True And e.KeyValue = Keys.Enter Then
            CheckIt()
        End If
    End Sub
    Private Sub CheckIt()
        ' Only the typed text is trimmed, and both sides are upper-cased, so case and outer spaces
        ' are ignored, but punctuation, including the final period, must match.
        If Trim(UCase(Me.txtEnglish.Text)) = UCase(Answers) Then
            Num = Num - 1
            ' Each correct answer adds 10, and the form closes once the bar equals its Maximum.
            Me.ProgressBar1.Value = Me.ProgressBar1.Value + 10
            If Me.ProgressBar1.Value = Me.ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()

            End If
        Else
            MsgBox(Answers)
        End If

        MakeSentence()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Toggles between the two prompts until StartUp disables the timer.
        If txtEnglish.Text = "(Click to Begin)" Then
            txtEnglish.Text = "Instructions: Translate into English"
        Else : txtEnglish.Text = "(Click to Begin)"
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
        If Answer = False Then
            Answer = True
            ' The timer is stopped first so its next tick can't write a prompt over the text that
            ' MakeSentence clears.
            Timer1.Enabled = False
            txtEnglish.Enabled = True
            MakeSentence()
            txtEnglish.Focus()
        End If

    End Sub

    Private Sub MakeSentence()
        'Create pronoun
        Dim Counter As Integer
        Dim Singular As Boolean
        Dim Plural As Boolean
        Dim Second As Boolean
        Randomize()
        ' Int(Rnd() * 8) + 1 yields 1 to 8, the filled verb slots.
        Dim PickNum As Integer = Int(Rnd() * 8) + 1
        Questions = Verbs(PickNum)
        Answers = VMeanings(PickNum)

        Randomize()
        PickNum = Int(Rnd() * 6) + 1
        Select Case PickNum
            Case 1 : Questions += "w" : Answers = "I am " & Answers
            Case 2 : Questions += "eiV" : Answers = "You are " & Answers : Second = True : Singular = True
            Case 3 : Questions += "ei" : Answers = "He is " & Answers : Singular = True
            Case 4 : Questions += "omen" : Answers = "We are " & Answers
            Case 5 : Questions += "ete" : Answers = "Ye are " & Answers : Second = True : Plural = True
            Case 6 : Questions += "ousi" : Answers = "They are " & Answers : Plural = True
        End Select

        'Noun as Subject? 
        Randomize()
        Counter = Int(Rnd() * 2) + 1
        ' The random draw is overwritten with 1, so only the flags decide which subject block
        ' runs.
        Counter = 1

        If Counter = 1 And Second = True And Singular = True Then
            Randomize()
            PickNum = Int(Rnd() * 9) + 1
            Questions = Nouns(PickNum) & "e, " & Questions
            ' Remove(0, 1) drops the capital Y; with noun 6 this gives "loge, " and "word, you are
            ' ...".
            Answers = NMeanings(PickNum) & ", y" & Answers.Remove(0, 1)
        End If

        If Counter = 1 And Second = True And Plural = True Then
            Randomize()
            PickNum = Int(Rnd() * 9) + 1
            Questions = Nouns(PickNum) & "oi, " & Questions
            ' Noun 2 needs "Men" rather than "mans".
            If PickNum = 2 Then
                Answers = "Men, y" & Answers.Remove(0, 1)
            Else
                Answers = NMeanings(PickNum) & "s, y" & Answers.Remove(0, 1)
            End If
        End If

        If Counter = 1 And Second = False And Singular = True Then
            Randomize()
            PickNum = Int(Rnd() * 9) + 1
            Questions = Nouns(PickNum) & "oV " & Questions
            Randomize()
            Dim Article As Integer = Int(Rnd() * 2) + 1
            Dim Subject As String
            If Article = 1 Then
                If PickNum = 3 Then Subject = "An " & NMeanings(PickNum) Else Subject = "A " & NMeanings(PickNum)
            Else
                Subject = "The " & NMeanings(PickNum) : Questions = "o " & Questions
            End If
            ' Remove(0, 2) drops "He" and keeps " is ...", so "The word" becomes "The word is
            ' taking".
            Answers = Subject & Answers.Remove(0, 2)

        End If

        If Counter = 1 And Second = False And Plural = True Then
            Randomize()
            PickNum = Int(Rnd() * 9) + 1
            Questions = Nouns(PickNum) & "oi " & Questions
            Randomize()
            Dim Article As Integer = Int(Rnd() * 2) + 1
            If Article = 2 Then
                ' Remove(0, 4) drops "They" and keeps " are ...".
                If PickNum = 2 Then Answers = "The men" & Answers.Remove(0, 4) Else Answers = "The " & NMeanings(PickNum) & "s" & Answers.Remove(0, 4)
                Questions = "oi " & Questions
            Else
                If PickNum = 2 Then Answers = "Men" & Answers.Remove(0, 4) Else Answers = NMeanings(PickNum) & "s" & Answers.Remove(0, 4)
            End If
        End If


        'Noun as Direct Object? 
        Randomize()
        Counter = Int(Rnd() * 2) + 1
        Counter = 1


        ' Singular is also set for second person singular, so "You are seeing" can also take an
        ' object ending in "on".
        If Counter = 1 And Singular = True Then
            Randomize()
            PickNum = Int(Rnd() * 9) + 1
            Questions = Questions & " " & Nouns(PickNum) & "on"
            If PickNum = 3 Then Answers = Answers & " an " & NMeanings(PickNum) Else Answers = Answers & " a " & NMeanings(PickNum)
        End If


        If Counter = 1 And Plural = True Then
            Randomize()
            PickNum = Int(Rnd() * 9) + 1
            Questions = Questions & " " & Nouns(PickNum) & "ous"
            If PickNum = 2 Then
                Answers += " men"
            Else
                Answers = Answers & " " & NMeanings(PickNum) & "s"
            End If
        End If

        ' Upper-cases the first letter, because subjects taken from NMeanings begin in lower case.
        Answers = UCase(Answers.Substring(0, 1)) & Answers.Remove(0, 1)

        ' A trailing "s", such as from the "ous" ending, becomes "V", the same letter the endings
        ' "eiV" and "oV" use.
        If Questions.Substring(Questions.Length - 1) = "s" Then Questions = Questions.Remove(Questions.Length - 1, 1) & "V"
        Questions += "."
        ' The period is part of the expected answer, so the typed reply must end with one.
        Answers += "."

        lblGreek.Text = Questions
        txtEnglish.Text = ""

    End Sub
End Class
