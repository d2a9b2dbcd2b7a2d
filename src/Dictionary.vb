Imports System.IO
Public Class Dictionary

    Private Sub btnEnter_Click(sender As Object, e As EventArgs) Handles btnEnter.Click

        ' Stored as "wrong|correct\", the same layout the proofreading split expects.
        Dim entry As String = wrongtext.Text & "|" & correcttext.Text & "\"

        Dim myPath As String = "C:\SMILE_Lib\correctionDictionary.txt"

        ' We only record those that is worthy. 
        If entry.Length > 11 Then
            ' This is a very subtle and tricky detail.
            ' InStr returns a value of 0 when the selection is not found.
            If InStr(GlobalVariables.myDictionary, entry) = 0 Then

                If Not File.Exists(myPath) Then
                    Using sw As StreamWriter = File.CreateText(myPath)
                        sw.WriteLine(entry)
                    End Using
                Else
                    Using sw As StreamWriter = File.AppendText(myPath)
                        sw.WriteLine(entry)
                    End Using
                End If

                'Now let's update the wrong value to correct value in doc.

                Dim wordApp As Microsoft.Office.Interop.Word.Application
                Dim wordS As Microsoft.Office.Interop.Word.Selection

                wordApp = GetObject(, "Word.Application")
                wordS = wordApp.Selection

                ' Types the correction over the current Word selection.
                wordS.TypeText(correcttext.Text)

            Else
                MsgBox("The item is already in your correction dictionary.")

            End If

        Else
            MsgBox("You either have forgotten to make a selection in your Word document " & vbCr & _
                   "or the your selection is too short.  Proofreader is reluctant to learn.")
        End If


        ' Runs on every path, so the form always closes. Me, not the active form: right after a message
        ' box no window may be active yet under a window manager that activates the next one later.
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Form.ActiveForm.Close()


    End Sub


End Class
