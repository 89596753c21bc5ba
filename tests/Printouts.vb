Imports UglyToad.PdfPig
Imports UglyToad.PdfPig.Writer

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: sample PDFs, the settings the programs read, and the jobs that the PDF print
''' queue writes into PRINT_OUTPUT_DIR, read back as the text of each page.
''' </summary>
Public Module Printouts

    Public ReadOnly Property OutputFolder As String
        Get
            Return If(Environment.GetEnvironmentVariable("PRINT_OUTPUT_DIR"), Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF"))
        End Get
    End Property

    Public ReadOnly Property ProgramFolder As String
        Get
            Return Path.GetDirectoryName(GetType(Printouts).Assembly.Location)
        End Get
    End Property

    ''' <summary>
    ''' A PDF whose pages read "Sample page 1", "Sample page 2" and so on.
    ''' </summary>
    Public Function MakePdf(ByVal pageCount As Integer) As String
        Dim builder As New PdfDocumentBuilder
        Dim font = builder.AddStandard14Font(Fonts.Standard14Fonts.Standard14Font.Helvetica)
        For n As Integer = 1 To pageCount
            Dim page = builder.AddPage(Content.PageSize.A4)
            page.AddText("Sample page " & n, 20, New Core.PdfPoint(72, 700), font)
        Next
        Dim fileName As String = Path.Combine(Path.GetTempPath(), "sample" & Guid.NewGuid().ToString("N") & ".pdf")
        File.WriteAllBytes(fileName, builder.Build())
        Return fileName
    End Function

    ''' <summary>
    ''' The page's language string with this id.
    ''' </summary>
    Public Function Lang(ByVal id As String) As String
        Dim strings As Dictionary(Of String, String) = Nothing
        YSUtil_LoadLanguageStrings(strings, "AutoPrintPro")
        Return strings(id)
    End Function

    Public Sub SetOption(ByVal key As String, ByVal value As Object)
        SaveSetting(YSUtil_GetAppTitle(), "AutoPrintPro", key, CStr(value))
    End Sub

    ''' <summary>
    ''' Removes every option of the AutoPrintPro section and the program-wide PDF settings.
    ''' </summary>
    Public Sub ResetOptions()
        Try
            DeleteSetting(YSUtil_GetAppTitle(), "AutoPrintPro")
        Catch ex As ArgumentException
        End Try
        Try
            DeleteSetting("ElnetoSoftware", "ElnetoSoftware", "PDFBuiltInMethod")
        Catch ex As ArgumentException
        End Try
    End Sub

    Public Function JobsNow() As HashSet(Of String)
        Directory.CreateDirectory(OutputFolder)
        Return New HashSet(Of String)(Directory.GetFiles(OutputFolder, "*.pdf"))
    End Function

    ''' <summary>
    ''' Waits for the print jobs that appear after "before" (expected of them, or until none more
    ''' comes) and gives the text of each page of each, oldest job first.
    ''' </summary>
    Public Function NewJobs(ByVal before As HashSet(Of String), Optional ByVal expected As Integer = 1, Optional ByVal seconds As Integer = 30) As List(Of List(Of String))
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        Dim found As New List(Of String)
        Do
            Threading.Thread.Sleep(500)
            found = Directory.GetFiles(OutputFolder, "*.pdf").Where(Function(f) Not before.Contains(f)).OrderBy(Function(f) File.GetLastWriteTime(f)).ToList()
        Loop Until found.Count >= expected OrElse DateTime.Now > deadline
        Threading.Thread.Sleep(1000)
        Dim jobs As New List(Of List(Of String))
        For Each fileName In found
            Using document = PdfDocument.Open(fileName)
                jobs.Add(document.GetPages().Select(Function(p) String.Join(" ", p.GetWords().Select(Function(w) w.Text))).ToList())
            End Using
        Next
        Return jobs
    End Function

    ''' <summary>
    ''' The sample page numbers that a printed job shows, in page order.
    ''' </summary>
    Public Function SamplePages(ByVal job As List(Of String)) As String
        Return String.Join(",", job.Select(Function(pageText) System.Text.RegularExpressions.Regex.Match(pageText, "\d+").Value))
    End Function

    ''' <summary>
    ''' Runs a program of the output folder with the arguments and gives its exit code.
    ''' </summary>
    Public Function RunProgram(ByVal program As String, ByVal arguments As String) As Integer
        Dim info As New ProcessStartInfo(Path.Combine(ProgramFolder, program), arguments) With {.UseShellExecute = False}
        Using started As Process = Process.Start(info)
            started.WaitForExit(120000)
            Return started.ExitCode
        End Using
    End Function

End Module

''' <summary>
''' Messages for the tests: .eml files written into a mailbox folder, read back as the page reads
''' them.
''' </summary>
Public Module Messages

    ''' <summary>
    ''' Writes an .eml from Alice Baker to the print room (Carl Dent in CC) with the attachments
    ''' (file name and content).
    ''' </summary>
    Public Function MakeEml(ByVal fileName As String, ByVal subject As String, ByVal body As String, ByVal ParamArray attachments As Tuple(Of String, Byte())()) As String
        Dim text As New System.Text.StringBuilder
        text.Append("From: Alice Baker <alice@example.com>" & vbCrLf & "To: Print Room <print@example.com>" & vbCrLf & "Cc: Carl Dent <carl@example.com>" & vbCrLf)
        text.Append("Subject: " & subject & vbCrLf & "Date: Mon, 02 Mar 2026 09:30:00 +0000" & vbCrLf & "MIME-Version: 1.0" & vbCrLf)
        text.Append("Content-Type: multipart/mixed; boundary=""part""" & vbCrLf & vbCrLf & "--part" & vbCrLf & "Content-Type: text/plain; charset=utf-8" & vbCrLf & vbCrLf & body & vbCrLf)
        For Each attachment In attachments
            text.Append("--part" & vbCrLf & "Content-Type: application/octet-stream; name=""" & attachment.Item1 & """" & vbCrLf)
            text.Append("Content-Disposition: attachment; filename=""" & attachment.Item1 & """" & vbCrLf & "Content-Transfer-Encoding: base64" & vbCrLf & vbCrLf)
            text.Append(Convert.ToBase64String(attachment.Item2, Base64FormattingOptions.InsertLineBreaks) & vbCrLf)
        Next
        text.Append("--part--" & vbCrLf)
        File.WriteAllText(fileName, text.ToString())
        Return fileName
    End Function

    ''' <summary>
    ''' A zip package of the named XML parts, as .docx and .xlsx files are.
    ''' </summary>
    Public Function ZipPackage(ByVal ParamArray parts As Tuple(Of String, String)()) As Byte()
        Using buffer As New MemoryStream
            Using archive As New Compression.ZipArchive(buffer, Compression.ZipArchiveMode.Create)
                For Each part In parts
                    Using writer As New StreamWriter(archive.CreateEntry(part.Item1).Open())
                        writer.Write(part.Item2)
                    End Using
                Next
            End Using
            Return buffer.ToArray()
        End Using
    End Function

    Public Function PngBytes() As Byte()
        Using image As New Drawing.Bitmap(40, 20), stream As New MemoryStream
            image.Save(stream, Drawing.Imaging.ImageFormat.Png)
            Return stream.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' The message of the store (OUTLOOK_STORE) with this EntryID, through the MAPI stand-in.
    ''' </summary>
    Public Function StoreMessage(ByVal entryId As String) As Redemption.RDOMail
        Dim olApp As New Microsoft.Office.Interop.Outlook.Application
        Dim session As New Redemption.RDOSession With {.MAPIOBJECT = olApp.GetNamespace("MAPI").MAPIOBJECT}
        Return session.GetRDOObjectFromOutlookObject(olApp.GetNamespace("MAPI").GetItemFromID(entryId))
    End Function

End Module
