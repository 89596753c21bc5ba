''' <summary>
''' Runs UI work on one thread of its own with a message loop, as a desktop program has.
''' </summary>
Public Module UiThread

    Private m_invoker As Control

    Public Sub Run(ByVal action As Action)
        If m_invoker Is Nothing Then
            Dim ready As New Threading.ManualResetEvent(False)
            Dim thread As New Threading.Thread(
                Sub()
                    m_invoker = New Control()
                    m_invoker.CreateControl()
                    Dim handle As IntPtr = m_invoker.Handle
                    ready.Set()
                    Application.Run()
                End Sub)
            thread.SetApartmentState(Threading.ApartmentState.STA)
            thread.IsBackground = True
            thread.Start()
            ready.WaitOne()
        End If
        Dim failure As Exception = Nothing
        m_invoker.Invoke(New MethodInvoker(
            Sub()
                m_unanswered.Clear()
                Dim guard As New Timer With {.Interval = 1000}
                AddHandler guard.Tick, AddressOf CloseForgottenDialogs
                guard.Start()
                Try
                    action()
                Catch ex As Exception
                    failure = ex
                Finally
                    guard.Dispose()
                End Try
            End Sub))
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Assert.Empty(m_unanswered)
    End Sub

    Private ReadOnly m_unanswered As New List(Of String)
    Private ReadOnly m_since As New Dictionary(Of Form, DateTime)

    ''' <summary>
    ''' A modal dialog that no answer takes within 15 seconds is closed and kept as unanswered, so
    ''' that an unexpected message fails the test instead of stopping it.
    ''' </summary>
    Private Sub CloseForgottenDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
            If Not m_since.ContainsKey(dialog) Then m_since(dialog) = DateTime.Now
            If DateTime.Now - m_since(dialog) > TimeSpan.FromSeconds(15) Then
                m_unanswered.Add(Dialogs.MessageText(dialog))
                dialog.DialogResult = DialogResult.Cancel
                dialog.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lets the message loop run until the condition holds or the time is up.
    ''' </summary>
    Public Function PumpUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until condition() OrElse DateTime.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

End Module

