' Stand-in for Atalasoft DotImage (PdfDecoder, RegisteredDecoders, WorkspaceViewer, AtalaImage,
' ImagePrintDocument): not the real renderer. Each PDF page becomes an image of the decoder's
' resolution that prints as the page's words, through System.Drawing.Printing.

Namespace Global.Atalasoft.Imaging

    ''' <summary>
    ''' One page of an opened document, sized in pixels at the decoder's resolution.
    ''' </summary>
    Public Class AtalaImage
        Friend Page As PdfLibraries.PdfPageContent
        Public ReadOnly Property Resolution As Integer
        Public ReadOnly Property Size As Size

        Friend Sub New(ByVal page As PdfLibraries.PdfPageContent, ByVal resolution As Integer)
            Me.Page = page
            _Resolution = resolution
            _Size = New Size(CInt(page.Width * resolution / 72), CInt(page.Height * resolution / 72))
        End Sub
    End Class

End Namespace

Namespace Global.Atalasoft.Imaging.Codec

    Public Class RegisteredDecoders
        Public Shared ReadOnly Property Decoders As New List(Of Object)
    End Class

End Namespace

Namespace Global.Atalasoft.Imaging.Codec.Pdf

    Public Class PdfDecoder
        Public Property Resolution As Integer = 96
        Public Property Password As String = ""
    End Class

End Namespace

Namespace Global.Atalasoft.Imaging.WinControls

    Public Enum PrintScaleMode
        None = 0
        ReduceToFit = 1
        BestFit = 2
    End Enum

    Public Class ImageCollection
        Inherits System.Collections.ObjectModel.Collection(Of AtalaImage)
    End Class

    ''' <summary>
    ''' Opens a PDF through the last registered PdfDecoder (its resolution and password).
    ''' </summary>
    Public Class WorkspaceViewer
        Implements IDisposable

        Public ReadOnly Property Images As New ImageCollection

        Public Sub Open(ByVal fileName As String)
            Dim decoder As Codec.Pdf.PdfDecoder = Codec.RegisteredDecoders.Decoders.OfType(Of Codec.Pdf.PdfDecoder)().LastOrDefault()
            If decoder Is Nothing Then decoder = New Codec.Pdf.PdfDecoder
            Images.Clear()
            For Each page In PdfLibraries.PdfPageContent.ReadAll(File.ReadAllBytes(fileName), decoder.Password)
                Images.Add(New AtalaImage(page, decoder.Resolution))
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Images.Clear()
        End Sub
    End Class

    ''' <summary>
    ''' Prints its images, one a page: those from PrinterSettings.FromPage to ToPage when the
    ''' PrintRange is SomePages, else all; scaled as ScaleMode says and centred when Center is set.
    ''' </summary>
    Public Class ImagePrintDocument
        Inherits PrintDocument

        Private m_images As New List(Of AtalaImage)
        Private m_index As Integer
        Private m_last As Integer

        Public Property Center As Boolean
        Public Property ScaleMode As PrintScaleMode = PrintScaleMode.ReduceToFit

        Public Sub New(ByVal images As ImageCollection)
            SetImagesFromImageCollection(images)
        End Sub

        Public Sub SetImagesFromImageCollection(ByVal images As ImageCollection)
            m_images = New List(Of AtalaImage)(images)
        End Sub

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            m_index = 0
            m_last = m_images.Count - 1
            If PrinterSettings.PrintRange = PrintRange.SomePages Then
                m_index = PrinterSettings.FromPage - 1
                m_last = Math.Min(m_last, Math.Max(PrinterSettings.ToPage, PrinterSettings.FromPage) - 1)
            End If
            If m_index > m_last Then e.Cancel = True
            MyBase.OnBeginPrint(e)
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Dim area As RectangleF = e.MarginBounds
            If OriginAtMargins Then area.Location = PointF.Empty
            m_images(m_index).Page.Draw(e.Graphics, area, CInt(ScaleMode), Center)
            m_index += 1
            e.HasMorePages = m_index <= m_last
        End Sub
    End Class

End Namespace
