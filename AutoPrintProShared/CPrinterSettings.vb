''' <summary>
''' The printer and page settings of a rule: the printer and page setup dialogs, and the page
''' settings file "PageSettings - name.xml" in the app data folder that the prints read.
''' </summary>
Public Class CPrinterSettings

    ''' <summary>
    ''' The print dialog on the current printer: the chosen printer's name, or the current one on
    ''' Cancel.
    ''' </summary>
    Public Function PrinterSetup(ByVal currentName As String) As String
        Using dialog As New System.Windows.Forms.PrintDialog
            dialog.PrinterSettings = New PrinterSettings
            If IsInstalled(currentName) Then dialog.PrinterSettings.PrinterName = currentName
            dialog.UseEXDialog = True
            If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then Return dialog.PrinterSettings.PrinterName
        End Using
        Return currentName
    End Function

    ''' <summary>
    ''' The page setup dialog on the printer's saved page settings; OK saves them.
    ''' </summary>
    Public Sub PageSetup(ByVal printerName As String)
        Dim pageSettings As PageSettings = ReadPageSettings(SettingsFileName(printerName))
        Using dialog As New System.Windows.Forms.PageSetupDialog
            dialog.PageSettings = pageSettings
            dialog.PrinterSettings = pageSettings.PrinterSettings
            dialog.EnableMetric = False
            If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then SavePageSettings(printerName, dialog.PageSettings)
        End Using
    End Sub

    ''' <summary>
    ''' Writes the printer's default page settings when it has no page settings file yet.
    ''' </summary>
    Public Sub CheckPrinterSetup(ByVal printerName As String)
        If Not File.Exists(YSUtil_GetAppDataFolder(False) & SettingsFileName(printerName)) Then
            SavePageSettings(printerName, ReadPageSettings(SettingsFileName(printerName)))
        End If
    End Sub

    Public Shared Function SettingsFileName(ByVal printerName As String) As String
        Return "PageSettings - " & YSUtil_MakeValidFileName(printerName) & ".xml"
    End Function

    ''' <summary>
    ''' The page settings saved under this file name in the app data folder; without the file,
    ''' the defaults of the printer that the name carries ("PageSettings - name.xml"), else of the
    ''' default printer.
    ''' </summary>
    Public Shared Function ReadPageSettings(ByVal fileName As String) As PageSettings
        Dim fullName As String = YSUtil_GetAppDataFolder(False) & fileName
        Dim saved As XElement = If(File.Exists(fullName), XElement.Load(fullName), Nothing)
        Dim printerName As String = ""
        If saved IsNot Nothing Then
            printerName = saved.Element("PrinterName").Value
        ElseIf fileName.StartsWith("PageSettings - ") Then
            printerName = Path.GetFileNameWithoutExtension(fileName).Substring("PageSettings - ".Length)
        End If
        Dim printerSettings As New PrinterSettings
        For Each installed As String In PrinterSettings.InstalledPrinters
            If installed = printerName OrElse YSUtil_MakeValidFileName(installed) = printerName Then printerSettings.PrinterName = installed
        Next
        Dim pageSettings As New PageSettings(printerSettings)
        If saved Is Nothing Then Return pageSettings
        For Each size As PaperSize In printerSettings.PaperSizes
            If size.PaperName = saved.Element("PaperName").Value Then pageSettings.PaperSize = size
        Next
        pageSettings.Landscape = CBool(saved.Element("Landscape").Value)
        pageSettings.Margins = New Margins(CInt(saved.Element("MarginLeft").Value), CInt(saved.Element("MarginRight").Value),
                                           CInt(saved.Element("MarginTop").Value), CInt(saved.Element("MarginBottom").Value))
        Return pageSettings
    End Function

    Private Shared Sub SavePageSettings(ByVal printerName As String, ByVal pageSettings As PageSettings)
        Dim saved As New XElement("PageSettings",
            New XElement("PrinterName", pageSettings.PrinterSettings.PrinterName),
            New XElement("PaperName", pageSettings.PaperSize.PaperName),
            New XElement("Landscape", pageSettings.Landscape),
            New XElement("MarginLeft", pageSettings.Margins.Left),
            New XElement("MarginRight", pageSettings.Margins.Right),
            New XElement("MarginTop", pageSettings.Margins.Top),
            New XElement("MarginBottom", pageSettings.Margins.Bottom))
        saved.Save(YSUtil_GetAppDataFolder(False) & SettingsFileName(printerName))
    End Sub

    Private Shared Function IsInstalled(ByVal printerName As String) As Boolean
        Return PrinterSettings.InstalledPrinters.Cast(Of String)().Contains(printerName)
    End Function

End Class
