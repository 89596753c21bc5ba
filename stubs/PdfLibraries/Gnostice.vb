' Stand-in for Gnostice PDFOne (PDFDocument, PDFPrinter): not the real renderer. It reads the PDF
' with PdfPig and prints each chosen page's words through System.Drawing.Printing.

Namespace Global.Gnostice.PDFOne

    <Flags()> Public Enum ItemsToRender
        All = 0
        Annotations = 1
        FormFields = 2
        Images = 4
        Text = 8
        Shapes = 16
    End Enum

    Public Enum ColorMode
        Color = 0
        Monochrome = 1
    End Enum

    Public Class ImageRenderingSettings
        ''' <summary>
        ''' The printer in this stub never reads this setting, so Monochrome prints the same as
        ''' Color, unlike PDFOne.
        ''' </summary>
        Public Property ColorMode As ColorMode
    End Class

    Public Class RenderingSettings
        Public Property ItemsToRender As ItemsToRender
        Public ReadOnly Property Image As New ImageRenderingSettings
    End Class

    Public Class Preferences
        Public ReadOnly Property RenderingSettings As New RenderingSettings
    End Class

    ''' <summary>
    ''' A loaded PDF document; Save writes it out again.
    ''' </summary>
    Public Class PDFDocument
        Implements IDisposable

        Private m_data As Byte()
        Private m_flattened As Boolean

        Public Sub New(ByVal licenseKey As String)
        End Sub

        Public Sub Load(ByVal fileName As String)
            m_data = File.ReadAllBytes(fileName)
        End Sub

        ''' <summary>
        ''' The form fields of the document; none once they are flattened.
        ''' </summary>
        Public Function GetAllFormFields(ByVal separator As String) As System.Collections.ArrayList
            ' This stub gives the numbers from 1 to the field count instead of the field objects
            ' that PDFOne returns.
            Dim fields As New System.Collections.ArrayList
            If Not m_flattened Then
                For i As Integer = 1 To PdfLibraries.PdfPageContent.CountFormFields(m_data, "")
                    fields.Add(i)
                Next
            End If
            Return fields
        End Function

        ''' <summary>
        ''' In this stub, flattening only empties GetAllFormFields, and Save still writes the loaded
        ''' bytes unchanged. PDFOne's flattening changes the saved document.
        ''' </summary>
        Public Sub FlattenFormFields(ByVal separator As String)
            m_flattened = True
        End Sub

        Public Sub Save(ByVal stream As Stream)
            stream.Write(m_data, 0, m_data.Length)
        End Sub

        Public Sub Close()
            m_data = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            m_data = Nothing
        End Sub

    End Class

End Namespace

