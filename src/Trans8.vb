''' <summary>
''' Runs a drill that builds a random transliterated Greek sentence from the verb, noun and name
''' tables and asks the user to translate it into English. Until the drill starts, Timer1 alternates
''' the prompt text in txtEnglish, and a click on the form or most of its controls calls StartUp,
''' which sets Answer, stops the timer and shows the first sentence. MakeSentence writes the Greek
''' to Questions and lblGreek and the expected English to Answers. On Enter, CheckIt compares the
''' typed reply with Answers and then calls MakeSentence again. Correct replies advance
''' ProgressBar1, and reaching its maximum returns to GreekMainForm.
''' </summary>
Public Class Trans8

    Private Sub Trans8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ' Clicks only matter before the drill starts, because afterwards Answer is True and
        ' StartUp is skipped.
        If Not Answer Then StartUp()
    End Sub

    Private Sub Trans8_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the form by any route, including Me.Close in CheckIt, brings GreekMainForm back.
        GreekMainForm.Show()
    End Sub

    Private Sub Trans8_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Each Greek table is filled from index 1, and its English meaning sits at the same index
        ' in the matching meanings array. MakeSentence's random ranges rely on these counts: 8
        ' names, 16 verb stems and 17 noun stems, whose endings MakeSentence appends.
        Names(1) = "Abraam"
        Names(2) = "Dauid"
        Names(3) = "Iakwb"
        Names(4) = "IhsouV"
        Names(5) = "IwannhV"
        Names(6) = "MwshV"
        Names(7) = "PauloV"
        Names(8) = "PetroV"


        NaMeanings(1) = "Abraham"
        NaMeanings(2) = "David"
        NaMeanings(3) = "Jacob"
        NaMeanings(4) = "Jesus"
        NaMeanings(5) = "John"
        NaMeanings(6) = "Moses"
        NaMeanings(7) = "Paul"
        NaMeanings(8) = "Peter"


        Verbs(1) = "ag"
        Verbs(2) = "ball"
        Verbs(3) = "baptiz"
        Verbs(4) = "egeir"
        Verbs(5) = "krin"
        Verbs(6) = "men"
        Verbs(7) = "pemp"
        Verbs(8) = "fer"
        Verbs(9) = "blep"
        Verbs(10) = "ginwsk"
        Verbs(11) = "graf"
        Verbs(12) = "didask"
        Verbs(13) = "ec"
        Verbs(14) = "lamban"
        Verbs(15) = "leg"
        Verbs(16) = "lu"

        VMeanings(1) = "leading"
        VMeanings(2) = "throwing"
        VMeanings(3) = "baptising"
        VMeanings(4) = "raising"
        VMeanings(5) = "judging"
        VMeanings(6) = "remaining"
        VMeanings(7) = "sending"
        VMeanings(8) = "bearing"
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
        Nouns(10) = "aggel"
        Nouns(11) = "qe"
        Nouns(12) = "kosm"
        Nouns(13) = "kuri"
        Nouns(14) = "liq"
        Nouns(15) = "ouran"
        Nouns(16) = "top"
        Nouns(17) = "crist"


        NMeanings(1) = "brother"
        NMeanings(2) = "man"
        NMeanings(3) = "apostle"
        NMeanings(4) = "slave"
        NMeanings(5) = "death"
        NMeanings(6) = "word"
        NMeanings(7) = "law"
        NMeanings(8) = "house"
        NMeanings(9) = "son"
        NMeanings(10) = "angel"
        NMeanings(11) = "god"
        NMeanings(12) = "world"
        NMeanings(13) = "lord"
        NMeanings(14) = "stone"
        NMeanings(15) = "heaven"
        NMeanings(16) = "place"
        NMeanings(17) = "christ"

    End Sub


    Private Sub txtEnglish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnglish.Click
        If Not Answer Then StartUp()
    End Sub

    Private Sub txtEnglish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnglish.KeyDown
        ' Enter is only acted on once StartUp has set Answer, so keypresses before the drill
        ' starts are ignored.
        If Answer And e.KeyValue = Keys.Enter Then CheckIt()
    End Sub

    Private Sub CheckIt()

        ' Only the typed text is trimmed, and the match ignores case but needs the closing period.
        ' For example, "peter is leading a stone." matches Answers "Peter is leading a stone.".
        If Trim(UCase(txtEnglish.Text)) = UCase(Answers) Then
            Num = Num - 1
            ' Each correct reply adds 10, and the drill ends only when the value lands exactly on
            ' Maximum.
            ProgressBar1.Value += 10
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                MsgBox("Great work!")
                GreekMainForm.Show()
                Me.Close()
            End If
        Else
            ' A wrong reply shows the expected sentence and moves on to a new one without adding
            ' progress.
            MsgBox(Answers)
        End If
        MakeSentence()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Swapping the two texts on every tick makes the box alternate between prompt and
        ' instructions until StartUp disables the timer.
        If txtEnglish.Text = "(Click to Begin)" Then
            txtEnglish.Text = "Instructions: Translate into English"
        Else
            txtEnglish.Text = "(Click to Begin)"
        End If
    End Sub

    Private Sub lblGreek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGreek.Click
        If Not Answer Then StartUp()
    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click
        If Not Answer Then StartUp()
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        If Not Answer Then StartUp()
    End Sub

    Private Sub StartUp()
        If Not Answer Then
            Answer = True : Timer1.Enabled = False : txtEnglish.Enabled = True
            MakeSentence()
            txtEnglish.Focus()
        End If
    End Sub
    Dim Num As Integer = 40
    ''' <summary>
    ''' False until StartUp runs; it gates the click handlers and the Enter key.
    ''' </summary>
    Dim Answer As Boolean
    Dim Verbs(20) As String
    Dim Nouns(20) As String
    Dim Names(10) As String
    Dim NaMeanings(10) As String
    Dim VMeanings(20) As String
    Dim NMeanings(20) As String
    Dim Endings(10) As String
    Private Sub MakeSentence()
        Dim Place As Integer
        Dim Option1 As Integer
        Dim Option2 As Integer
        Dim Option3 As Integer
        Dim Second As Boolean
        Dim Article As Integer
        Dim Singular As Boolean
        Dim Plural As Boolean
        ' Rnd() lies in [0,1), so Int(Rnd() * 16) + 1 gives 1 to 16, matching the filled verb
        ' entries. Answers starts as the English participle, e.g. "leading".
        Randomize() : Place = Int(Rnd() * 16) + 1 : Questions = Verbs(Place) : Answers = VMeanings(Place)
        Randomize() : Option1 = Int(Rnd() * 6) + 1
        Option1 = 3
        ' Each case adds a Greek personal ending to the stem, prefixes the English subject and
        ' records person and number in Second, Singular and Plural for the subject blocks below.
        ' With Option1 3 and stem "ag", Questions becomes "agei" and Answers becomes "He is
        ' leading".
        Select Case Option1
            Case 1 : Questions += "w" : Answers = "I am " & Answers
            Case 2 : Questions += "eiV" : Answers = "You are " & Answers : Second = True : Singular = True
            Case 3 : Questions += "ei" : Answers = "He is " & Answers : Singular = True
            Case 4 : Questions += "omen" : Answers = "We are " & Answers
            Case 5 : Questions += "ete" : Answers = "Ye are " & Answers : Second = True : Plural = True
            Case 6 : Questions += "ousi" : Answers = "They are " & Answers : Plural = True
        End Select
        Randomize() : Option2 = Int(Rnd() * 2) + 1 : Option2 = 1

        ' A second-person subject gets an addressed noun placed before the verb, using the stem
        ' plus "e" or "oi". Answers.Remove(0, 1) drops the capital Y, so "You are seeing" becomes
        ' e.g. "brother, you are seeing".
        If Option2 = 1 And Second And Singular Then
            Randomize() : Place = Int(Rnd() * 9) + 1
            Questions = Nouns(Place) & "e" & ", " & Questions
            Answers = NMeanings(Place) & ", y" & Answers.Remove(0, 1)
        End If
        If Option2 = 1 And Second And Plural Then
            Randomize() : Place = Int(Rnd() * 17) + 1
            Questions = Nouns(Place) & "oi" & ", " & Questions
            ' Place 2 ("man") takes the irregular plural "Men" instead of an added "s".
            If Place = 2 Then Answers = "Men" & ", y" & Answers.Remove(0, 1) Else Answers = NMeanings(Place) & "s, y" & Answers.Remove(0, 1)
        End If

        ' A third-person singular subject becomes a name before the verb, e.g. "PetroV agei".
        If Option2 = 1 And Second = False And Singular Then
            Randomize() : Place = Int(Rnd() * 8) + 1
            Questions = Names(Place) & " " & Questions
            Randomize()
        End If
        ' Remove(0, 2) strips "He", so "He is leading" with Place 8 becomes "Peter is leading".
        Answers = NaMeanings(Place) & Answers.Remove(0, 2)

        ' A third-person plural subject is a noun with the "oi" ending, and Remove(0, 4) strips
        ' "They" from "They are ...". When Article is 2, the Greek gains a leading "oi" and the
        ' English gains "The".
        If Option2 = 1 And Second = False And Plural Then
            Randomize() : Place = Int(Rnd() * 9) + 1
            Questions = Nouns(Place) & "oi " & Questions
            Randomize() : Article = Int(Rnd() * 2) + 1
            If Article = 2 Then
                If Place = 2 Then
                    Answers = "The men" & Answers.Remove(0, 4)
                Else
                    Answers = "The " & NMeanings(Place) & "s" & Answers.Remove(0, 4)
                End If
                Questions = "oi " & Questions
            Else
                Answers = NMeanings(Place) & "s" & Answers.Remove(0, 4)
            End If

        End If

        Randomize() : Option3 = Int(Rnd() * 2) + 1
        ' This picks a singular ("on") or plural ("ous") object and reuses Singular and Plural to
        ' mean the object's number.
        If Option3 = 1 Then Singular = True : Plural = False Else Singular = False : Plural = True

        If Singular Then
            Randomize()
            Place = Int(Rnd() * 17) + 1
            Questions &= " " & Nouns(Place) & "on"
            ' Apostle (3) and angel (10) begin with a vowel, so they take "an".
            If Place = 3 Or Place = 10 Then
                Answers &= " an " & NMeanings(Place)
            Else
                Answers &= " a " & NMeanings(Place)
            End If
        End If

        If Plural Then
            Randomize()
            Place = Int(Rnd() * 17) + 1
            Questions &= " " & Nouns(Place) & "ous"
            ' A plural object is the stem plus "ous". Place 2 uses the irregular "men", and every
            ' other noun adds "s".
            If Place = 2 Then Answers &= " men" Else Answers &= " " & NMeanings(Place) & "s"
        End If

        ' Capitalizes the first letter, which a lowercase noun subject needs, e.g. "brothers are
        ' leading" becomes "Brothers are leading".
        Answers = UCase(Answers.Substring(0, 1)) & Answers.Remove(0, 1)
        ' A trailing "s" becomes "V", the same final letter the Names entries use, so a plural
        ' object "logous" is shown as "logouV".
        If Questions.Substring(Questions.Length - 1) = "s" Then Questions = Questions.Remove(Questions.Length - 1, 1) & "V"
        Questions &= "." : Answers &= "."
        lblGreek.Text = Questions : txtEnglish.Text = ""


    End Sub
    ''' <summary>
    ''' Questions and Answers hold the current sentence; MakeSentence rebuilds both and CheckIt
    ''' reads Answers.
    ''' </summary>
    Dim Answers, Questions As String

End Class
