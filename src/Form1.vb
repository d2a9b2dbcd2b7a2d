Public Class Form1

    Private Sub btnLearn_Click(sender As Object, e As EventArgs) Handles btnLearn.Click
        ' The is going to be for learning series.
        Dim wordApp As Microsoft.Office.Interop.Word.Application
        Dim activeWord As Microsoft.Office.Interop.Word.Selection

        Try

            ' With no path GetObject attaches to a running Word and throws if none is open, which
            ' lands in the message below.
            wordApp = GetObject(, "Word.Application")
            activeWord = wordApp.Selection

            ' Both boxes start with the selection; the wrong box is read-only, so only the
            ' correction is edited.
            Dim myword As String = activeWord.Text
            Dictionary.wrongtext.Text = myword
            Dictionary.correcttext.Text = myword

            Dictionary.Show()


        Catch ex As Exception
            MsgBox("Something didn't work quite right." & vbCr & _
                   "You might have forgotten to open your Word document.")
        End Try

    End Sub

    ' This is going to be the proofreading series.
    Private Sub btnProofread_Click(sender As Object, e As EventArgs) Handles btnProofread.Click

        Dim formText As String
        ' A form's ToString includes its caption, so an open terms form is found by text;
        ' proofreading still goes on. A copy of the list is walked: under Mono the reminder's message
        ' box is an open form too.
        For Each openForm In My.Application.OpenForms.Cast(Of Form).ToList()
            formText = openForm.ToString
            If InStr(formText, "Terms and") <> 0 Then
                MsgBox("Please remember to respond to the Terms and Conditions.")

            End If

        Next

        Dim wordApp As Microsoft.Office.Interop.Word.Application
        Dim activeDoc As Microsoft.Office.Interop.Word.Document
        Try
            wordApp = GetObject(, "Word.Application")
            activeDoc = wordApp.ActiveDocument

            ' Let's first make sure the top part doesn't have 
            ' the title in it.!
            Dim wordR As Microsoft.Office.Interop.Word.Range
            wordR = wordApp.ActiveDocument.Range
            Dim totalText As String = wordR.Text

            Dim wordS As Microsoft.Office.Interop.Word.Selection
            wordS = wordApp.Selection

            ' Creating a StreamReader to read the dictionary
            Dim FILE_NAME As String = "C:\SMILE_Lib\correctionDictionary.txt"
            Dim objReader As New System.IO.StreamReader(FILE_NAME)

            ' The learn form's duplicate check reads this copy of the list.
            GlobalVariables.myDictionary = objReader.ReadToEnd()
            objReader.Close()


            ' Prepare to run retrieved words in the dictionary against 
            ' the doc.
            Dim dicSeparator As Char = "\"
            Dim dic() As String
            Dim changeTypeErr As String = ""
            Dim changeType As String = ""
            dic = GlobalVariables.myDictionary.Split(dicSeparator)

            ' Now, let's find if we have found any
            For Each block As String In dic

                ' Entries are "wrong|correct" split on the backslash; blocks of 10 characters or
                ' fewer, counting the line break left by WriteLine, are skipped.
                If InStr(block, "|") > 0 And block.Length > 10 Then

                    block = block.Replace(vbCr, "")
                    block = block.Replace(vbLf, "")

                    ' InStr is 1-based. For "recieve|receive" Index is 8, the wrong text is
                    ' characters 0 to 6 and the suggestion starts at 8.
                    Dim Index As Integer = InStr(block, "|")
                    Dim s_strSuggestion As String = block.Substring(Index)
                    Dim s_strWrongText As String = block.Substring(0, Index - 1)

                    ' InStr compares by case here, matching MatchCase in the Word search.
                    If InStr(totalText, s_strWrongText) > 0 Then

                        If Not (s_strSuggestion = s_strWrongText) Then

                            ' The copy is updated too, so later entries are tested against the
                            ' text as it reads after earlier replacements.
                            totalText = totalText.Replace(s_strWrongText, s_strSuggestion)
                            changeType = changeType & s_strWrongText & "-->" & s_strSuggestion & vbCr


                            ' Now Actually do the replacement
                            docReplaceNReturn(s_strWrongText, s_strSuggestion, wordApp, wordS)


                        Else
                            ' An entry whose correction equals its wrong text is only reported as
                            ' a question, never replaced.
                            changeTypeErr = changeTypeErr & s_strWrongText & vbCr
                        End If

                    End If

                End If

            Next

            Dim report As String = ""
            If changeTypeErr <> "" And changeType <> "" Then
                report = "<Corrected> " & vbCr & changeType & vbCr & _
                         "<Are the following phrases correc?>" & vbCr & changeTypeErr
            ElseIf changeTypeErr = "" And changeType <> "" Then
                report = "<Corrected> " & vbCr & changeType
            ElseIf changeTypeErr <> "" And changeType = "" Then
                report = "<Are the following phrases correct?>" & vbCr & changeTypeErr
            Else
                report = ""
            End If

            If report <> "" Then
                MsgBox(report)
            Else
                MsgBox("No warning or mistake is found.")
            End If

        Catch ex As Exception
            MsgBox("Something didn't work quite right." & vbCr & _
                   "You might have forgotten to open your Word document.")
        End Try

    End Sub

    ' Replaces the text in the document and restores the selection.
    Private Sub docReplaceNReturn(ByRef strOriginal, ByRef strReplacement, ByRef oWord, ByRef mySelection)

        ' You can collapse the first selection range too.
        Dim savedRange = mySelection.Range
        ' The range saved above is reselected at the end so the user's selection comes back;
        ' collapsing first keeps Find from being limited to a selected span.
        mySelection.collapse()

        ' Performing find and replace.
        mySelection.Find.ClearFormatting()
        mySelection.Find.Text = strOriginal
        mySelection.Find.Replacement.Text = strReplacement
        mySelection.Find.Forward = True
        mySelection.Find.MatchCase = True
        mySelection.find.wrap = 1
        ' Wrap 1 continues past the end of the document and the eleventh argument 2 replaces every
        ' match, so one call covers the whole document.
        mySelection.Find.Execute(, , , , , , , , , , 2)

        ' Return the selection.
        savedRange.select()

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Expiration check.
        Dim niceDate As New DateTime
        ' // // release date below
        niceDate = DateTime.Parse("05/01/2017")
        Dim curDate As DateTime = DateTime.Now
        Dim daysLeft As TimeSpan
        daysLeft = curDate.Subtract(niceDate)
        ' The parse follows the current culture's date order, so the cut-off day depends on
        ' regional settings.
        Dim days As Integer = daysLeft.TotalDays

        If days > 0 Then
            Application.Exit()
        End If
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\kalimera", "kalimera", Nothing) Is Nothing Then
            TermsNConditions.Show()
        End If

        ' Now check if a program folder "SMILE_Lib" exists, if not create one at the C directory.
        Dim sPath As String
        sPath = "C:\SMILE_Lib"

        ' The folder and an empty list file are made here so the reader in proofreading finds a
        ' file; proofreading and teaching use this same name.
        If System.IO.Directory.Exists(sPath) Then
        Else
            ' create it if not
            System.IO.Directory.CreateDirectory(sPath)
        End If

        ' Next, check if the dictionary file exists, if not, create one.
        If System.IO.File.Exists("C:\SMILE_Lib\correctionDictionary.txt") Then
        Else
            ' create
            System.IO.File.Create("C:\SMILE_Lib\correctionDictionary.txt").Close()
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' Closing the main form ends the program.
        Form.ActiveForm.Close()
    End Sub

End Class