Namespace Global.Gnostice.PDFOne.PDFPrinter

    Public Enum PrintScaleType
        ActualSize = 0
        ReduceToFit = 1
        BestFit = 2
    End Enum

    Public Enum PrintSubRange
        AllPages = 0
        OddPagesOnly = 1
        EvenPagesOnly = 2
    End Enum

    Public Delegate Sub PrintPageEventHandler(ByVal sender As Object, ByVal pageNumber As Integer, ByVal e As PrintPageEventArgs)

    ''' <summary>
    ''' Prints a loaded PDF: the pages chosen by SelectedPages and PageSubRange, in reverse when
    ''' asked, each turned to its own orientation and scaled as PageScaleType says.
    ''' </summary>
    Public Class PDFPrinter
        Implements IDisposable

        Private m_pages As List(Of PdfLibraries.PdfPageContent)

        Public Event BeforePrintPage As PrintPageEventHandler
        Public Event AfterPrintPage As PrintPageEventHandler

        Public Property AutoCenter As Boolean
        Public Property AutoRotate As Boolean = True
        Public Property OffsetHardMargins As Boolean
        Public Property PageScaleType As PrintScaleType = PrintScaleType.ReduceToFit
        Public Property ReversePageOrder As Boolean
        Public Property PageSubRange As PrintSubRange
        Public Property ShowPrintStatus As Boolean = True
        Public Property SelectedPages As String = ""
        Public Property PrintOptions As New PrinterSettings
        Public ReadOnly Property Preferences As New Preferences
        Public ReadOnly Property InputFileName As String = ""

        Public Sub New(ByVal licenseKey As String)
        End Sub

        Public ReadOnly Property PDFLoaded As Boolean
            Get
                Return m_pages IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property TotalPageCount As Integer
            Get
                Return If(m_pages Is Nothing, 0, m_pages.Count)
            End Get
        End Property

        Public Sub LoadDocument(ByVal fileName As String, Optional ByVal password As String = "")
            m_pages = PdfLibraries.PdfPageContent.ReadAll(File.ReadAllBytes(fileName), password)
            _InputFileName = fileName
        End Sub

        Public Sub LoadDocument(ByVal stream As Stream)
            Using copy As New MemoryStream
                stream.CopyTo(copy)
                m_pages = PdfLibraries.PdfPageContent.ReadAll(copy.ToArray(), "")
            End Using
            _InputFileName = "Stream"
        End Sub

        Public Sub CloseDocument(ByVal stopPrinting As Boolean)
            m_pages = Nothing
        End Sub

        ''' <summary>
        ''' The page numbers to print, from 1, in printing order.
        ''' </summary>
        Private Function ChosenPages() As List(Of Integer)
            Dim numbers As New List(Of Integer)
            If SelectedPages <> "" Then
                For Each part As String In SelectedPages.Split(","c)
                    Dim bounds As String() = part.Split("-"c)
                    For n As Integer = CInt(bounds(0)) To CInt(bounds(bounds.Length - 1))
                        If n >= 1 AndAlso n <= TotalPageCount AndAlso Not numbers.Contains(n) Then numbers.Add(n)
                    Next
                Next
            Else
                numbers.AddRange(Enumerable.Range(1, TotalPageCount))
            End If
            If PageSubRange = PrintSubRange.OddPagesOnly Then numbers.RemoveAll(Function(n) n Mod 2 = 0)
            If PageSubRange = PrintSubRange.EvenPagesOnly Then numbers.RemoveAll(Function(n) n Mod 2 = 1)
            If ReversePageOrder Then numbers.Reverse()
            Return numbers
        End Function

        Public Sub Print(ByVal documentName As String)
            Dim numbers As List(Of Integer) = ChosenPages()
            If numbers.Count = 0 Then Return
            Dim index As Integer = 0
            Using document As New PrintDocument
                document.DocumentName = documentName
                document.PrinterSettings = PrintOptions
                document.DefaultPageSettings = PrintOptions.DefaultPageSettings
                If Not ShowPrintStatus Then document.PrintController = New StandardPrintController
                AddHandler document.QueryPageSettings,
                    Sub(sender As Object, e As QueryPageSettingsEventArgs)
                        Dim page = m_pages(numbers(index) - 1)
                        Dim bounds As New Rectangle(0, 0, CInt(page.Width * 100 / 72), CInt(page.Height * 100 / 72))
                        If AutoRotate Then e.PageSettings.Landscape = page.Width > page.Height
                        RaiseEvent BeforePrintPage(Me, numbers(index), New PrintPageEventArgs(Nothing, bounds, bounds, e.PageSettings))
                    End Sub
                AddHandler document.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim area As RectangleF = e.MarginBounds
                        If Not OffsetHardMargins Then area.Offset(-e.PageSettings.HardMarginX, -e.PageSettings.HardMarginY)
                        If Preferences.RenderingSettings.ItemsToRender = ItemsToRender.All OrElse (Preferences.RenderingSettings.ItemsToRender And ItemsToRender.Text) <> 0 Then
                            m_pages(numbers(index) - 1).Draw(e.Graphics, area, CInt(PageScaleType), AutoCenter)
                        End If
                        RaiseEvent AfterPrintPage(Me, numbers(index), e)
                        index += 1
                        e.HasMorePages = index < numbers.Count
                    End Sub
                document.Print()
            End Using
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            m_pages = Nothing
        End Sub

    End Class

End Namespace
