' The start, the Terms and Conditions and Exit.
Public Class StartTests
    ''' <summary>
    ''' The list lives at this fixed absolute path rather than in the per-test working directory, so
    ''' every test that depends on its content writes or checks the file itself.
    ''' </summary>
    Private Const DictionaryFile As String = "C:\SMILE_Lib\correctionDictionary.txt"

    ''' <summary>
    ''' A Terms form that is open but hidden does not count, so the check matches what a user would
    ''' see.
    ''' </summary>
    Private Shared Function TermsShown() As Boolean
        Return Application.OpenForms.OfType(Of proofreader1.TermsNConditions).Any(Function(terms) terms.Visible)
    End Function

    <Fact>
    Public Sub StartMakesAnEmptyDictionaryAndShowsTheTermsUntilTheyAreAgreed()
        Run(Sub()
                ' With no stored agreement, the first start must create both the folder and an
                ' empty list file and leave the Terms showing.
                Agreed(False)
                Dim window = Forms.Form1
                window.Show()
                ' The release date has passed: the check in the load quits the program.
                Assert.True(window.IsDisposed)
                ' Although the window is already disposed, the folder, the empty list and the
                ' visible Terms still show that the start did its set-up work.
                Assert.True(Directory.Exists("C:\SMILE_Lib"))
                Assert.Equal("", File.ReadAllText(DictionaryFile))
                Assert.True(TermsShown())

                ' The first Terms form is disposed so that My.Forms creates a new one on demand.
                ' The list is also given content, so the second start can be seen to keep an
                ' existing file rather than empty it.
                Forms.TermsNConditions.Dispose()
                File.WriteAllText(DictionaryFile, "kept|kept\")
                Agreed(True)
                Forms.Form1.Show()
                Assert.False(TermsShown())
                Assert.Equal("kept|kept\", File.ReadAllText(DictionaryFile))
            End Sub)
    End Sub

    <Fact>
    Public Sub TermsProceedStoresTheAgreementOnlyWhenAgreeIsChosen()
        Run(Sub()
                Agreed(False)
                MainWindow()
                Dim terms = Forms.TermsNConditions
                terms.Activate()
                Assert.True(Active(terms))
                ' Proceeding with nothing chosen, and then with Decline, gives the same reminder.
                ' The Terms stay open and nothing is written to the registry.
                Dim pleaseChoose = "Please choose ""Agree and proceed"" if you agree and would like to proceed."
                Assert.Equal({pleaseChoose}, Click(terms.btnProceed))
                terms.radioDecline.Checked = True
                Assert.True(Active(terms))
                Assert.Equal({pleaseChoose}, Click(terms.btnProceed))
                Assert.True(terms.Visible)
                ' GetValue returns the supplied default Nothing when the key or value is absent,
                ' which is what Agreed(False) left.
                Assert.Null(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\kalimera", "kalimera", Nothing))

                ' Only Agree closes the form without a message and stores the same value that
                ' Agreed(True) writes.
                terms.radioAgree.Checked = True
                Assert.True(Active(terms))
                Assert.Empty(Click(terms.btnProceed))
                Assert.True(terms.IsDisposed)
                Assert.Equal("microsoft default", Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\kalimera", "kalimera", Nothing))
            End Sub)
    End Sub

    <Fact>
    Public Sub TermsExitQuitsTheApplication()
        Run(Sub()
                Agreed(False)
                Forms.Form1.Show()
                Dim terms = Forms.TermsNConditions
                Dim teach = Forms.Dictionary
                teach.Show()
                ' Exit on the Terms disposes both the Terms and a teach form opened beside them,
                ' and stores no agreement.
                Click(terms.btnExit)
                Assert.True(terms.IsDisposed)
                Assert.True(teach.IsDisposed)
                Assert.Null(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\kalimera", "kalimera", Nothing))
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindow()
        Run(Sub()
                Agreed(True)
                Dim window = MainWindow()
                ' Exit disposes the window without any message box, even though the handler added
                ' by MainWindow still refuses closes caused by Application.Exit.
                Assert.Empty(Click(window.btnExit))
                Assert.True(window.IsDisposed)
            End Sub)
    End Sub
End Class
