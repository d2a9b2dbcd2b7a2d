' Gates the program behind this dialog: Proceed with Agree checked closes it, restores Form1 to a
' normal taskbar window and writes a current-user registry value; otherwise it re-prompts, and
' Exit ends the application.
Option Explicit On
Option Strict On
Public Class TermsNConditions
    Private Sub btnProceed_Click(sender As Object, e As EventArgs) Handles btnProceed.Click

        ActiveForm.TopMost = True
        If radioAgree.Checked = True Then
            ActiveForm.Close()
            Form1.WindowState = FormWindowState.Normal
            Form1.ShowInTaskbar = True
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\kalimera", "kalimera", "microsoft default")
        Else
            MsgBox("Please choose ""Agree and proceed"" if you agree and would like to proceed.")
        End If

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Application.Exit()
    End Sub
End Class
