' Stand-in shared by the PDF renderer stand-ins (Gnostice PDFOne, Atalasoft DotImage): the real
' renderers are not rebuilt. A PDF is read with PdfPig (pages, sizes, words, form fields) and each
' page prints as its words at their places.

''' <summary>
''' One PDF page: its size in points and its words with their boxes.
''' </summary>
Friend Class PdfPageContent

    Public Width As Double
    Public Height As Double
    Public Words As New List(Of Tuple(Of String, UglyToad.PdfPig.Core.PdfRectangle))

    ''' <summary>
    ''' Reads every page of the PDF; a wrong or missing password throws.
    ''' </summary>
    Public Shared Function ReadAll(ByVal data As Byte(), ByVal password As String) As List(Of PdfPageContent)
        Dim options As New UglyToad.PdfPig.ParsingOptions()
        If password <> "" Then options.Password = password
        Dim pages As New List(Of PdfPageContent)
        Using document = UglyToad.PdfPig.PdfDocument.Open(data, options)
            For Each page In document.GetPages()
                Dim content As New PdfPageContent With {.Width = page.Width, .Height = page.Height}
                For Each word In page.GetWords()
                    content.Words.Add(Tuple.Create(word.Text, word.BoundingBox))
                Next
                pages.Add(content)
            Next
        End Using
        Return pages
    End Function

    Public Shared Function CountFormFields(ByVal data As Byte(), ByVal password As String) As Integer
        Dim options As New UglyToad.PdfPig.ParsingOptions()
        If password <> "" Then options.Password = password
        Using document = UglyToad.PdfPig.PdfDocument.Open(data, options)
            Dim form As UglyToad.PdfPig.AcroForms.AcroForm = Nothing
            If document.TryGetForm(form) Then Return form.Fields.Count
        End Using
        Return 0
    End Function

    ''' <summary>
    ''' Draws the words into the area (hundredths of an inch): scaleMode 0 keeps the size, 1 only
    ''' reduces a page that is too large, 2 fits the page to the area.
    ''' </summary>
    Public Sub Draw(ByVal g As Graphics, ByVal area As RectangleF, ByVal scaleMode As Integer, ByVal center As Boolean)
        Dim pageWidth As Double = Width * 100 / 72
        Dim pageHeight As Double = Height * 100 / 72
        Dim fit As Double = Math.Min(area.Width / pageWidth, area.Height / pageHeight)
        Dim scale As Double = 1
        If scaleMode = 1 Then scale = Math.Min(1, fit)
        If scaleMode = 2 Then scale = fit
        Dim left As Double = area.X
        Dim top As Double = area.Y
        If center Then
            left += (area.Width - pageWidth * scale) / 2
            top += (area.Height - pageHeight * scale) / 2
        End If
        For Each word In Words
            Dim box = word.Item2
            Dim size As Single = CSng(Math.Max(1, box.Height * scale))
            Using font As New Font(FontFamily.GenericSansSerif, size, FontStyle.Regular, GraphicsUnit.Point)
                g.DrawString(word.Item1, font, Brushes.Black, CSng(left + box.Left * 100 / 72 * scale), CSng(top + (Height - box.Top) * 100 / 72 * scale))
            End Using
        Next
    End Sub

End Class
