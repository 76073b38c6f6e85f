Imports System.Reflection
Imports System.Threading

' driver.exe (a copy of tests.exe) <scenario> <program.exe> [arguments]: runs the program from its
' own start in this process while the scenario (a Shared Sub of a test class, named
' "Class.Method") works its forms from another thread, with the program's own config file. What
' the scenario sees goes into the file named by TEST_LOG.
Module Driver
    <STAThread>
    Sub Main(args As String())
        Dim parts = args(0).Split("."c)
        Dim scenario = GetType(Driver).Assembly.GetType("tests." & parts(0)).GetMethod(parts(1))
        Dim t As New Thread(Sub()
                                Try
                                    scenario.Invoke(Nothing, Nothing)
                                    Log("done")
                                Catch ex As Exception
                                    Log("FAIL: " & If(ex.InnerException, ex).ToString())
                                End Try
                                Environment.Exit(0)
                            End Sub)
        t.IsBackground = True
        t.Start()
        If File.Exists(args(1) & ".config") Then File.Copy(args(1) & ".config", GetType(Driver).Assembly.Location & ".config", True)
        Dim program = Assembly.LoadFrom(args(1))
        Try
            program.EntryPoint.Invoke(Nothing, If(program.EntryPoint.GetParameters().Length = 0, Nothing, New Object() {args.Skip(2).ToArray()}))
        Catch ex As TargetInvocationException
            Log("program failed: " & ex.InnerException.ToString())
            Environment.Exit(1)
        End Try
        Log("program ended")
        t.Join(TimeSpan.FromSeconds(30))
    End Sub

    Public Sub Log(text As String)
        SyncLock GetType(Driver)
            File.AppendAllText(Environment.GetEnvironmentVariable("TEST_LOG"), text & vbLf)
        End SyncLock
    End Sub

    ' The open form named so (a form's Name, or a message box: "MessageBox"), waited for, once
    ' its Load has had time to end (unless settle is False).
    Public Function WaitForm(name As String, Optional seconds As Integer = 30, Optional settle As Boolean = True) As Form
        Dim until = Date.Now.AddSeconds(seconds)
        Do
            Try
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    If f.Visible AndAlso (f.Name = name OrElse f.GetType().Name = name & "Form") Then
                        If settle Then Thread.Sleep(500)
                        Return f
                    End If
                Next
            Catch ex As InvalidOperationException
            End Try
            If Date.Now > until Then Throw New TimeoutException("no window " & name)
            Thread.Sleep(100)
        Loop
    End Function

    ' A member of a form that late binding cannot reach (the designers' Friend controls).
    Public Function Ctl(owner As Object, name As String) As Object
        Dim flags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.FlattenHierarchy
        Dim prop = owner.GetType().GetProperty(name, flags)
        If prop IsNot Nothing Then Return prop.GetValue(owner)
        Return owner.GetType().GetField(name, flags).GetValue(owner)
    End Function

    ' Clicks a control from the scenario's thread without waiting for what the click shows.
    Public Sub Click(owner As Object, name As String)
        Dim c As Object = Ctl(owner, name)
        CType(owner, Control).BeginInvoke(New Action(Sub() c.PerformClick()))
    End Sub

    ' Runs the action on the form's thread and returns what it gives.
    Public Function OnUi(Of T)(f As Control, action As Func(Of T)) As T
        Return CType(f.Invoke(action), T)
    End Function

    Public Sub OnUi(f As Control, action As Action)
        f.Invoke(action)
    End Sub

    ' Answers the next message box with the button of that result and returns its text, once the
    ' program's code after the box has run.
    Public Function Answer(Optional result As DialogResult = DialogResult.OK) As String
        Dim box = WaitForm("MessageBox")
        Dim host = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot box)
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim text = CStr(box.GetType().GetField("msgbox_text", flags).GetValue(box))
        Dim click = box.GetType().GetMethods(flags).First(Function(m) String.Equals(m.Name, result.ToString() & "Click", StringComparison.OrdinalIgnoreCase))
        OnUi(box, Sub() click.Invoke(box, {box, EventArgs.Empty}))
        Log("msgbox: " & text)
        AfterModal(box)
        ' Left to the finalizer, an answered message box makes Mono fail later (GDI+).
        If host IsNot Nothing AndAlso Not host.IsDisposed Then OnUi(host, Sub() box.Dispose())
        Return text
    End Function

    ' Accepts the open file or folder dialog with that path (a folder dialog's SelectedPath is set
    ' before it opens), and returns once the program's code after the dialog has run.
    Public Sub Choose(dialog As CommonDialog, Optional file As String = Nothing)
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim form As Form = Nothing
        WaitFor(Function()
                    form = CType(GetType(CommonDialog).GetField("form", flags).GetValue(dialog), Form)
                    Return form IsNot Nothing AndAlso form.Visible
                End Function, "no dialog")
        Thread.Sleep(300)
        If TypeOf dialog Is FileDialog Then
            OnUi(form, Sub()
                           CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = file
                           CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
                       End Sub)
        Else
            OnUi(form, Sub() CType(GetType(FolderBrowserDialog).GetField("okButton", flags).GetValue(dialog), Button).PerformClick())
        End If
        AfterModal(form)
        Log("chose: " & file)
    End Sub

    ' Under Mono a closed modal window's loop ends only at one of its next messages, and the code
    ' after its ShowDialog runs then: calls are sent to the program's thread until one runs once
    ' ShowDialog has returned (the window's handle is gone by then, so they go to an open form).
    ' A scenario calls it too before it opens a window of the program again.
    Public Sub AfterModal(window As Form)
        WaitFor(Function()
                    Try
                        Dim target = Application.OpenForms.Cast(Of Form).First(Function(f) f.IsHandleCreated)
                        Return Not OnUi(Of Boolean)(target, Function() window.Modal)
                    Catch ex As InvalidOperationException
                        Return False
                    End Try
                End Function, "the code after the window did not run")
    End Sub

    ' Types into a NumericUpDown as a user does: into its text box, not through its Value.
    Public Sub Type(box As Control, text As String)
        box.Controls.OfType(Of TextBox)().First().Text = text
    End Sub

    Public Sub WaitFor(condition As Func(Of Boolean), what As String, Optional seconds As Integer = 30)
        Dim until = Date.Now.AddSeconds(seconds)
        Do
            ' As in WaitForm: a condition that reads Application.OpenForms throws when the UI
            ' thread opens or closes a window meanwhile, and is read again on the next turn.
            Try
                If condition() Then Return
            Catch ex As InvalidOperationException
            End Try
            If Date.Now > until Then Throw New TimeoutException(what)
            Thread.Sleep(100)
        Loop
    End Sub
End Module
