''' <summary>
''' Shared constants and helpers for the component: its section and display names, key strings for
''' width-grid rule and grid sort settings, a public save flag, a default-printer lookup, and a log
''' writer that files every message under the section name.
''' </summary>
Module GlobalToProp

    Public Const m_section As String = "AutoPrintPro"
    Public Const m_friendlyName As String = "Auto Print Pro"
    ' Property names for User Settings
    Public Const m_prefWidthGridRulesEnabled As String = "WidthGridRulesEnabled"
    Public Const m_prefWidthGridRulesTag As String = "WidthGridRulesTag"
    Public Const m_prefWidthGridRulesDateCreated As String = "WidthGridRulesDateCreated"
    Public Const m_prefWidthGridRulesDateLastUsed As String = "WidthGridRulesDateLastUsed"
    Public Const m_prefWidthGridRulesFolderName As String = "WidthGridRulesFolderName"
    Public Const m_prefWidthGridRulesPrinterName As String = "WidthGridRulesPrinterName"
    Public Const m_prefWidthGridRulesConditions As String = "WidthGridRulesConditions"
    Public Const m_prefWidthGridRulesActions As String = "WidthGridRulesActions"
    Public Const m_prefWidthGridRulesExceptions As String = "WidthGridRulesExceptions"
    Public Const m_prefGridRulesSortColumn As String = "GridRulesSortColumn"
    Public Const m_prefGridRulesSortFlags As String = "GridRulesSortFlags"
    Public m_YesSaveWanted As Boolean
    ''' <summary>
    ''' A new PrinterSettings starts on the system default printer, so its PrinterName is that
    ''' printer's name; any exception returns an empty string instead.
    ''' </summary>
    Public Function DefaultPrinterName() As String
        Dim setting As New Printing.PrinterSettings
        Try
            Return setting.PrinterName
        Catch ex As Exception
            Return ""
        Finally
            setting = Nothing
        End Try
    End Function

    Public Sub WriteToLog(functionName As String, msg As String)
        Dim log As New ElnetoShared.CLog
        ' Each message is recorded under m_section together with the caller-supplied function
        ' name.
        Call log.SaveMessage(m_section, functionName, msg, False)
        log = Nothing
    End Sub

End Module
