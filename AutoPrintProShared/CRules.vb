''' <summary>
''' The set of print rules and their XML file.
''' </summary>
Public Class CRules

    Private m_rules As New List(Of CRule)

    ''' <summary>
    ''' The active rules file: the app data folder and AutoPrintProRules.xml.
    ''' </summary>
    Public Shared Function FetchRulesLocation() As String
        Return YSUtil_GetAppDataFolder(False) & "AutoPrintProRules.xml"
    End Function

    ''' <summary>
    ''' Loads the rules of the file ("" for the active one). Without an active file yet the set is
    ''' empty and the result True; a missing, unreadable or malformed file gives False.
    ''' </summary>
    Public Function Load(ByVal fileName As String) As Boolean
        If fileName = "" Then
            fileName = FetchRulesLocation()
            If Not File.Exists(fileName) Then
                m_rules = New List(Of CRule)
                Return True
            End If
        End If
        Try
            Dim root As XElement = XElement.Load(fileName)
            If root.Name.LocalName <> "AutoPrintProRules" Then Return False
            m_rules = root.Elements("Rule").Select(Function(e) CRule.FromElement(e)).ToList()
            Return True
        Catch ex As Exception
            WriteLog("Load", "Could not load " & fileName & ": " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves the rules into the file ("" for the active one).
    ''' </summary>
    Public Function Save(ByVal fileName As String) As Boolean
        If fileName = "" Then fileName = FetchRulesLocation()
        Try
            Dim root As New XElement("AutoPrintProRules", m_rules.Select(Function(r) r.ToElement()))
            root.Save(fileName)
            Return True
        Catch ex As Exception
            WriteLog("Save", "Could not save " & fileName & ": " & ex.Message)
            Return False
        End Try
    End Function

    Public ReadOnly Property Count As Integer
        Get
            Return m_rules.Count
        End Get
    End Property

    Public ReadOnly Property Item(ByVal index As Integer) As CRule
        Get
            Return m_rules(index)
        End Get
    End Property

    Public Sub Add(ByVal rule As CRule)
        m_rules.Add(rule)
    End Sub

    ''' <summary>
    ''' The rule with this RuleId, or Nothing.
    ''' </summary>
    Public Function Find(ByVal ruleId As Integer) As CRule
        Return m_rules.FirstOrDefault(Function(r) r.RuleId = ruleId)
    End Function

    Public Function FindByTag(ByVal tag As String) As CRule
        Return m_rules.FirstOrDefault(Function(r) r.Tag = tag)
    End Function

    ''' <summary>
    ''' Removes the rule with this RuleId; each rule after it moves down one id, so the ids stay 1..Count.
    ''' </summary>
    Public Sub RemoveByRuleId(ByVal ruleId As Integer)
        m_rules.RemoveAll(Function(r) r.RuleId = ruleId)
        For Each rule As CRule In m_rules.Where(Function(r) r.RuleId > ruleId)
            rule.RuleId -= 1
        Next
    End Sub

    Private Shared Sub WriteLog(ByVal functionName As String, ByVal msg As String)
        Dim log As New CLog
        log.SaveMessage("AutoPrintProShared.CRules", functionName, msg, True)
    End Sub

End Class
