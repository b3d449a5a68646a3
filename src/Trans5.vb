''' <summary>
''' Runs a Greek-to-English translation drill. For each round, MakeSentence builds a transliterated
''' Greek sentence and shows it in lblGreek, while it builds the matching English in Answers. The
''' Greek sentence is made from a random verb stem, a person ending, an optional subject noun, an
''' object noun and an optional dative or genitive phrase. Until the first click the timer
''' alternates prompt text in txtEnglish; a click on the form or on several controls calls StartUp,
''' which sets Answer, stops the timer and asks the first question. From then on, Enter in
''' txtEnglish calls CheckIt, which compares the reply with Answers, advances ProgressBar1 on a
''' match or shows the expected answer, and then asks a new sentence. The word tables are filled in
''' Load, and closing the form shows GreekMainForm again.
''' </summary>
Public Class Trans5

    ''' <summary>
    ''' Counts down by one for each correct answer; 40 matches the forty 10-point steps the progress
    ''' bar takes.
    ''' </summary>
    Dim Num As Integer = 40

    Dim Part1 As String
    Dim Part2 As String
    ''' <summary>
    ''' False until StartUp runs; it gates the click handlers so the quiz starts once, and gates
    ''' Enter so CheckIt cannot run before Answers holds a sentence.
    ''' </summary>
    Dim Answer As Boolean

    ''' <summary>
    ''' Slot 0 of each table stays empty: Verbs and VMeanings use 1 to 8, Nouns and NMeanings use 1
    ''' to 17, and a stem and its meaning share an index.
    ''' </summary>
    Dim Verbs(10) As String
    Dim Nouns(20) As String

    Dim VMeanings(10) As String
    Dim NMeanings(20) As String

    Dim Endings(10) As String

    ''' <summary>
    ''' Expected English for the sentence now in lblGreek, rebuilt by MakeSentence; CheckIt compares
    ''' the reply against it and shows it after a wrong reply.
    ''' </summary>
    Dim Answers As String
    ''' <summary>
    ''' Set only for the ousi ending, so the object step can attach an n to the verb before a
    ''' vowel-initial stem.
    ''' </summary>
    Dim Nu As Boolean

    ''' <summary>
    ''' Greek sentence under construction; it is copied to lblGreek at the end of MakeSentence.
    ''' </summary>
    Dim Questions As String

    ''' <summary>
    ''' Clicking the form background is one of five ways to begin; after the first, Answer is True
    ''' and further clicks do nothing.
    ''' </summary>
    Private Sub Trans5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        If Answer = False Then
            StartUp()
        End If
    End Sub

    ''' <summary>
    ''' Any close, including the one CheckIt performs after the last correct answer, brings
    ''' GreekMainForm back.
    ''' </summary>
    Private Sub Trans5_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        GreekMainForm.Show()
    End Sub

    ''' <summary>
    ''' Only stems are stored, because MakeSentence adds every ending itself; a stem and its gloss
    ''' must stay at the same index.
    ''' </summary>
    Private Sub Trans5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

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

        ' Stems 3, 6, 9, 10, 11, 16 and 17 begin with a vowel; MakeSentence lists exactly those
        ' indices for the n after ousi, uses "an" for 3 and 11, and pluralizes 10 as "men".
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
        ' Answer is True only after StartUp has run.
        If Answer = True And e.KeyValue = Keys.Enter Then
            CheckIt()
        End If
    End Sub

    ''' <summary>
    ''' Matching ignores case and surrounding spaces, but nothing else, so the reply must have the
    ''' exact wording and the final period: "the gods are seeing a man." matches "The gods are
    ''' seeing a man.".
    ''' </summary>
    Private Sub CheckIt()

        If Trim(UCase(txtEnglish.Text)) = UCase(Answers) Then
            Num -= 1
            ProgressBar1.Value = ProgressBar1.Value + 10 'add maximum score / # of questions
            ' Equality only works because forty steps of 10 land exactly on Maximum 400, giving 40
            ' correct answers. If the step or Maximum changes so they no longer divide evenly,
            ' Value would pass Maximum and the ProgressBar would throw.
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()
            End If
        Else
            ' A wrong reply costs nothing on the bar; the expected sentence is shown and then
            ' replaced by a new one.
            MsgBox(Answers)
        End If

        ' Runs after either branch, so each Enter moves on to a fresh sentence and clears
        ' txtEnglish.
        MakeSentence()

    End Sub

    ''' <summary>
    ''' Alternates the two prompt strings on each tick, so the box blinks between them until StartUp
    ''' disables Timer1.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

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
    ''' The check on Answer means only the first handler to fire has any effect; txtEnglish is
    ''' enabled and focused so Enter reaches txtEnglish_KeyDown.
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
    ''' Builds Questions and Answers in parallel in four stages: verb with person ending, optional
    ''' subject noun, accusative object, and optional dative or genitive phrase. The subject stage
    ''' edits the front of Answers, so it depends on the exact pronoun text the ending stage wrote.
    ''' </summary>
    Private Sub MakeSentence()

        Randomize()
        ' Rnd returns at least 0 and below 1, so this yields 1 to 8; for example, Rnd 0.99 gives
        ' 7.92, which truncates to 7 and yields 8.
        Dim PickNum As Integer = Int(Rnd() * 8) + 1   '8 verbs
        Questions = Verbs(PickNum)   'verb
        Answers = VMeanings(PickNum)

        Dim num1 As Integer
        Dim num2 As Integer
        Dim Second As Boolean
        Dim Singular As Boolean
        Dim Plural As Boolean
        Dim Part1 As String

        Randomize()
        ' PickNum is reused here to pick one of the six endings. Later it picks nouns the same
        ' way.
        PickNum = Int(Rnd() * 6) + 1    'ending for verbs
        ' Reset on each call because the field keeps its value from the previous sentence.
        Nu = False

        ' Second, Singular and Plural stay False for first person (cases 1 and 4), so those
        ' sentences never get a subject noun below.
        Select Case PickNum
            Case 1
                Questions = Questions & "w"
                Answers = "I am " & Answers
            Case 2
                Questions = Questions & "eiV"
                Answers = "You are " & Answers
                Second = True
                Singular = True
            Case 3
                Questions = Questions & "ei"
                Answers = "He is " & Answers
                Singular = True
            Case 4
                Questions = Questions & "omen"
                Answers = "We are " & Answers
            Case 5
                Questions = Questions & "ete"
                Answers = "Ye are " & Answers
                Second = True
                Plural = True
            Case 6
                Questions = Questions & "ousi"
                Answers = "They are " & Answers
                Plural = True
                Nu = True
        End Select

        Randomize()
        ' A result of 1 adds a subject noun when the person allows one; 2 leaves the pronoun
        ' sentence as it is.
        num1 = Int(Rnd() * 2) + 1   ' coin flip

        If num1 = 1 And Second = True And Singular = True Then
            ' noun (sing.)
            Randomize()
            PickNum = Int(Rnd() * 17) + 1      'number of nouns
            Questions = Nouns(PickNum) & "e, " & Questions
            ' Drops the Y of "You" and puts the noun in front as an address: "You are seeing"
            ' becomes "god, you are seeing", which is capitalized at the end.
            Answers = NMeanings(PickNum) & ", y" & Answers.Remove(0, 1)
        End If
        If num1 = 1 And Second = True And Plural = True Then
            ' noun (plural)
            Randomize()
            PickNum = Int(Rnd() * 17) + 1   '17 nouns
            Questions = Nouns(PickNum) & "oi, " & Questions
            ' Noun 10 has the plural "men", so its gloss cannot simply take an s.
            If PickNum = 10 Then 'men
                Answers = "Men, y" & Answers.Remove(0, 1)
            Else ' not men
                Answers = NMeanings(PickNum) & "s, y" & Answers.Remove(0, 1)
            End If

        End If
        ' Remove(0, 2) strips "He" but keeps the space, so "He is taking" becomes "The place is
        ' taking"; choosing "The" also puts the article o in front of the Greek.
        If num1 = 1 And Second = False And Singular = True Then
            ' noun (sing.)
            Randomize()
            PickNum = Int(Rnd() * 17) + 1   'number of nouns
            Questions = Nouns(PickNum) & "oV " & Questions
            Randomize()
            num2 = Int(Rnd() * 2) + 1 ' The or a / an
            If num2 = 1 Then
                If PickNum = 3 Or PickNum = 11 Then ' an
                    Part1 = "An " & NMeanings(PickNum)
                Else
                    Part1 = "A " & NMeanings(PickNum)
                End If
            Else
                Part1 = "The " & NMeanings(PickNum)
                Questions = "o " & Questions
            End If
            Answers = Part1 & Answers.Remove(0, 2)
        End If
        ' Remove(0, 4) strips "They" but keeps " are", so "They are writing" becomes "The slaves
        ' are writing"; the oi article is added only with "The".
        If num1 = 1 And Second = False And Plural = True Then
            ' noun (plural)
            Randomize()
            PickNum = Int(Rnd() * 17) + 1     '17 nouns
            Questions = Nouns(PickNum) & "oi " & Questions

            Randomize()
            num2 = Int(Rnd() * 2) + 1 ' The or a / an
            If num2 = 2 Then
                If PickNum = 10 Then 'men
                    Answers = "The men" & Answers.Remove(0, 4)
                Else
                    Answers = "The " & NMeanings(PickNum) & "s" & Answers.Remove(0, 4)
                End If
                Questions = "oi " & Questions
            Else
                If PickNum = 10 Then 'men
                    Answers = "Men" & Answers.Remove(0, 4)
                Else
                    Answers = NMeanings(PickNum) & "s" & Answers.Remove(0, 4)
                End If

            End If
        End If

        ' Number of endings
        Randomize()
        ' An object noun is always added: 1 gives a singular in on with "a" or "an", and 2 gives a
        ' plural in ouV with an s or "men".
        num1 = Int(Rnd() * 2) + 1 ' answer endings = 2!

        If num1 = 1 Then
            ' noun
            Randomize()
            PickNum = Int(Rnd() * 17) + 1   'number of nouns
            ' With ousi, the n joins the verb before the seven vowel-initial stems, so lambanousi
            ' plus aggel gives "lambanousin aggelon"; otherwise a space separates them.
            If Nu = True Then
                If PickNum = 3 Or PickNum = 6 Or PickNum = 9 Or PickNum = 10 Or PickNum = 11 Or PickNum = 16 Or PickNum = 17 Then
                    Questions = Questions & "n " & Nouns(PickNum) & "on"
                Else
                    Questions = Questions & " " & Nouns(PickNum) & "on"
                End If
            Else
                Questions = Questions & " " & Nouns(PickNum) & "on"
            End If

            If PickNum = 3 Or PickNum = 11 Then
                Answers = Answers & " an " & NMeanings(PickNum)
            Else
                Answers = Answers & " a " & NMeanings(PickNum)
            End If
        Else 'Plural version
            Randomize()
            PickNum = Int(Rnd() * 17) + 1
            ' Same n rule as the singular branch, applied with the ouV ending.
            If Nu = True Then
                If PickNum = 3 Or PickNum = 6 Or PickNum = 9 Or PickNum = 10 Or PickNum = 11 Or PickNum = 16 Or PickNum = 17 Then
                    Questions = Questions & "n " & Nouns(PickNum) & "ouV"
                Else
                    Questions = Questions & " " & Nouns(PickNum) & "ouV"
                End If
            Else
                Questions = Questions & " " & Nouns(PickNum) & "ouV"
            End If
            If PickNum = 10 Then
                Answers = Answers & " men"
            Else
                Answers = Answers & " " & NMeanings(PickNum) & "s"
            End If

        End If

        ' Prepositions

        Randomize()
        ' Only 1 and 2 add a phrase; 3 matches no case, so those sentences end after the object.
        num1 = Int(Rnd() * 3) + 1

        Select Case num1
            Case 1 'Dative 
                ' The four forms are: singular without and with the article tw, then plural
                ' without and with toiV; the article forms render as "the" and so skip the a/an
                ' choice.
                num2 = Int(Rnd() * 4) + 1
                Select Case num2
                    Case 1  'Sing
                        PickNum = Int(Rnd() * 17) + 1   'number of nouns
                        Questions = Questions & " " & Nouns(PickNum) & "w"
                        If PickNum = 3 Or PickNum = 11 Then
                            Answers = Answers & " to an " & NMeanings(PickNum)
                        Else
                            Answers = Answers & " to a " & NMeanings(PickNum)
                        End If

                    Case 2  'Plural
                        PickNum = Int(Rnd() * 17) + 1   'number of nouns
                        Questions = Questions & " " & Nouns(PickNum) & "oiV"
                        If PickNum = 10 Then
                            Answers = Answers & " to men"
                        Else
                            Answers = Answers & " to " & NMeanings(PickNum) & "s"
                        End If
                    Case 3
                        PickNum = Int(Rnd() * 17) + 1   'number of nouns
                        Questions = Questions & " tw " & Nouns(PickNum) & "w"
                        Answers = Answers & " to the " & NMeanings(PickNum)
                    Case 4
                        PickNum = Int(Rnd() * 17) + 1   'number of nouns
                        Questions = Questions & " toiV " & Nouns(PickNum) & "oiV"
                        If PickNum = 10 Then
                            Answers = Answers & " to the men"
                        Else
                            Answers = Answers & " to the " & NMeanings(PickNum) & "s"
                        End If

                End Select
            Case 2 ' Genetive
                ' Mirrors the dative forms with ou and wn endings and the articles tou and twn,
                ' rendered with "of".
                num2 = Int(Rnd() * 4) + 1
                Select Case num2
                    Case 1  'Sing
                        PickNum = Int(Rnd() * 17) + 1   'number of nouns
                        Questions = Questions & " " & Nouns(PickNum) & "ou"
                        If PickNum = 3 Or PickNum = 11 Then
                            Answers = Answers & " of an " & NMeanings(PickNum)
                        Else
                            Answers = Answers & " of a " & NMeanings(PickNum)
                        End If

                    Case 2  'Plural
                        PickNum = Int(Rnd() * 17) + 1   'number of nouns
                        Questions = Questions & " " & Nouns(PickNum) & "wn"
                        If PickNum = 10 Then
                            Answers = Answers & " of men"
                        Else
                            Answers = Answers & " of " & NMeanings(PickNum) & "s"
                        End If
                    Case 3
                        PickNum = Int(Rnd() * 17) + 1   'number of nouns
                        Questions = Questions & " tou " & Nouns(PickNum) & "ou"
                        Answers = Answers & " of the " & NMeanings(PickNum)
                    Case 4
                        PickNum = Int(Rnd() * 17) + 1   'number of nouns
                        Questions = Questions & " twn " & Nouns(PickNum) & "wn"
                        If PickNum = 10 Then
                            Answers = Answers & " of the men"
                        Else
                            Answers = Answers & " of the " & NMeanings(PickNum) & "s"
                        End If
                End Select
        End Select

        ' Glosses are lowercase, so this capitalizes a sentence that starts with a noun; CheckIt
        ' ignores case, so this only changes what the MsgBox shows.
        Answers = UCase(Answers.Substring(0, 1)) & Answers.Remove(0, 1)

        ' remove the s and add a V
        If Questions.Substring(Questions.Length - 1) = "s" Then
            Questions = Questions.Remove(Questions.Length - 1, 1) & "V"
        End If

        Questions = Questions & "."
        Answers = Answers & "."

        ' Clearing txtEnglish readies the box for the next reply while lblGreek shows the new
        ' sentence.
        lblGreek.Text = Questions
        txtEnglish.Text = ""

    End Sub

End Class
