Imports ElnetoShared

''' <summary>
''' Lists the installed printers; OK hands the chosen one on through NewPrinterName.
''' </summary>
Public Class frmChangePrinters

    ''' <summary>
    ''' Lists the installed printers with the default one preselected, and on OK keeps the chosen
    ''' name, which the caller reads through NewPrinterName after the dialog closes.
    ''' </summary>
    Private m_newPrinterName As String = ""

    Public ReadOnly Property NewPrinterName() As String
        Get
            Return m_newPrinterName
        End Get
    End Property

    Private Sub frmChangePrinters_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CYSUtil.YSUtil_SetTheme(Me)
        lstPrinters.Items.Clear()
        For Each printerName As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            lstPrinters.Items.Add(printerName)
        Next
        ' Selection is set by name, so it matches only an entry whose text equals the default
        ' printer name.
        lstPrinters.SelectedItem = GlobalToProp.DefaultPrinterName()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' With nothing selected the name stays empty, yet the dialog still returns OK.
        If lstPrinters.SelectedItem IsNot Nothing Then m_newPrinterName = lstPrinters.SelectedItem.ToString()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
