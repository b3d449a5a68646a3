''' <summary>
''' A translation drill that shows a generated Greek sentence in lblGreek and checks the English
''' typed into txtEnglish. Until the first click on the form or one of its controls, a timer flashes
''' instructions in the text box. StartUp then stops the timer, enables typing and builds the first
''' sentence. Pressing Enter runs CheckIt, which advances the progress bar on a correct answer,
''' shows the expected text on a wrong one, and then builds the next sentence with MakeSentence.
''' Filling the bar, or closing the form, brings GreekMainForm back.
''' </summary>
Public Class Trans4
    ''' <summary>
    ''' Starts at 40 and drops by one for each correct answer; nothing in this form reads it.
    ''' </summary>
    Dim Num As Integer = 40
    ''' <summary>
    ''' False until StartUp runs. While it is false, clicks start the drill; once it is true, only
    ''' Enter in txtEnglish does anything.
    ''' </summary>
    Dim Answer As Boolean
    ''' <summary>
    ''' The word tables use indexes 1 to 8, matching the Int(Rnd() * 8) + 1 picks in MakeSentence,
    ''' and each meaning shares its index with its stem.
    ''' </summary>
    Dim Verbs(10) As String
    Dim Nouns(10) As String
    Dim VMeanings(10) As String
    Dim NMeanings(10) As String
    Dim Endings(10) As String
    ''' <summary>
    ''' Answers holds the expected English sentence and Questions the Greek prompt; every
    ''' MakeSentence call rebuilds both, and CheckIt reads Answers.
    ''' </summary>
    Dim Answers As String
    Dim Questions As String

    ''' <summary>
    ''' The form, lblGreek, ProgressBar1, Label1 and txtEnglish click handlers all start the drill
    ''' the same way, so a click almost anywhere begins it; afterwards they do nothing.
    ''' </summary>
    Private Sub Trans4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        If Not Answer Then
            StartUp()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every close, including the one after the progress bar fills.
    ''' </summary>
    Private Sub Trans4_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GreekMainForm.Show()
    End Sub

    Private Sub Trans4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stems carry no endings; MakeSentence appends the person and case endings to them.
        Verbs(1) = "blep"
        Verbs(2) = "ginwsk"
        Verbs(3) = "graf"
        Verbs(4) = "didask"
        Verbs(5) = "ec"
        Verbs(6) = "lamban"
        Verbs(7) = "leg"
        Verbs(8) = "lu"

        VMeanings(1) = "seeing"
        VMeanings(2) = "knowing"
        VMeanings(3) = "writing"
        VMeanings(4) = "teaching"
        VMeanings(5) = "having"
        VMeanings(6) = "taking"
        VMeanings(7) = "saying"
        VMeanings(8) = "loosing"

        Nouns(1) = "qe"
        Nouns(2) = "kosm"
        Nouns(3) = "aggel"
        Nouns(4) = "kuri"
        Nouns(5) = "liq"
        Nouns(6) = "ouran"
        Nouns(7) = "top"
        Nouns(8) = "crist"

        NMeanings(1) = "god"
        NMeanings(2) = "world"
        NMeanings(3) = "angel"
        NMeanings(4) = "lord"
        NMeanings(5) = "stone"
        NMeanings(6) = "heaven"
        NMeanings(7) = "place"
        NMeanings(8) = "christ"

    End Sub

    Private Sub txtEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Not Answer Then
            StartUp()
        End If
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        ' Enter is ignored before the drill starts, while the text box still shows the flashing
        ' instructions.
        If Answer = True And e.KeyValue = Keys.Enter Then
            CheckIt()
        End If
    End Sub

    Private Sub CheckIt()
        ' The match ignores letter case and spaces at either end, but punctuation must agree, so
        ' the user must type the trailing period that MakeSentence adds.
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers) Then
            Num = Num - 1
            ' Each correct answer adds 10, so the number of right answers needed is the bar's
            ' Maximum divided by 10; wrong answers cost nothing.
            ProgressBar1.Value = ProgressBar1.Value + 10
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()
            End If
        Else
            ' A wrong answer shows the expected sentence before moving on.
            MsgBox(Answers)
        End If
        ' A new sentence follows both right and wrong answers.
        MakeSentence()
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Toggles the box between the two texts on each tick; the exact string compare decides
        ' which text comes next.
        If txtEnglish.Text = "(Click to Begin)" Then
            Me.txtEnglish.Text = "Instructions: Translate into English"
        Else
            Me.txtEnglish.Text = "(Click to Begin)"
        End If
    End Sub

    Private Sub lblGreek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGreek.Click
        If Not Answer Then
            StartUp()
        End If
    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click
        If Not Answer Then
            StartUp()
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        If Not Answer Then
            StartUp()
        End If
    End Sub

    Private Sub StartUp()
        ' This guard repeats the callers' check, so a second call cannot restart the drill or
        ' replace the current sentence.
        If Answer = False Then
            Answer = True
            ' Stopping the timer first keeps it from overwriting the text box once typing starts.
            Me.Timer1.Enabled = False
            txtEnglish.Enabled = True
            MakeSentence()
            txtEnglish.Focus()
        End If
    End Sub

    Private Sub MakeSentence()
        Dim Verb, Noun, Ending, Phrase As Integer
        Dim Singular, Plural, Second As Boolean
        Dim Subject As String

        Randomize()
        ' Rnd() returns a value in [0, 1), so this gives a stem index from 1 to 8; the English
        ' starts as the bare meaning, e.g. 3 gives "graf" and "writing".
        Verb = Int(Rnd() * 8) + 1
        Questions = Verbs(Verb)
        Answers = VMeanings(Verb)

        Randomize()
        ' Verb is reused for person: 1 to 3 are first, second and third singular, and 4 to 6 are
        ' the plurals. For example, 3 with "graf" gives "grafei" and "He is writing".
        Verb = Int(Rnd() * 6) + 1

        Select Case Verb
            Case 1
                Questions += "w"
                Answers = "I am " & Answers
            Case 2
                Questions += "eiV"
                Answers = "You are " & Answers
                Second = True
                ' First person sets none of Singular, Plural and Second, so it never gets a subject
                ' noun.
                Singular = True
            Case 3
                Questions += "ei"
                Answers = "He is " & Answers
                Singular = True
            Case 4
                Questions += "omen"
                Answers = "We are " & Answers
            Case 5
                Questions += "ete"
                Answers = "Ye are " & Answers
                Second = True
                Plural = True
            Case 6
                Questions += "ousi"
                Answers = "They are " & Answers
                Plural = True
        End Select

        Randomize()
        ' Half the time, second and third person get a noun in front: a vocative for second person
        ' and a subject for third.
        Ending = Int(Rnd() * 2) + 1

        If Ending = 1 And Second = True And Singular = True Then
            Randomize()
            Noun = Int(Rnd() * 8) + 1
            Questions = Nouns(Noun) & "e, " & Questions
            ' Remove(0, 1) drops the capital Y so the pronoun follows the noun in lower case: "You
            ' are seeing" with noun 1 becomes "god, you are seeing", and the first letter is
            ' capitalized at the end.
            Answers = NMeanings(Noun) & ", y" & Answers.Remove(0, 1)
        End If
        If Ending = 1 And Second = True And Plural = True Then
            Randomize()
            Noun = Int(Rnd() * 8) + 1
            Questions = Nouns(Noun) & "oi, " & Questions
            Answers = NMeanings(Noun) & "s, y" & Answers.Remove(0, 1)
        End If
        If Ending = 1 And Second = False And Singular = True Then
            Randomize()
            Noun = Int(Rnd() * 8) + 1
            ' Remove(0, 2) below drops "He" and keeps " is ...", so the noun takes the pronoun's
            ' place, e.g. "The world is writing", with "o " put before the Greek.
            Questions = Nouns(Noun) & "oV " & Questions
            Randomize()
            Phrase = Int(Rnd() * 2) + 1
            If Phrase = 1 Then
                ' Noun 3 is "angel", which takes "An"; the same check appears for the object, the
                ' dative and the genitive.
                If Noun = 3 Then
                    Subject = "An " & NMeanings(Noun)
                Else
                    Subject = "A " & NMeanings(Noun)
                End If
            Else
                Subject = "The " & NMeanings(Noun)
                Questions = "o " & Questions
            End If
            Answers = Subject & Answers.Remove(0, 2)
        End If
        If Ending = 1 And Second = False And Plural = True Then
            Randomize()
            Noun = Int(Rnd() * 8) + 1
            Questions = Nouns(Noun) & "oi " & Questions
            Randomize()
            Phrase = Int(Rnd() * 2) + 1
            If Phrase = 2 Then
                ' Remove(0, 4) drops "They" and keeps " are ..."; a bare plural such as "stones
                ' are having" gets its capital letter at the end.
                Answers = "The " & NMeanings(Noun) & "s" & Answers.Remove(0, 4)
                Questions = "oi " & Questions
            Else
                Answers = NMeanings(Noun) & "s" & Answers.Remove(0, 4)
            End If
        End If

        Randomize()
        Ending = Int(Rnd() * 2) + 1
        ' Every sentence gets an object: singular with "on" and "a" or "an", or plural with "ouV"
        ' and an English plural in s.
        If Ending = 1 Then
            Randomize()
            Noun = Int(Rnd() * 8) + 1
            Questions += " " & Nouns(Noun) & "on"
            If Noun = 3 Then
                Answers += " an " & NMeanings(Noun)
            Else
                Answers += " a " & NMeanings(Noun)
            End If
        Else
            Randomize()
            Noun = Int(Rnd() * 8) + 1
            Questions += " " & Nouns(Noun) & "ouV"
            Answers += " " & NMeanings(Noun) & "s"
        End If


        Randomize()
        ' For this third pick, 1 adds a "to" phrase, 2 adds an "of" phrase and 3 adds nothing.
        ' Each phrase picks one of four forms: indefinite or definite, singular or plural.
        Ending = Int(Rnd() * 3) + 1
        Select Case Ending
            Case 1
                Phrase = Int(Rnd() * 4) + 1
                Select Case Phrase
                    Case 1
                        Noun = Int(Rnd() * 8) + 1
                        Questions += " " & Nouns(Noun) & "w"
                        If Noun = 3 Then
                            Answers += " to an " & NMeanings(Noun)
                        Else
                            Answers += " to a " & NMeanings(Noun)
                        End If
                    Case 2
                        Noun = Int(Rnd() * 8) + 1
                        Questions += " " & Nouns(Noun) & "oiV"
                        Answers += " to " & NMeanings(Noun) & "s"
                    Case 3
                        Noun = Int(Rnd() * 8) + 1
                        Questions += " tw " & Nouns(Noun) & "w"
                        Answers += " to the " & NMeanings(Noun)
                    Case 4
                        Noun = Int(Rnd() * 8) + 1
                        Questions += " toiV " & Nouns(Noun) & "oiV"
                        Answers += " to the " & NMeanings(Noun) & "s"
                End Select
            Case 2
                Phrase = Int(Rnd() * 4) + 1
                Select Case Phrase
                    Case 1
                        Noun = Int(Rnd() * 8) + 1
                        Questions += " " & Nouns(Noun) & "ou"
                        If Noun = 3 Then
                            Answers += " of an " & NMeanings(Noun)
                        Else
                            Answers += " of a " & NMeanings(Noun)
                        End If
                    Case 2
                        Noun = Int(Rnd() * 8) + 1
                        Questions += " " & Nouns(Noun) & "wn"
                        Answers += " of " & NMeanings(Noun) & "s"
                    Case 3
                        Noun = Int(Rnd() * 8) + 1
                        Questions += " tou " & Nouns(Noun) & "ou"
                        Answers += " of the " & NMeanings(Noun)
                    Case 4
                        Noun = Int(Rnd() * 8) + 1
                        Questions += " twn " & Nouns(Noun) & "wn"
                        Answers += " of the " & NMeanings(Noun) & "s"
                End Select
        End Select
        ' Capitalizes only the first character, which matters for sentences that begin with a
        ' lower-case noun, such as "god, you are ..." or "gods are ...".
        Answers = UCase(Answers.Substring(0, 1)) & Answers.Remove(0, 1)

        ' A trailing "s" is swapped for "V", the letter that the other endings here use in final
        ' position.
        If Questions.Substring(Questions.Length - 1) = "s" Then
            Questions = Questions.Remove(Questions.Length - 1, 1) + "V"
        End If
        Questions += "."
        Answers += "."
        lblGreek.Text = Questions
        ' Clearing the box readies it for the next answer.
        txtEnglish.Text = ""
    End Sub

End Class
