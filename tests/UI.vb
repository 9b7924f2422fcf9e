Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper. Runs a test's steps on a UI thread of their own, under the en-US culture that the
''' program sets at its start, and answers there the modal dialogs that the program opens, as a
''' user would: message boxes (their texts are kept in Messages), input boxes, file dialogs and the
''' program's own forms.
''' </summary>
Friend NotInheritable Class UI

    Private Class Answer
        Public Fits As Func(Of Form, Boolean)
        Public Act As Action(Of Form)
    End Class

    Private Shared ReadOnly Answers As New List(Of Answer)
    Private Shared ReadOnly Replies As New Queue(Of String)
    Private Shared ReadOnly Seen As New HashSet(Of Form)
    Private Shared Failure As ExceptionDispatchInfo

    ''' <summary>The texts of the message boxes shown, in order.</summary>
    Public Shared ReadOnly Messages As New List(Of String)

    Public Shared Sub Run(ByVal steps As Action)
        Answers.Clear() : Replies.Clear() : Seen.Clear() : Messages.Clear() : Failure = Nothing
        Dim worker As New Thread(
            Sub()
                Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                AddHandler Application.Idle, AddressOf OnIdle
                Try
                    steps()
                Catch ex As Exception
                    Fail(ex)
                Finally
                    RemoveHandler Application.Idle, AddressOf OnIdle
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        f.Dispose()
                    Next
                End Try
            End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        If Not worker.Join(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("The UI thread did not finish.")
        If Failure IsNot Nothing Then Failure.Throw()
        Assert.True(Answers.Count + Replies.Count = 0, Answers.Count + Replies.Count & " expected dialog(s) never opened.")
    End Sub

    Private Shared Sub Fail(ByVal ex As Exception)
        If TypeOf ex Is TargetInvocationException Then ex = ex.InnerException
        If Failure Is Nothing Then Failure = ExceptionDispatchInfo.Capture(ex)
    End Sub

    Private Shared Sub OnIdle(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the newest window is the one a user can answer.
        Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Visible)
        If f Is Nothing OrElse Seen.Contains(f) Then Return
        If f.GetType().Name = "MessageBoxForm" Then
            Seen.Add(f)
            Messages.Add(CStr(Field(f, "msgbox_text")))
            ' A box that asks takes the next reply; any other box gets its first button.
            Dim buttons As Button() = CType(Field(f, "buttons"), Button()).Where(Function(b) b IsNot Nothing).ToArray()
            Dim reply As String = If(buttons.Length > 1 AndAlso Replies.Count > 0, Replies.Dequeue(), buttons(0).Text.Replace("&", ""))
            Dim chosen As Button = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = reply)
            If chosen Is Nothing Then
                Fail(New InvalidOperationException("No button " & reply & " among " & String.Join(",", buttons.Select(Function(b) b.Text)) & " on: " & Messages.Last()))
                chosen = buttons(0)
            End If
            chosen.PerformClick()
            Return
        End If
        ' The first answer waiting for a window of this kind takes it.
        Dim answer As Answer = Answers.FirstOrDefault(Function(a) a.Fits(f))
        If answer Is Nothing AndAlso Not f.Modal Then Return
        Seen.Add(f)
        Try
            If answer Is Nothing Then Throw New InvalidOperationException("Unexpected window: " & f.Text)
            Answers.Remove(answer)
            answer.Act(f)
        Catch ex As Exception
            Fail(ex)
            f.Close()
        End Try
    End Sub

    ''' <summary>Answers the next message boxes with these buttons; a box left without one gets its first button.</summary>
    Public Shared Sub Reply(ByVal ParamArray buttons As String())
        For Each b As String In buttons
            Replies.Enqueue(b)
        Next
    End Sub

    ''' <summary>Hands the next window of type T, when it opens, to act.</summary>
    Public Shared Sub Expect(Of T As Form)(ByVal act As Action(Of T))
        Answers.Add(New Answer With {.Fits = Function(f) TypeOf f Is T, .Act = Sub(f) act(CType(f, T))})
    End Sub

    ''' <summary>Types text into the next input box and presses OK; Nothing presses Cancel.</summary>
    Public Shared Sub Type(ByVal text As String)
        Answers.Add(New Answer With {
            .Fits = Function(f) f.GetType() Is GetType(Form) AndAlso f.Controls.OfType(Of TextBox)().Any(),
            .Act = Sub(f)
                       f.Controls.OfType(Of TextBox)().Single().Text = text
                       f.Controls.OfType(Of Button)().First(Function(b) b.Text = If(text Is Nothing, "Cancel", "OK")).PerformClick()
                   End Sub})
    End Sub

    ''' <summary>Enters path in the next file dialog and presses Open or Save; Nothing presses Cancel.</summary>
    Public Shared Sub Pick(ByVal path As String)
        Answers.Add(New Answer With {
            .Fits = Function(f) f.GetType().Name = "DialogForm",
            .Act = Sub(f)
                       Dim dialog As Object = Field(f, "owner")
                       If path Is Nothing Then
                           CType(Field(dialog, "cancelButton"), Button).PerformClick()
                       Else
                           CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = path
                           CType(Field(dialog, "openSaveButton"), Button).PerformClick()
                       End If
                   End Sub})
    End Sub

    ''' <summary>Clicks a control as the user does: its Click event reaches the form's handler.</summary>
    Public Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Types the characters into the box, each passing the box's key filter first.</summary>
    Public Shared Sub Typed(ByVal box As TextBox, ByVal keys As String)
        For Each ch As Char In keys
            Dim e As New KeyPressEventArgs(ch)
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {e})
            If Not e.Handled Then box.Text = If(ch = ControlChars.Back, box.Text.Substring(0, Math.Max(0, box.Text.Length - 1)), box.Text & ch)
        Next
    End Sub

    ''' <summary>The main window, shown and loaded as at the start.</summary>
    Public Shared Function MainWindow() As frmDateWhiz
        Dim w As New frmDateWhiz
        w.Show()
        Return w
    End Function

    ''' <summary>Writes a file of these lines into a new folder and gives its path.</summary>
    Public Shared Function ListFile(ByVal ParamArray lines As String()) As String
        Dim path As String = IO.Path.Combine(NewFolder(), "list.txt")
        IO.File.WriteAllText(path, String.Join(vbCrLf, lines))
        Return path
    End Function

    Public Shared Function NewFolder() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "datewhiz-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(path)
        Return path
    End Function

    Public Shared Function Field(ByVal target As Object, ByVal name As String) As Object
        Dim t As System.Type = target.GetType()
        Do
            Dim fi As FieldInfo = t.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            If fi IsNot Nothing Then Return fi.GetValue(target)
            t = t.BaseType
        Loop While t IsNot Nothing
        Throw New MissingFieldException(name)
    End Function

End Class
