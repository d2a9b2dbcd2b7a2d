Imports Word = Microsoft.Office.Interop.Word

' Learn, Teach and Proofread, with a stand-in Word started by each test on a document of its own.
Public Class WordTests
    ''' <summary>
    ''' This is the same fixed path as in StartTests; Teach writes entries here and Proofread reads
    ''' them.
    ''' </summary>
    Private Const DictionaryFile As String = "C:\SMILE_Lib\correctionDictionary.txt"
    ''' <summary>
    ''' vbCr joins the two lines, and Click returns the message in this exact form.
    ''' </summary>
    Private Const NoWord As String = "Something didn't work quite right." & vbCr & "You might have forgotten to open your Word document."

    ''' <summary>
    ''' Each call creates a new Word, which from then on is the running one that GetObject returns.
    ''' Range() with no arguments spans the still empty document, so setting Text simply inserts the
    ''' given text.
    ''' </summary>
    Private Shared Function StartWord(text As String) As Word.Application
        Dim wordApp As New Word.Application()
        wordApp.ActiveDocument.Range().Text = text
        Return wordApp
    End Function

    ''' <summary>
    ''' Only a visible teach form counts, as with TermsShown.
    ''' </summary>
    Private Shared Function TeachFormOpen() As Boolean
        Return Application.OpenForms.OfType(Of proofreader1.Dictionary).Any(Function(teach) teach.Visible)
    End Function

    ' Learn on the selection, then Enter with the correction typed into the teach form.
    Private Shared Function Teach(window As proofreader1.Form1, correction As String) As List(Of String)
        ' Learn must show no message, and the teach form must become active before the correction
        ' is typed. After Enter, the form must be gone and focus back on the main window; any
        ' failed assert stops the calling test.
        Assert.Empty(Click(window.btnLearn))
        Dim teachForm = Forms.Dictionary
        Assert.True(Active(teachForm))
        teachForm.correcttext.Text = correction
        ' Assigning to the function name sets the return value while the remaining asserts still
        ' run.
        Teach = Click(teachForm.btnEnter)
        Assert.True(teachForm.IsDisposed)
        Assert.True(Active(window))
    End Function

    <Fact>
    Public Sub LearnPutsTheWordSelectionIntoTheTeachForm()
        Run(Sub()
                Agreed(True)
                Dim window = MainWindow()
                Dim wordApp = StartWord("I recieve mail.")
                wordApp.ActiveDocument.Range(2, 9).Select()
                Assert.Empty(Click(window.btnLearn))
                Dim teachForm = Forms.Dictionary
                Assert.True(teachForm.Visible)
                Assert.Equal("recieve", teachForm.wrongtext.Text)
                ' Both boxes start with the selected text, so the user only edits the correction.
                Assert.Equal("recieve", teachForm.correcttext.Text)
                Assert.True(Active(teachForm))
                Assert.Empty(Click(teachForm.btnCancel))
                Assert.True(teachForm.IsDisposed)

                wordApp.Quit()
                ' After Quit, no Word is running, so GetObject throws and Learn shows NoWord
                ' instead of opening a teach form.
                Assert.Equal({NoWord}, Click(window.btnLearn))
                Assert.False(TeachFormOpen())
            End Sub)
    End Sub

    <Fact>
    Public Sub TeachWritesANewCorrectionOnceAndProofreadingUsesIt()
        Run(Sub()
                Agreed(True)
                Dim window = MainWindow()
                Dim wordApp = StartWord("I recieve mail, recieve it.")
                wordApp.ActiveDocument.Range(2, 9).Select()
                Assert.Empty(Teach(window, "receive"))
                ' Each entry is written as wrong|right\ followed by a line break.
                Dim learned = "recieve|receive\" & Environment.NewLine
                Assert.Equal(learned, File.ReadAllText(DictionaryFile))
                ' Teaching also corrects the selected text, but only that one occurrence; the
                ' second "recieve" stays until Proofread.
                Assert.Equal("I receive mail, recieve it.", wordApp.ActiveDocument.Range().Text)

                ' Proofread replaces the remaining occurrence and reports each pair as
                ' wrong-->right, each on its own line after the header.
                Assert.Equal({"<Corrected> " & vbCr & "recieve-->receive" & vbCr}, Click(window.btnProofread))
                Assert.Equal("I receive mail, receive it.", wordApp.ActiveDocument.Range().Text)

                ' Proofreading has read the entry, so teaching it again writes nothing.
                wordApp.ActiveDocument.Range().Text = "recieve teh"
                ' Range(0, 7) is "recieve" and, further down, Range(8, 11) is "teh" in "recieve
                ' teh".
                wordApp.ActiveDocument.Range(0, 7).Select()
                Assert.Equal({"The item is already in your correction dictionary."}, Teach(window, "receive"))
                wordApp.ActiveDocument.Range(8, 11).Select()
                ' Teaching "teh" as "the" is refused with a message containing this sentence.
                ' Neither refused teach changes the file or the document.
                Dim reluctant = Assert.Single(Teach(window, "the"))
                Assert.Contains("Proofreader is reluctant to learn.", reluctant)
                Assert.Equal(learned, File.ReadAllText(DictionaryFile))
                Assert.Equal("recieve teh", wordApp.ActiveDocument.Range().Text)

                ' With the file gone, teaching makes it anew with the entry once.
                File.Delete(DictionaryFile)
                wordApp.ActiveDocument.Range().Text = "adress"
                wordApp.ActiveDocument.Range(0, 6).Select()
                Assert.Empty(Teach(window, "address"))
                ' The new file holds just this entry; the entry learned earlier is not written
                ' back.
                Assert.Equal("adress|address\" & Environment.NewLine, File.ReadAllText(DictionaryFile))
            End Sub)
    End Sub

    <Fact>
    Public Sub ProofreadReplacesEveryListedTextByCaseAndReports()
        Run(Sub()
                ' Without agreement, Proofread first shows the Terms reminder and then still
                ' proofreads.
                Agreed(False)
                Dim window = MainWindow()
                Dim wordApp = StartWord("I recieve mail at my adress. Recieve it, Proofreader, recieve it!")
                ' The entries are separated by vbLf only, and the last one maps "Proofreader" to
                ' itself.
                File.WriteAllText(DictionaryFile, "recieve|receive\" & vbLf & "adress|address\" & vbLf & "Proofreader|Proofreader\" & vbLf)
                Dim messages = Click(window.btnProofread)
                Assert.Equal(2, messages.Count)
                Assert.Equal("Please remember to respond to the Terms and Conditions.", messages(0))
                ' Matching is by case: the capitalised "Recieve" is left alone while both
                ' lowercase ones change. The self-mapped entry is not listed as a correction but
                ' appears after a blank line.
                Assert.StartsWith("<Corrected> " & vbCr & "recieve-->receive" & vbCr & "adress-->address" & vbCr & vbCr, messages(1))
                Assert.EndsWith(vbCr & "Proofreader" & vbCr, messages(1))
                Assert.Equal("I receive mail at my address. Recieve it, Proofreader, receive it!", wordApp.ActiveDocument.Range().Text)

                Agreed(True)
                ' With the agreement stored and the old Terms form disposed, there is no reminder,
                ' and a document without any listed text gives only this message.
                Forms.TermsNConditions.Dispose()
                wordApp.ActiveDocument.Range().Text = "Nothing to correct here."
                Assert.Equal({"No warning or mistake is found."}, Click(window.btnProofread))
            End Sub)
    End Sub
End Class
