''' <summary>
''' A translation drill form that builds a random short sentence from paired string tables, shows it
''' in lblGreek, and grades the English typed into txtEnglish. Load fills the tables, and a click on
''' the form or most of its controls calls StartUp once, which stops the blinking prompt and calls
''' MakeSentence. Pressing Enter calls CheckIt, which compares the typed text with the Answers field
''' that MakeSentence built alongside Questions. On a match it advances ProgressBar1, and in every
''' case it builds the next sentence. Reaching the bar's maximum, or closing the form, shows
''' GreekMainForm again.
''' </summary>
Public Class Trans6
    Dim Num As Integer = 40
    Dim Part1, Part2 As String
    ''' <summary>
    ''' Answer stays False until StartUp runs, and every click handler checks it, so only the first
    ''' click starts the drill and the Enter key is ignored until then.
    ''' </summary>
    Dim Answer As Boolean
    ''' <summary>
    ''' Each table is used from index 1, with index 0 left empty; Verbs(i) pairs with VMeanings(i)
    ''' and Nouns(i) with NMeanings(i), so each pair of tables must stay aligned.
    ''' </summary>
    Dim Verbs(10) As String, Nouns(20) As String
    Dim VMeanings(10) As String, NMeanings(20) As String, Endings(10) As String
    Dim Answers As String
    ''' <summary>
    ''' MakeSentence sets Nu for each sentence, True only for the sixth ending, and it decides
    ''' whether an extra n goes on the verb before an object noun.
    ''' </summary>
    Dim Nu As Boolean
    ''' <summary>
    ''' Questions holds the prompt text and Answers the expected English; MakeSentence rebuilds both
    ''' together and CheckIt reads Answers.
    ''' </summary>
    Dim Questions As String

    Private Sub Trans6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        If Answer = False Then
            StartUp()
        End If
    End Sub

    Private Sub Trans6_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GreekMainForm.Show()
    End Sub

    ''' <summary>
    ''' Only Verbs 1–8 and Nouns 1–17 are filled, and MakeSentence draws indices with Rnd
    ''' multipliers of 8 and 17, so an entry added here is never chosen unless the matching
    ''' multiplier is raised.
    ''' </summary>
    Private Sub Trans6_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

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
        Nouns(9) = "adelf"
        Nouns(10) = "anqrwp"
        Nouns(11) = "apostol"
        Nouns(12) = "doul"
        Nouns(13) = "qanat"
        Nouns(14) = "log"
        Nouns(15) = "nom"
        Nouns(16) = "oik"
        Nouns(17) = "ui"


        NMeanings(1) = "god"
        NMeanings(2) = "world"
        NMeanings(3) = "angel"
        NMeanings(4) = "lord"
        NMeanings(5) = "stone"
        NMeanings(6) = "heaven"
        NMeanings(7) = "place"
        NMeanings(8) = "christ"
        NMeanings(9) = "brother"
        NMeanings(10) = "man"
        NMeanings(11) = "apostle"
        NMeanings(12) = "slave"
        NMeanings(13) = "death"
        NMeanings(14) = "word"
        NMeanings(15) = "law"
        NMeanings(16) = "house"
        NMeanings(17) = "son"


    End Sub


    Private Sub txtEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Answer = False Then
            StartUp()
        End If
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        ' Only Enter checks the answer, so a half-typed answer is never graded.
        If Answer = True And e.KeyValue = Keys.Enter Then
            CheckIt()
        End If
    End Sub

    Private Sub CheckIt()
        ' Both sides are upper-cased but only the typed text is trimmed, so case and outer spaces
        ' don't matter while punctuation does: the expected answer ends in a period and may
        ' contain a comma, e.g. "God, you are seeing a word.".
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers) Then
            Num = Num - 1
            ' Each correct answer adds 10, and the drill ends only when Value lands exactly on
            ' Maximum.
            ProgressBar1.Value = ProgressBar1.Value + 10
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()
            End If
        Else
            ' A wrong answer shows the expected sentence and then falls through to a new sentence;
            ' nothing is deducted.
            MsgBox(Answers)
        End If
        ' Runs after either outcome, so each Enter replaces the prompt and clears the text box.
        MakeSentence()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Until StartUp disables the timer, each tick swaps the box between the two texts, which
        ' makes the prompt blink.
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
    ''' The guard repeats the callers' checks so a second call can't rebuild the sentence under the
    ''' user; setting Answer also turns on Enter grading.
    ''' </summary>
    Private Sub StartUp()
        If Answer = False Then
            Answer = True
            Timer1.Enabled = False
            txtEnglish.Enabled = True
            MakeSentence()
            txtEnglish.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Builds a sentence in four stages (verb with person ending, an optional subject noun, an
    ''' object noun, and a to/of phrase), adding matching pieces to Questions and Answers at each
    ''' stage.
    ''' </summary>
    Private Sub MakeSentence()
        Dim Selection1 As Integer
        Dim Selection2 As Integer
        Dim Selection3 As Integer


        Dim Plural As Boolean

        Dim Singular As Boolean
        Dim Second As Boolean

        'First get the verb
        Randomize()
        ' Rnd returns a value in [0,1), so Int(Rnd()*8)+1 is 1 through 8; e.g. 0.99*8 = 7.92 gives
        ' 7 + 1 = 8.
        Selection2 = Int(Rnd() * 8) + 1
        Questions = Verbs(Selection2)
        Answers = VMeanings(Selection2)

        'Next get the ending of the verb and the linking verb (am/is/are)
        Randomize()
        Selection2 = Int(Rnd() * 6) + 1
        Nu = False
        ' Each case appends one ending and prefixes the English with pronoun and linking verb,
        ' e.g. Verbs(3) with case 4 gives "grafomen" and "We are writing".
        Select Case Selection2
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
                Nu = True
        End Select

        Randomize()
        ' A 1 here (half the time) adds a subject; at most one of the four following blocks can
        ' match, since Second with Singular or Plural picks a single person.
        Selection1 = Int(Rnd() * 2) + 1

        If Selection1 = 1 And Second = True And Singular = True Then
            'Begin choosing a noun and a modifier (the, an, a)
            Randomize()
            Selection2 = Int(Rnd() * 17) + 1
            Questions = Nouns(Selection2) + "e, " + Questions
            ' Remove(0, 1) drops the capital Y of "You are ..." and a lowercase y is put back
            ' after the noun, so NMeanings(1) gives "god, you are seeing".
            Answers = NMeanings(Selection2) + ", y" + Answers.Remove(0, 1)
        End If

        If Selection1 = 1 And Second = True And Plural = True Then
            Randomize()
            Selection2 = Int(Rnd() * 17) + 1
            Questions = Nouns(Selection2) + "oi, " + Questions
            ' Index 10 is the one noun whose plural isn't made by adding s, so it is spelled out;
            ' the same check recurs in every plural branch below.
            If Selection2 = 10 Then
                Answers = "Men, y" + Answers.Remove(0, 1)
            Else
                Answers = NMeanings(Selection2) + "s, y" + Answers.Remove(0, 1)
            End If
        End If

        If Selection1 = 1 And Second = False And Singular = True Then
            Dim Subject As String

            Randomize()
            Selection2 = Int(Rnd() * 17) + 1
            Questions = Nouns(Selection2) + "oV " + Questions
            Randomize()
            Selection3 = Int(Rnd() * 2) + 1
            If Selection3 = 1 Then
                ' Indices 3 and 11 are the nouns whose meanings start with a vowel, so they take
                ' "An"; the same pair drives the "an" choices below.
                If Selection2 = 3 Or Selection2 = 11 Then
                    Subject = "An " + NMeanings(Selection2)
                Else
                    Subject = "A " + NMeanings(Selection2)
                End If
            Else
                Subject = "The " + NMeanings(Selection2)
                ' Only the "The" choice puts an article string before the noun, so the prompt
                ' differs between "A ..." and "The ..." answers.
                Questions = "o " + Questions
            End If
            ' Remove(0, 2) strips "He" from "He is seeing", leaving " is seeing"; with Selection2
            ' = 3 and the indefinite choice this gives "An angel is seeing".
            Answers = Subject + Answers.Remove(0, 2)
        End If
        If Selection1 = 1 And Second = False And Plural = True Then

            Randomize()
            Selection2 = Int(Rnd() * 17) + 1
            Questions = Nouns(Selection2) + "oi " + Questions
            Randomize()
            Selection3 = Int(Rnd() * 2) + 1
            If Selection3 = 2 Then
                If Selection2 = 10 Then
                    ' Remove(0, 4) strips "They", leaving " are ..."; Selection3 = 2 picks the
                    ' definite form and adds "oi " to the prompt, while 1 leaves the noun bare.
                    Answers = "The men" + Answers.Remove(0, 4)
                Else
                    Answers = "The " + NMeanings(Selection2) + "s" + Answers.Remove(0, 4)
                End If
                Questions = "oi " + Questions

            ElseIf Selection2 = 10 Then
                Answers = "Men" + Answers.Remove(0, 4)
            Else
                Answers = NMeanings(Selection2) + "s" + Answers.Remove(0, 4)
            End If

        End If


        Randomize()
        Selection1 = Int(Rnd() * 2) + 1
        ' The object is singular or plural at even odds; the "on" ending pairs with "a/an X" and
        ' "ouV" with "Xs".
        If Selection1 = 1 Then
            Randomize()
            Selection2 = Int(Rnd() * 17) + 1
            If Nu Then
                ' These indices are the nouns whose strings begin with a vowel, so after the sixth
                ' ending an "n" is appended to the verb before such an object.
                If Selection2 = 3 Or Selection2 = 6 Or Selection2 = 9 _
                Or Selection2 = 10 Or Selection2 = 11 Or Selection2 = 16 Or Selection2 = 17 Then
                    Questions = Questions + "n"
                End If
            End If
            Questions = Questions + " " + Nouns(Selection2) + "on"
            If Selection2 = 3 Or Selection2 = 11 Then
                Answers = Answers + " an " + NMeanings(Selection2)
            Else
                Answers = Answers + " a " + NMeanings(Selection2)
            End If
        Else
            Randomize()
            Selection2 = Int(Rnd() * 17) + 1
            If Nu Then
                If Selection2 = 3 Or Selection2 = 6 Or Selection2 = 9 _
                Or Selection2 = 10 Or Selection2 = 11 Or Selection2 = 16 Or Selection2 = 17 Then
                    Questions = Questions + "n"
                End If
            End If
            Questions = Questions + " " + Nouns(Selection2) + "ouV"
            If Selection2 = 10 Then
                Answers = Answers + " men"
            Else
                Answers = Answers + " " + NMeanings(Selection2) + "s"
            End If

        End If

        'Last we need to add a sentence filler

        Randomize()
        ' The final phrase is a "to" phrase (case 1) or an "of" phrase (case 2), each in four
        ' forms: indefinite singular, indefinite plural, "the" singular, "the" plural.
        Selection1 = Int(Rnd() * 2) + 1

        Select Case Selection1
            Case 1
                ' No Randomize here; Rnd simply continues the sequence seeded above.
                Selection3 = Int(Rnd() * 4) + 1
                Select Case Selection3
                    Case 1
                        Selection2 = Int(Rnd() * 17) + 1
                        Questions = Questions + " " + Nouns(Selection2) + "w"
                        If Selection2 = 3 Or Selection2 = 11 Then
                            Answers = Answers + " to an " + NMeanings(Selection2)
                        Else
                            Answers = Answers + " to a " + NMeanings(Selection2)
                        End If
                    Case 2
                        Selection2 = Int(Rnd() * 17) + 1
                        Questions = Questions + " " + Nouns(Selection2) + "oiV"
                        If Selection2 = 10 Then
                            Answers = Answers + " to men"
                        Else
                            Answers = Answers + " to " + NMeanings(Selection2) + "s"
                        End If
                    Case 3
                        Selection2 = Int(Rnd() * 17) + 1
                        Questions = Questions + " tw " + Nouns(Selection2) + "w"
                        Answers = Answers + " to the " + NMeanings(Selection2)
                    Case 4
                        Selection2 = Int(Rnd() * 17) + 1
                        Questions = Questions + " toiV " + Nouns(Selection2) + "oiV"
                        If Selection2 = 10 Then
                            Answers = Answers + " to the men"
                        Else
                            Answers = Answers + " to the " + NMeanings(Selection2) + "s"
                        End If
                End Select
            Case 2
                Selection3 = Int(Rnd() * 4) + 1
                Select Case Selection3
                    Case 1
                        Selection2 = Int(Rnd() * 17) + 1
                        Questions = Questions + " " + Nouns(Selection2) + "ou"
                        If Selection2 = 3 Or Selection2 = 11 Then
                            Answers = Answers + " of an " + NMeanings(Selection2)
                        Else
                            Answers = Answers + " of a " + NMeanings(Selection2)
                        End If
                    Case 2
                        Selection2 = Int(Rnd() * 17) + 1
                        Questions = Questions + " " + Nouns(Selection2) + "wn"
                        If Selection2 = 10 Then
                            Answers = Answers + " of men"
                        Else
                            Answers = Answers + " of " + NMeanings(Selection2) + "s"
                        End If
                    Case 3
                        Selection2 = Int(Rnd() * 17) + 1
                        Questions = Questions + " tou " + Nouns(Selection2) + "ou"
                        Answers = Answers + " of the " + NMeanings(Selection2)
                    Case 4
                        Selection2 = Int(Rnd() * 17) + 1
                        Questions = Questions + " twn " + Nouns(Selection2) + "wn"
                        If Selection2 = 10 Then
                            Answers = Answers + " of the men"
                        Else
                            Answers = Answers + " of the " + NMeanings(Selection2) + "s"
                        End If
                End Select
        End Select

        ' Upper-cases the first letter only, so "god, you are ..." becomes "God, you are ...";
        ' answers that start with "A", "The" or a pronoun are unchanged.
        Answers = UCase(Answers.Substring(0, 1)) + Answers.Remove(0, 1)

        If (Questions.Substring(Questions.Length - 1)) = "s" Then
            Questions = Questions.Remove(Questions.Length - 1, 1) + "V"
        End If

        ' Both strings get a period, which the user must type too since CheckIt compares them
        ' whole.
        Questions = Questions + "."
        Answers = Answers + "."

        lblGreek.Text = Questions
        ' Clearing the box readies it for the next answer while lblGreek shows the new prompt.
        txtEnglish.Text = ""

    End Sub

End Class
