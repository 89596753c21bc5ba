' Stand-in for the program Word, found by its ProgId Word.Application: the real program is not
' rebuilt. Only what a rule's print calls: it opens .docx files (the text of word/document.xml,
' paragraphs as lines, page breaks kept) and plain text (.txt, and .htm/.html with the tags
' removed), and prints the chosen pages to ActivePrinter. Other files fail to open; it decrypts
' nothing.

Namespace Word

    <Runtime.InteropServices.ProgId("Word.Application")>
    Public Class Application

        Public Property ActivePrinter As String = New PrinterSettings().PrinterName
        Public ReadOnly Property Documents As Documents

        Public Sub New()
            Documents = New Documents(Me)
        End Sub

        ''' <summary>
        ''' Nothing to release: a file is read whole when it opens.
        ''' </summary>
        Public Sub Quit()
        End Sub

    End Class

    Public Class Documents

        Private ReadOnly m_application As Application

        Friend Sub New(ByVal application As Application)
            m_application = application
        End Sub

        ''' <summary>
        ''' Opens the file; one that is not .docx or plain text, or not readable, throws.
        ''' </summary>
        Public Function Open(ByVal FileName As String, Optional ByVal [ReadOnly] As Boolean = False, Optional ByVal PasswordDocument As String = "") As Document
            Dim blocks As List(Of List(Of String))
            Select Case LCase(Path.GetExtension(FileName))
                Case ".docx"
                    blocks = ReadDocx(FileName)
                Case ".txt"
                    blocks = {File.ReadAllText(FileName).Replace(vbCr, "").Split(ChrW(10)).ToList()}.ToList()
                Case ".htm", ".html"
                    blocks = {HtmlText(File.ReadAllText(FileName)).Replace(vbCr, "").Split(ChrW(10)).ToList()}.ToList()
                Case Else
                    Throw New IOException("Word cannot open " & Path.GetFileName(FileName))
            End Select
            Return New Document(m_application, Path.GetFileName(FileName), blocks)
        End Function

        ''' <summary>
        ''' The paragraphs' text as lines, a new block after each page break.
        ''' </summary>
        Private Shared Function ReadDocx(ByVal fileName As String) As List(Of List(Of String))
            Dim w As XNamespace = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"
            Dim body As XDocument
            Using archive As New ZipArchive(File.OpenRead(fileName)), stream As Stream = archive.GetEntry("word/document.xml").Open()
                body = XDocument.Load(stream)
            End Using
            Dim blocks As New List(Of List(Of String)) From {New List(Of String)}
            For Each paragraph In body.Descendants(w + "p")
                Dim line As String = ""
                For Each part In paragraph.Descendants(w + "r").Elements()
                    If part.Name = w + "t" Then
                        line &= part.Value
                    ElseIf part.Name = w + "tab" Then
                        line &= " "
                    ElseIf part.Name = w + "br" AndAlso CStr(part.Attribute(w + "type")) = "page" Then
                        If line <> "" Then blocks.Last().Add(line)
                        line = ""
                        blocks.Add(New List(Of String))
                    ElseIf part.Name = w + "br" Then
                        blocks.Last().Add(line)
                        line = ""
                    End If
                Next
                blocks.Last().Add(line)
            Next
            Return blocks
        End Function

    End Class

    Public Class Document

        Private ReadOnly m_application As Application
        Private ReadOnly m_name As String
        Private ReadOnly m_blocks As List(Of List(Of String))

        Friend Sub New(ByVal application As Application, ByVal name As String, ByVal blocks As List(Of List(Of String)))
            m_application = application
            m_name = name
            m_blocks = blocks
        End Sub

        ''' <summary>
        ''' Prints to the application's ActivePrinter: the whole document (Range 0) or pages From-To
        ''' (Range 3), of them all (PageType 0), the odd (1) or the even ones (2).
        ''' </summary>
        Public Sub PrintOut(Optional ByVal Background As Boolean = True, Optional ByVal Range As Integer = 0, Optional ByVal From As String = "", Optional ByVal [To] As String = "", Optional ByVal PageType As Integer = 0)
            Dim pages As List(Of List(Of String)) = Paginate(m_blocks, m_application.ActivePrinter)
            Dim first As Integer = If(Range = 3, CInt(From), 1)
            Dim last As Integer = If(Range = 3, Math.Min(CInt([To]), pages.Count), pages.Count)
            Dim chosen = Enumerable.Range(1, pages.Count).Where(Function(n) n >= first AndAlso n <= last AndAlso (PageType = 0 OrElse n Mod 2 = PageType Mod 2))
            PrintPages(chosen.Select(Function(n) pages(n - 1)).ToList(), m_application.ActivePrinter, m_name)
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Integer = 0)
        End Sub

    End Class

End Namespace
