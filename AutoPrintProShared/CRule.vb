''' <summary>
''' One print rule: the folders it watches, the conditions a message must meet, what to print,
''' the printer and the options of each kind of print, and what to do after printing.
''' </summary>
Partial Public Class CRule

    ''' <summary>
    ''' Integer with a setter, so Settings includes it and the XML holds it; CopyRuleTo is the one
    ''' place that keeps the target's own value instead of copying it.
    ''' </summary>
    Public Property RuleId As Integer
    Public Property Enabled As Boolean
    Public Property Tag As String = ""
    Public Property DateCreated As Date
    Public Property DateModified As Date
    Public Property DateLastUsed As Date
    ''' <summary>
    ''' Not a plain type, so Settings skips it; ToElement, FromElement and CopyRuleTo each handle
    ''' the folders in a step of their own. The setter lets it become Nothing, which
    ''' MonitoredFolderListAsText allows for.
    ''' </summary>
    Public Property MonitoredFolderList As New COutlookFolders

    ''' <summary>
    ''' When set, ConditionsHold and ConditionsAsText return before looking at any other condition,
    ''' so the other flags and values are kept but have no effect.
    ''' </summary>
    Public Property ConditionTypeAllWanted As Boolean
    Public Property ConditionTypeSenderNameWanted As Boolean
    Public Property ConditionSenderNameValue As String = ""
    Public Property ConditionTypeSenderAddressWanted As Boolean
    Public Property ConditionSenderAddressValue As String = ""
    Public Property ConditionTypeSubjectWanted As Boolean
    Public Property ConditionSubjectValue As String = ""
    Public Property ConditionTypeToWanted As Boolean
    Public Property ConditionToValue As String = ""

    ''' <summary>
    ''' The filter is a ';'-separated list of Like patterns read by MatchesAny; an empty filter
    ''' matches no attachment.
    ''' </summary>
    Public Property WhatToPrintEmailWanted As Boolean
    Public Property WhatToPrintAttachmentsWanted As Boolean
    Public Property WhatToPrintAttachmentsFilter As String = ""

    ''' <summary>
    ''' Print uses the default printer instead when this is empty or when
    ''' OptionsAlwaysUseTheDefaultPrinterWanted is on.
    ''' </summary>
    Public Property SettingsPrinterName As String = ""
    Public Property SettingsSetCategoryWhenSuccessfullyPrinted As String = ""
    Public Property SettingsSetCategoryWhenFailureToPrint As String = ""

    ''' <summary>
    ''' Seconds to wait after each successful print; Pause does nothing for 0 or less.
    ''' </summary>
    Public Property OptionsPauseForNSeconds As Integer
    Public Property OptionsAlwaysUseTheDefaultPrinterWanted As Boolean
    Public Property OptionsMarkEmailAsReadWanted As Boolean
    ''' <summary>
    ''' The move itself uses only the entry and store ids, and only when the entry id is not empty;
    ''' name and path serve the log and ActionsAsText.
    ''' </summary>
    Public Property OptionsMoveToFolderWanted As Boolean
    Public Property OptionsMoveToFolderName As String = ""
    Public Property OptionsMoveToFolderPath As String = ""
    Public Property OptionsMoveToFolderEntryId As String = ""
    Public Property OptionsMoveToFolderStoreId As String = ""

    ''' <summary>0 all pages, 1 odd, 2 even; From/To 0 means every page.</summary>
    Public Property OptionsEmailPageTypes As Integer
    ''' <summary>
    ''' Both must be above 0 for the range to count; ChosenPages then caps To at the page count.
    ''' </summary>
    Public Property OptionsEmailPageFrom As Integer
    Public Property OptionsEmailPageTo As Integer
    Public Property OptionsRemoveEmailHeaderWanted As Boolean
    Public Property OptionsAddPageNumbersToEmailsWanted As Boolean
    ''' <summary>Top, Center or Bottom.</summary>
    Public Property OptionsAddPageNumbersLocationVertical As String = "Bottom"
    ''' <summary>Left, Center or Right.</summary>
    Public Property OptionsAddPageNumbersLocationHorizontal As String = "Center"
    Public Property OptionsMailboxOwnerNameWanted As Boolean
    Public Property OptionsIncludeHeaderWanted As Boolean = True
    ''' <summary>
    ''' Only this exact text is compared against "recipient names with email addresses" in
    ''' PrintEmail; any other value gives names without addresses.
    ''' </summary>
    Public Property OptionsHeaderStyle As String = "recipient names only (Outlook default)"

    ''' <summary>
    ''' Word's PrintOut receives the page type unchanged; From and To go to it only when both are
    ''' above 0.
    ''' </summary>
    Public Property OptionsWordPageTypes As Integer
    Public Property OptionsWordPageFrom As Integer
    Public Property OptionsWordPageTo As Integer
    Public Property OptionsWordPassword As String = ""
    Public Property OptionsExcelPassword As String = ""
    ''' <summary>0 all worksheets, 1 the first, -1 the last.</summary>
    Public Property OptionsExcelWorksheetsToPrint As Integer
    ''' <summary>
    ''' "Word" sends .htm and .html attachments to Word; any other value sends them to PrintHtml.
    ''' </summary>
    Public Property OptionsHTMLPrintMethod As String = "Default"

    ''' <summary>
    ''' PrintPdf writes these to the registry for PrintHelperEx before each PDF is printed.
    ''' </summary>
    Public Property OptionsPDFPageTypes As Integer
    Public Property OptionsPDFPageFrom As Integer
    Public Property OptionsPDFPageTo As Integer
    Public Property OptionsPDFReversePageOrderWanted As Boolean
    Public Property OptionsPDFAutoCenterWanted As Boolean
    Public Property OptionsPDFAutoRotateWanted As Boolean
    Public Property OptionsPDFOffsetHardMarginsWanted As Boolean
    Public Property OptionsPDFPassword As String = ""
    ''' <summary>"BuiltIn" or "Basic".</summary>
    Public Property OptionsPDFPrintStyle As String = "BuiltIn"
    ''' <summary>0 no scaling, 1 reduce to fit, 2 scale to fit.</summary>
    Public Property OptionsPDFPageScaling As Integer = 1
    ''' <summary>Bits: 1 annotations, 2 form fields, 4 images, 8 text, 16 shapes.</summary>
    Public Property OptionsPDFItemsToRender As Integer = 31
    ''' <summary>0 colour, 1 monochrome.</summary>
    Public Property OptionsPDFImageColorMode As Integer

    Public Property OptionsImagePageTypes As Integer
    Public Property OptionsImagePageFrom As Integer
    Public Property OptionsImagePageTo As Integer
    Public Property OptionsImageAutoRotateWanted As Boolean
    Public Property OptionsImageOffsetHardMarginsWanted As Boolean
    ''' <summary>0 left, 1 center, 2 right.</summary>
    Public Property OptionsImagePagePositionHorizontal As Integer = 1
    ''' <summary>0 top, 1 center, 2 bottom.</summary>
    Public Property OptionsImagePagePositionVertical As Integer = 1
    ''' <summary>0 no scaling, 1 reduce to fit, 2 scale to fit.</summary>
    Public Property OptionsImagePageScaling As Integer = 1

    ''' <summary>
    ''' The settings that the XML holds and CopyRuleTo copies: every plain property.
    ''' </summary>
    Private Shared ReadOnly Property Settings As IEnumerable(Of PropertyInfo)
        Get
            ' Public writable String, Integer, Boolean and Date properties, ordered by metadata
            ' token so the XML order does not rest on GetProperties' order. The list is rebuilt on
            ' each read, so a new property of one of these types is saved, loaded and copied with
            ' no other change.
            Return GetType(CRule).GetProperties().Where(Function(p) p.CanWrite AndAlso (p.PropertyType Is GetType(String) OrElse p.PropertyType Is GetType(Integer) OrElse p.PropertyType Is GetType(Boolean) OrElse p.PropertyType Is GetType(Date))).OrderBy(Function(p) p.MetadataToken)
        End Get
    End Property

    Public Function AsXML() As String
        ' The rule as an XML string, such as "<Rule><RuleId>3</RuleId>…</Rule>".
        Return ToElement().ToString()
    End Function

    Friend Function ToElement() As XElement
        ' One child element per setting, named after its property.
        Dim element As New XElement("Rule")
        For Each setting In Settings
            Dim value As Object = setting.GetValue(Me, Nothing)
            ' Dates use the round-trip "o" format with invariant culture so FromElement reads them
            ' back exactly; other values go through CStr, so Enabled = True becomes
            ' <Enabled>True</Enabled>.
            element.Add(New XElement(setting.Name, If(TypeOf value Is Date, CDate(value).ToString("o", CultureInfo.InvariantCulture), CStr(value))))
        Next
        ' Each folder becomes a Folder element with four attributes, all inside a single
        ' MonitoredFolderList element.
        element.Add(New XElement("MonitoredFolderList", MonitoredFolderList.Select(Function(f) New XElement("Folder", New XAttribute("Name", f.Name), New XAttribute("EntryId", f.EntryId), New XAttribute("StoreId", f.StoreId), New XAttribute("FullPathName", f.FullPathName)))))
        Return element
    End Function

    ''' <summary>
    ''' Starts from a new CRule, so a missing element leaves that property at its default
    ''' (OptionsPDFPageScaling 1, OptionsIncludeHeaderWanted True). A value that fails to parse
    ''' throws out of this function.
    ''' </summary>
    Friend Shared Function FromElement(ByVal element As XElement) As CRule
        Dim rule As New CRule
        For Each setting In Settings
            Dim value As XElement = element.Element(setting.Name)
            If value Is Nothing Then Continue For
            If setting.PropertyType Is GetType(Date) Then
                ' RoundtripKind brings back the Kind recorded by the "o" format.
                setting.SetValue(rule, Date.Parse(value.Value, CultureInfo.InvariantCulture, DateTimeStyles.RoundtripKind), Nothing)
            Else
                ' Convert.ChangeType with invariant culture turns "True" into a Boolean and "12"
                ' into an Integer.
                setting.SetValue(rule, Convert.ChangeType(value.Value, setting.PropertyType, CultureInfo.InvariantCulture), Nothing)
            End If
        Next
        For Each folder In element.Elements("MonitoredFolderList").Elements("Folder")
            ' A missing attribute leaves that folder property Nothing rather than "".
            rule.MonitoredFolderList.Add(New COutlookFolder With {.Name = folder.@Name, .EntryId = folder.@EntryId, .StoreId = folder.@StoreId, .FullPathName = folder.@FullPathName})
        Next
        Return rule
    End Function

    ''' <summary>
    ''' Gives the other rule every setting and folder of this one, its own RuleId kept.
    ''' </summary>
    Public Sub CopyRuleTo(ByVal other As CRule)
        ' The settings loop overwrites RuleId, so it is saved here and put back after the loop.
        Dim ruleId As Integer = other.RuleId
        For Each setting In Settings
            setting.SetValue(other, setting.GetValue(Me, Nothing), Nothing)
        Next
        other.RuleId = ruleId
        ' A new list, so the two rules never share one list object.
        other.MonitoredFolderList = New COutlookFolders
        For Each folder In MonitoredFolderList
            ' New folder objects, so a later FetchOutlookFolder rewriting one rule's ids and path
            ' leaves the other rule's untouched.
            other.MonitoredFolderList.Add(New COutlookFolder With {.Name = folder.Name, .EntryId = folder.EntryId, .StoreId = folder.StoreId, .FullPathName = folder.FullPathName})
        Next
    End Sub

    ''' <summary>
    ''' The watched folders on one line.
    ''' </summary>
    Public Function MonitoredFolderListAsText() As String
        If MonitoredFolderList Is Nothing Then Return ""
        ' Each folder shows its full path, or its name when it has none, as in "\\Mailbox\Inbox;
        ' Orders".
        Return String.Join("; ", MonitoredFolderList.Select(Function(f) If(f.FullPathName <> "", f.FullPathName, f.Name)))
    End Function

    ''' <summary>
    ''' The conditions on one line.
    ''' </summary>
    Public Function ConditionsAsText() As String
        If ConditionTypeAllWanted Then Return "All e-mails"
        Dim parts As New List(Of String)
        If ConditionTypeSenderNameWanted Then parts.Add("sender name contains '" & ConditionSenderNameValue & "'")
        If ConditionTypeSenderAddressWanted Then parts.Add("sender address contains '" & ConditionSenderAddressValue & "'")
        If ConditionTypeSubjectWanted Then parts.Add("subject is like '" & ConditionSubjectValue & "'")
        If ConditionTypeToWanted Then parts.Add("To or CC contains '" & ConditionToValue & "'")
        ' Sender name "Bob" with subject "*invoice*" gives "If sender name contains 'Bob' and
        ' subject is like '*invoice*'". When no condition is checked the text is "No conditions",
        ' though ConditionsHold lets every message through in that case.
        Return If(parts.Count = 0, "No conditions", "If " & String.Join(" and ", parts))
    End Function

    ''' <summary>
    ''' What the rule prints and does afterwards, on one line.
    ''' </summary>
    Public Function ActionsAsText() As String
        Dim parts As New List(Of String)
        If WhatToPrintEmailWanted Then parts.Add("print the e-mail")
        If WhatToPrintAttachmentsWanted Then parts.Add("print attachments (" & WhatToPrintAttachmentsFilter & ")")
        If SettingsSetCategoryWhenSuccessfullyPrinted <> "" Then parts.Add("category '" & SettingsSetCategoryWhenSuccessfullyPrinted & "' when printed")
        If SettingsSetCategoryWhenFailureToPrint <> "" Then parts.Add("category '" & SettingsSetCategoryWhenFailureToPrint & "' when not printed")
        If OptionsMarkEmailAsReadWanted Then parts.Add("mark as read")
        If OptionsMoveToFolderWanted Then parts.Add("move to " & OptionsMoveToFolderPath)
        ' Empty when the rule asks for nothing; a move shows the saved path, not the folder name.
        Return String.Join("; ", parts)
    End Function

End Class