''' <summary>
''' Answers the program's modal dialogs (message boxes, file, print and folder dialogs), one answer
''' a dialog in the order given, and keeps what each answered dialog said.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private ReadOnly m_timer As New Timer With {.Interval = 150}
    Private ReadOnly m_answers As New Queue(Of Func(Of Form, Boolean))
    Private ReadOnly m_answered As New HashSet(Of Form)
    Public ReadOnly Said As New List(Of String)

    Public Sub New(ByVal ParamArray answers As Func(Of Form, Boolean)())
        For Each answer In answers
            m_answers.Enqueue(answer)
        Next
        AddHandler m_timer.Tick, AddressOf AnswerNext
        m_timer.Start()
    End Sub

    Public ReadOnly Property Pending As Integer
        Get
            Return m_answers.Count
        End Get
    End Property

    Private Sub AnswerNext(ByVal sender As Object, ByVal e As EventArgs)
        If m_answers.Count = 0 Then Return
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not m_answered.Contains(f))
        If dialog Is Nothing Then Return
        Dim text As String = MessageText(dialog)
        If m_answers.Peek()(dialog) Then
            m_answers.Dequeue()
            m_answered.Add(dialog)
            Said.Add(text)
        End If
    End Sub

    Public Shared Function MessageText(ByVal dialog As Form) As String
        Dim field As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(field Is Nothing, dialog.Text, CStr(field.GetValue(dialog)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_timer.Stop()
        m_timer.Dispose()
    End Sub

End Class

''' <summary>
''' The usual answers to a dialog.
''' </summary>
Public Module Answer

    ''' <summary>
    ''' Clicks the dialog's button with this text (Yes, No, OK, Save, Open, ...).
    ''' </summary>
    Public Function Press(ByVal buttonText As String) As Func(Of Form, Boolean)
        Return Function(dialog)
                   Dim button As Button = AllControls(dialog).OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = buttonText)
                   If button Is Nothing Then Return False
                   ' Clicked once the answering tick has returned, so that a dialog which the click
                   ' opens is answered in its turn.
                   dialog.BeginInvoke(New MethodInvoker(AddressOf button.PerformClick))
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' Types the path into a file dialog and presses its Save or Open button.
    ''' </summary>
    Public Function ChooseFile(ByVal fileName As String, ByVal buttonText As String) As Func(Of Form, Boolean)
        Return Function(dialog)
                   Dim nameBox = AllControls(dialog).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   If nameBox Is Nothing Then Return False
                   nameBox.Text = fileName
                   Return Press(buttonText)(dialog)
               End Function
    End Function

    ''' <summary>
    ''' Does something to the dialog of this type, then presses the button.
    ''' </summary>
    Public Function Handle(Of T As Form)(ByVal action As Action(Of T), Optional ByVal buttonText As String = "OK") As Func(Of Form, Boolean)
        Return Function(dialog)
                   If TypeOf dialog IsNot T Then Return False
                   action(CType(dialog, T))
                   Return buttonText = "" OrElse Press(buttonText)(dialog)
               End Function
    End Function

    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

End Module

''' <summary>
''' The options page as its users reach it: the host stand-in over a fresh copy of the sample
''' mailbox, with fresh settings and no rules file.
''' </summary>
Public Class PageSession
    Implements IDisposable

    Public ReadOnly Store As String
    Public Host As ElnetoHost.HostWindow

    Public Sub New()
        Store = Path.Combine(Path.GetTempPath(), "store" & Guid.NewGuid().ToString("N"), "Mailbox")
        CopyFolder(Path.Combine(ProgramFolder, "..", "stubs", "Outlook", "SampleMailbox"), Store)
        Environment.SetEnvironmentVariable("OUTLOOK_STORE", Store)
        ResetOptions()
        GlobalShared.MyDeleteFile(CRules.FetchRulesLocation())
    End Sub

    ''' <summary>
    ''' Opens the host window with the page (again).
    ''' </summary>
    Public Sub Open()
        If Host IsNot Nothing Then Host.Close()
        Host = New ElnetoHost.HostWindow("UC1_NET.UC1")
        Host.Show()
        PumpUntil(Function() Page.Created, 5)
        Application.DoEvents()
    End Sub

    Public ReadOnly Property Page As UserControl
        Get
            Return CType(Host.Page, UserControl)
        End Get
    End Property

    ''' <summary>
    ''' A control of the page or of any open form, by name.
    ''' </summary>
    Public Function Find(Of T As Control)(ByVal name As String, Optional ByVal owner As Control = Nothing) As T
        Return CType(If(owner, Page).Controls.Find(name, True).First(), T)
    End Function

    ''' <summary>
    ''' The open form of this type.
    ''' </summary>
    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>
    ''' Clicks a control as the user does, on whatever tab it sits.
    ''' </summary>
    Public Shared Sub Click(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Clicks a print button and its Cancel button as soon as the run lets the message loop in.
    ''' </summary>
    Public Shared Sub ClickThenCancel(ByVal printButton As Control, ByVal cancelButton As Control)
        Using cancel As New Timer With {.Interval = 1}
            AddHandler cancel.Tick, Sub()
                                        cancel.Stop()
                                        Click(cancelButton)
                                    End Sub
            cancel.Start()
            Click(printButton)
        End Using
    End Sub

    Public Shared Sub Hover(ByVal target As Control)
        GetType(Control).GetMethod("OnMouseMove", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {New MouseEventArgs(MouseButtons.None, 0, 2, 2, 0)})
    End Sub

    ''' <summary>
    ''' A member of an object that its type does not show to others (a form's component, field).
    ''' </summary>
    Public Shared Function Member(ByVal owner As Object, ByVal name As String) As Object
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim prop As PropertyInfo = owner.GetType().GetProperty(name, flags)
        If prop IsNot Nothing Then Return prop.GetValue(owner, Nothing)
        Return owner.GetType().GetField(name, flags).GetValue(owner)
    End Function

    Public Function Rules() As CRules
        Dim loaded As New CRules
        Assert.True(loaded.Load(""))
        Return loaded
    End Function

    Private Shared Sub CopyFolder(ByVal source As String, ByVal target As String)
        Directory.CreateDirectory(target)
        For Each fileName In Directory.GetFiles(source)
            File.Copy(fileName, Path.Combine(target, Path.GetFileName(fileName)))
        Next
        For Each folder In Directory.GetDirectories(source)
            CopyFolder(folder, Path.Combine(target, Path.GetFileName(folder)))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each window As Form In Application.OpenForms.Cast(Of Form)().ToList()
            window.Dispose()
        Next
    End Sub

End Class
