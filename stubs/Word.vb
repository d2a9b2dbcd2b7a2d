' A plain stand-in for Microsoft Word and its interop assembly, which cannot run or be had here.
' It holds only the members that Proofreader calls and does their text work on one document held
' in memory.
Namespace Microsoft.Office.Interop.Word

    <ProgId("Word.Application")>
    Public Class Application
        Friend Shared Running As Application

        Public ReadOnly ActiveDocument As New Document

        ' A new one is Word started with an empty document, the running Word from then on.
        Public Sub New()
            Running = Me
        End Sub

        Public ReadOnly Property Selection As Selection
            Get
                Return ActiveDocument.Selection
            End Get
        End Property

        ' After this no Word is running.
        Public Sub Quit()
            Running = Nothing
        End Sub
    End Class

    Public Class Document
        Friend Content As String = ""
        Friend ReadOnly Selection As New Selection(Me, 0, 0)

        ' The whole document when called without arguments.
        Public Function Range(Optional Start As Object = Nothing, Optional [End] As Object = Nothing) As Range
            Return New Range(Me, If(Start, 0), If([End], Content.Length))
        End Function
    End Class

    Public Class Range
        Protected ReadOnly Document As Document
        Protected Start, [End] As Integer

        Friend Sub New(document As Document, start As Integer, [end] As Integer)
            Me.Document = document
            Me.Start = start
            Me.End = [end]
        End Sub

        ' Positions past the end of a document that has since shrunk stand at its end.
        Public Property Text As String
            Get
                Start = Math.Min(Start, Document.Content.Length)
                [End] = Math.Min([End], Document.Content.Length)
                Return Document.Content.Substring(Start, [End] - Start)
            End Get
            Set(value As String)
                Document.Content = Document.Content.Remove(Start, Text.Length).Insert(Start, value)
                [End] = Start + value.Length
            End Set
        End Property

        Public Sub [Select]()
            Document.Selection.Start = Start
            Document.Selection.End = [End]
        End Sub
    End Class

    Public Class Selection
        Inherits Range

        Public ReadOnly Find As New Find(Document)

        Friend Sub New(document As Document, start As Integer, [end] As Integer)
            MyBase.New(document, start, [end])
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return New Range(Document, Start, [End])
            End Get
        End Property

        ' Puts the text in place of the selection and leaves the cursor after it.
        Public Sub TypeText(Text As String)
            Me.Text = Text
            Start = [End]
        End Sub

        Public Sub Collapse()
            [End] = Start
        End Sub
    End Class

    Public Class Find
        Private ReadOnly Document As Document
        Public Text As String = ""
        Public ReadOnly Replacement As New Replacement
        Public Forward As Boolean = True
        Public MatchCase As Boolean
        Public Wrap As Integer

        Friend Sub New(document As Document)
            Me.Document = document
        End Sub

        Public Sub ClearFormatting()
        End Sub

        ' Replace 2 replaces every match in the document, by case while MatchCase is set.
        Public Function Execute(Optional FindText As Object = Nothing, Optional MatchCase As Object = Nothing,
                                Optional MatchWholeWord As Object = Nothing, Optional MatchWildcards As Object = Nothing,
                                Optional MatchSoundsLike As Object = Nothing, Optional MatchAllWordForms As Object = Nothing,
                                Optional Forward As Object = Nothing, Optional Wrap As Object = Nothing,
                                Optional Format As Object = Nothing, Optional ReplaceWith As Object = Nothing,
                                Optional Replace As Object = Nothing) As Boolean
            Dim pattern As New Regex(Regex.Escape(Text), If(Me.MatchCase, RegexOptions.None, RegexOptions.IgnoreCase))
            Dim found As Boolean = pattern.IsMatch(Document.Content)
            If found AndAlso Equals(Replace, 2) Then
                Document.Content = pattern.Replace(Document.Content, Replacement.Text.Replace("$", "$$"))
            End If
            Return found
        End Function
    End Class

    Public Class Replacement
        Public Text As String = ""
    End Class

End Namespace

' Stands in for the Visual Basic runtime's GetObject, which has no COM here and always throws.
Public Module GetObjectStandIn
    ' Without a path it returns the running Word; while none runs it throws as the runtime does.
    Public Function GetObject(Optional PathName As String = Nothing, Optional [Class] As String = Nothing) As Object
        If PathName Is Nothing AndAlso Microsoft.Office.Interop.Word.Application.Running IsNot Nothing Then
            Return Microsoft.Office.Interop.Word.Application.Running
        End If
        Throw New Exception("Cannot create ActiveX component.")
    End Function
End Module
