' Shared by the stand-ins for Word and Excel: the real programs are not rebuilt. A file's text is
' laid out as lines on pages of the printer's default page and printed through
' System.Drawing.Printing, each page showing its lines.

Friend Module TextPages

    ''' <summary>Line spacing in hundredths of an inch.</summary>
    Private Const LineHeight As Integer = 20
    Private Const LineLength As Integer = 80

    ''' <summary>
    ''' The pages of the blocks' lines on the printer's page: each block starts a new page and
    ''' runs on over as many pages as its lines need; long lines wrap at word ends.
    ''' </summary>
    Public Function Paginate(ByVal blocks As IEnumerable(Of List(Of String)), ByVal printerName As String) As List(Of List(Of String))
        Dim printer As New PrinterSettings
        If printerName <> "" Then printer.PrinterName = printerName
        Dim page As PageSettings = printer.DefaultPageSettings
        Dim linesPerPage As Integer = Math.Max(1, (page.Bounds.Height - page.Margins.Top - page.Margins.Bottom) \ LineHeight)
        Dim pages As New List(Of List(Of String))
        For Each block In blocks
            Dim lines As List(Of String) = block.SelectMany(AddressOf Wrap).ToList()
            Dim first As Integer = 0
            Do
                pages.Add(lines.Skip(first).Take(linesPerPage).ToList())
                first += linesPerPage
            Loop While first < lines.Count
        Next
        Return pages
    End Function

    Private Function Wrap(ByVal line As String) As IEnumerable(Of String)
        Dim lines As New List(Of String)
        Dim current As String = ""
        For Each word As String In line.Split(" "c)
            If current <> "" AndAlso current.Length + 1 + word.Length > LineLength Then
                lines.Add(current)
                current = word
            Else
                current = If(current = "", word, current & " " & word)
            End If
        Next
        lines.Add(current)
        Return lines
    End Function

    ''' <summary>
    ''' Prints the pages as one job on the printer ("" for the default one).
    ''' </summary>
    Public Sub PrintPages(ByVal pages As List(Of List(Of String)), ByVal printerName As String, ByVal documentName As String)
        If pages.Count = 0 Then Return
        Dim index As Integer = 0
        Using document As New PrintDocument With {.DocumentName = documentName, .PrintController = New StandardPrintController},
              font As New Font(FontFamily.GenericSansSerif, 10)
            If printerName <> "" Then document.PrinterSettings.PrinterName = printerName
            AddHandler document.PrintPage,
                Sub(sender As Object, e As PrintPageEventArgs)
                    Dim y As Single = e.MarginBounds.Top
                    For Each line In pages(index)
                        e.Graphics.DrawString(line, font, Brushes.Black, e.MarginBounds.Left, y)
                        y += LineHeight
                    Next
                    index += 1
                    e.HasMorePages = index < pages.Count
                End Sub
            document.Print()
        End Using
    End Sub

    ''' <summary>
    ''' The text of an HTML page: head, scripts and styles dropped, line-ending tags as line ends,
    ''' other tags removed.
    ''' </summary>
    Public Function HtmlText(ByVal html As String) As String
        Dim text As String = Regex.Replace(html, "<(head|script|style)\b.*?</\1>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
        text = Regex.Replace(text, "<(br|/p|/div|/tr|/li|/h\d)\b[^>]*>", vbLf, RegexOptions.IgnoreCase)
        Return Net.WebUtility.HtmlDecode(Regex.Replace(text, "<[^>]*>", ""))
    End Function

End Module
