Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs the program's forms in a test as the program itself joins them, through My.Forms.
Module Ui
    Public ReadOnly Property Forms As proofreader1.My.MyProject.MyForms
        Get
            Return proofreader1.My.MyProject.Forms
        End Get
    End Property

    ' Each test runs on a user interface thread of its own, in a fresh working directory, and starts
    ' with no list read, as the program does.
    Sub Run(test As Action)
        proofreader1.GlobalVariables.myDictionary = Nothing
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim thread As New Thread(Sub()
                                     Try
                                         test()
                                     Catch ex As Exception
                                         failure = ExceptionDispatchInfo.Capture(ex)
                                     End Try
                                     For Each form In Application.OpenForms.Cast(Of Form).ToList()
                                         form.Dispose()
                                     Next
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        failure?.Throw()
    End Sub

    ' Lets the window manager and the forms act until the condition holds, for five seconds at most.
    Function Until(condition As Func(Of Boolean)) As Boolean
        Dim deadline = DateTime.Now.AddSeconds(5)
        Do Until condition()
            If DateTime.Now > deadline Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    ' Lets the window manager make the form active, and waits until it stays so, as a user sees it.
    Function Active(form As Form) As Boolean
        Dim steady = 0
        Return Until(Function()
                         steady = If(Form.ActiveForm Is form, steady + 1, 0)
                         Return steady > 20
                     End Function)
    End Function

    ' Whether the user has agreed to the Terms and Conditions, as the program stores it.
    Sub Agreed(value As Boolean)
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\kalimera", False)
        If value Then Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\kalimera", "kalimera", "microsoft default")
    End Sub

    ' The main window as the start shows it, behind the expiry check: the test answers no when the
    ' check's Application.Exit asks the window to close.
    Function MainWindow() As proofreader1.Form1
        Dim window = Forms.Form1
        AddHandler window.FormClosing, Sub(sender, e) e.Cancel = e.CloseReason = CloseReason.ApplicationExitCall
        window.Show()
        Assert.True(Active(window))
        Return window
    End Function

    ' Clicks the button and returns the texts of the message boxes that the click shows, each one
    ' answered with OK once the window manager has made it active, as a user would.
    Function Click(button As Button) As List(Of String)
        Dim texts As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim steady = 0, waited = 0
        Dim timer As New Windows.Forms.Timer With {.Interval = 20}
        AddHandler timer.Tick,
            Sub()
                Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso Not answered.Contains(f))
                steady = If(box IsNot Nothing AndAlso Form.ActiveForm Is box, steady + 1, 0)
                waited = If(box Is Nothing, 0, waited + 1)
                ' Five seconds at most, so that a box the window manager never activates ends the test.
                If box Is Nothing OrElse (steady < 10 AndAlso waited < 250) Then Return
                answered.Add(box)
                steady = 0
                waited = 0
                texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                box.AcceptButton.PerformClick()
            End Sub
        timer.Start()
        button.PerformClick()
        timer.Dispose()
        Return texts
    End Function
End Module
