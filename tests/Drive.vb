<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives a form the way a user does: raises the controls' own Click and KeyDown events, and
''' closes the message boxes that the drill opens, keeping their text. Forms come from the
''' program's default instances (My.Forms), as the menu opens them.
''' </summary>
Module Drive
    Private ReadOnly Hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    Function Menu() As Form
        Return WindowsApplication1.My.Forms.GreekMainForm
    End Function

    Function Drill(ByVal name As String) As Form
        Dim forms = WindowsApplication1.My.Forms
        Return CType(forms.GetType().GetProperty(name).GetValue(forms), Form)
    End Function

    Sub Click(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", Hidden).Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Shows the drill and clicks its Greek label, which starts it.</summary>
    Function Start(ByVal name As String) As Form
        Dim form = Drill(name)
        form.Show()
        Click(form.Controls("lblGreek"))
        Return form
    End Function

    Function Greek(ByVal form As Form) As String
        Return form.Controls("lblGreek").Text
    End Function

    Function Bar(ByVal form As Form) As Integer
        Return CType(form.Controls("ProgressBar1"), ProgressBar).Value
    End Function

    ''' <summary>The English that a Translation drill built for the sentence on its label.</summary>
    Function Expected(ByVal form As Form) As String
        Return CStr(form.GetType().GetField("Answers", Hidden).GetValue(form))
    End Function

    ''' <summary>Types the text, presses Enter and returns the text of each message box shown.</summary>
    Function Answer(ByVal form As Form, ByVal text As String) As List(Of String)
        Dim shown As New List(Of String)
        Using closer As New Timer With {.Interval = 20}
            AddHandler closer.Tick,
                Sub()
                    For Each open In Application.OpenForms.Cast(Of Form)().ToList()
                        If open.GetType().Name = "MessageBoxForm" Then
                            shown.Add(CStr(open.GetType().GetField("msgbox_text", Hidden).GetValue(open)))
                            open.Close()
                        End If
                    Next
                End Sub
            closer.Start()
            Dim box = form.Controls("txtEnglish")
            box.Text = text
            GetType(Control).GetMethod("OnKeyDown", Hidden).Invoke(box, New Object() {New KeyEventArgs(Keys.Enter)})
        End Using
        Return shown
    End Function

    ''' <summary>Reads "greek=english|greek=english" into a table.</summary>
    Function Table(ByVal pairs As String) As Dictionary(Of String, String)
        Return pairs.Split("|"c).Select(Function(p) p.Split("="c)).ToDictionary(Function(p) p(0), Function(p) p(1))
    End Function
End Module
