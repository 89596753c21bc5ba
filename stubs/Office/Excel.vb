' Stand-in for the program Excel, found by its ProgId Excel.Application: the real program is not
' rebuilt. Only what a rule's print calls: it opens .xlsx files (the worksheets in order, each
' cell's value, shared strings resolved) and .csv files (one worksheet), and prints worksheets as
' their rows. Other files fail to open; it decrypts nothing.

Namespace Excel

    <Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application

        Public ReadOnly Property Workbooks As New Workbooks

        ''' <summary>
        ''' Nothing to release: a file is read whole when it opens.
        ''' </summary>
        Public Sub Quit()
        End Sub

    End Class

    Public Class Workbooks

        ''' <summary>
        ''' Opens the file; one that is not .xlsx or .csv, or not readable, throws.
        ''' </summary>
        Public Function Open(ByVal Filename As String, Optional ByVal [ReadOnly] As Boolean = False, Optional ByVal Password As String = "") As Workbook
            Dim workbook As New Workbook(Path.GetFileName(Filename))
            Select Case LCase(Path.GetExtension(Filename))
                Case ".xlsx"
                    ReadXlsx(Filename, workbook)
                Case ".csv"
                    Using parser As New FileIO.TextFieldParser(Filename) With {.TextFieldType = FileIO.FieldType.Delimited, .Delimiters = {","}}
                        Dim sheet As New Worksheet(workbook, Path.GetFileNameWithoutExtension(Filename))
                        Do Until parser.EndOfData
                            sheet.Rows.Add(parser.ReadFields().ToList())
                        Loop
                        workbook.Worksheets.Sheets.Add(sheet)
                    End Using
                Case Else
                    Throw New IOException("Excel cannot open " & Path.GetFileName(Filename))
            End Select
            Return workbook
        End Function

        Private Shared Sub ReadXlsx(ByVal fileName As String, ByVal workbook As Workbook)
            Dim main As XNamespace = "http://schemas.openxmlformats.org/spreadsheetml/2006/main"
            Dim relations As XNamespace = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
            Dim packageRelations As XNamespace = "http://schemas.openxmlformats.org/package/2006/relationships"
            Using archive As New ZipArchive(File.OpenRead(fileName))
                Dim part As Func(Of String, XDocument) =
                    Function(name)
                        Dim entry As ZipArchiveEntry = archive.GetEntry(name)
                        If entry Is Nothing Then Return Nothing
                        Using stream As Stream = entry.Open()
                            Return XDocument.Load(stream)
                        End Using
                    End Function
                Dim sharedStrings As XDocument = part("xl/sharedStrings.xml")
                Dim strings As List(Of String) = If(sharedStrings Is Nothing, New List(Of String), sharedStrings.Root.Elements(main + "si").Select(Function(si) String.Concat(si.Descendants(main + "t").Select(Function(t) t.Value))).ToList())
                Dim targets = part("xl/_rels/workbook.xml.rels").Root.Elements(packageRelations + "Relationship").ToDictionary(Function(r) CStr(r.Attribute("Id")), Function(r) CStr(r.Attribute("Target")).TrimStart("/"c).Replace("xl/", ""))
                For Each sheetEntry In part("xl/workbook.xml").Root.Element(main + "sheets").Elements(main + "sheet")
                    Dim sheet As New Worksheet(workbook, CStr(sheetEntry.Attribute("name")))
                    For Each row In part("xl/" & targets(CStr(sheetEntry.Attribute(relations + "id")))).Descendants(main + "row")
                        sheet.Rows.Add(row.Elements(main + "c").Select(
                            Function(c)
                                Select Case CStr(c.Attribute("t"))
                                    Case "s" : Return strings(CInt(c.Element(main + "v").Value))
                                    Case "inlineStr" : Return String.Concat(c.Descendants(main + "t").Select(Function(t) t.Value))
                                    Case Else : Return If(c.Element(main + "v")?.Value, "")
                                End Select
                            End Function).ToList())
                    Next
                    workbook.Worksheets.Sheets.Add(sheet)
                Next
            End Using
        End Sub

    End Class

    Public Class Workbook

        Friend ReadOnly Name As String
        Public ReadOnly Property Worksheets As New Sheets

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        ''' <summary>
        ''' Prints every worksheet, each from a new page, as one job ("" for the default printer).
        ''' </summary>
        Public Sub PrintOut(Optional ByVal ActivePrinter As String = "")
            PrintPages(Paginate(Worksheets.Sheets.Select(Function(s) s.Lines()), ActivePrinter), ActivePrinter, Name)
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Boolean = False)
        End Sub

    End Class

    Public Class Sheets

        Friend ReadOnly Sheets As New List(Of Worksheet)

        Public ReadOnly Property Count As Integer
            Get
                Return Sheets.Count
            End Get
        End Property

        ''' <summary>
        ''' The worksheet at this place, from 1.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As Worksheet
            Get
                Return Sheets(index - 1)
            End Get
        End Property

    End Class

    Public Class Worksheet

        Private ReadOnly m_workbook As Workbook
        Friend ReadOnly Name As String
        Friend ReadOnly Rows As New List(Of List(Of String))

        Friend Sub New(ByVal workbook As Workbook, ByVal name As String)
            m_workbook = workbook
            Me.Name = name
        End Sub

        Friend Function Lines() As List(Of String)
            Return Rows.Select(Function(r) String.Join("  ", r)).ToList()
        End Function

        ''' <summary>
        ''' Prints the worksheet's rows ("" for the default printer).
        ''' </summary>
        Public Sub PrintOut(Optional ByVal ActivePrinter As String = "")
            PrintPages(Paginate({Lines()}, ActivePrinter), ActivePrinter, m_workbook.Name & " - " & Name)
        End Sub

    End Class

End Namespace
