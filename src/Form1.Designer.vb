<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btnLearn = New System.Windows.Forms.Button()
        Me.btnProofread = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnLearn
        '
        resources.ApplyResources(Me.btnLearn, "btnLearn")
        Me.btnLearn.Name = "btnLearn"
        Me.btnLearn.UseVisualStyleBackColor = True
        '
        'btnProofread
        '
        resources.ApplyResources(Me.btnProofread, "btnProofread")
        Me.btnProofread.Name = "btnProofread"
        Me.btnProofread.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        resources.ApplyResources(Me.btnExit, "btnExit")
        Me.btnExit.Name = "btnExit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnProofread)
        Me.Controls.Add(Me.btnLearn)
        Me.Name = "Form1"
        Me.Tag = ""
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnLearn As Button
    Friend WithEvents btnProofread As Button
    Friend WithEvents btnExit As Button
End Class
