''' <summary>
''' Shared helpers of the Elneto programs: messages, file names, the current profile, the app
''' data and temp folders, language strings and themes.
''' </summary>
Public Module CYSUtil

    Public Function YSUtil_MsgBox(ByVal prompt As String, Optional ByVal buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal title As String = "") As MsgBoxResult
        Dim log As New CLog
        log.SaveMessage("ElnetoShared", title, prompt, True)
        Return MsgBox(prompt, buttons, title)
    End Function

    ''' <summary>
    ''' Every character that a Windows file name may not hold becomes an underscore.
    ''' </summary>
    Public Function YSUtil_MakeValidFileName(ByVal name As String) As String
        Dim result As New System.Text.StringBuilder
        For Each c As Char In If(name, "")
            If "\/:*?""<>|".IndexOf(c) >= 0 OrElse Char.IsControl(c) Then
                result.Append("_"c)
            Else
                result.Append(c)
            End If
        Next
        Return result.ToString()
    End Function

    ''' <summary>
    ''' The app title is the current profile.
    ''' </summary>
    Public Function YSUtil_GetAppTitle() As String
        Return GetSetting("ElnetoSoftware", "ElnetoSoftware", "CurrentProfile", "ElnetoSoftware - Outlook")
    End Function

    ''' <summary>
    ''' The folder of the programs' data files, created when missing; the path ends with a
    ''' separator.
    ''' </summary>
    Public Function YSUtil_GetAppDataFolder(ByVal allUsers As Boolean) As String
        Dim root As String = Environment.GetFolderPath(If(allUsers, Environment.SpecialFolder.CommonApplicationData, Environment.SpecialFolder.ApplicationData))
        Return EnsureFolder(Path.Combine(root, "ElnetoSoftware"))
    End Function

    ''' <summary>
    ''' The folder for temporary files, created when missing; the path ends with a separator.
    ''' </summary>
    Public Function YSUtil_GetTempFolderPath() As String
        Return EnsureFolder(Path.Combine(Path.GetTempPath(), "ElnetoSoftware"))
    End Function

    ''' <summary>
    ''' Creates a new empty .tmp file in the temp folder and returns its path.
    ''' </summary>
    Public Function YSUtil_GetTempFileName(ByVal prefix As String) As String
        Dim fileName As String = YSUtil_GetTempFolderPath() & prefix & Guid.NewGuid().ToString("N") & ".tmp"
        File.WriteAllBytes(fileName, New Byte() {})
        Return fileName
    End Function

    ''' <summary>
    ''' Fills the dictionary with the strings of the product's language file, one "id=text" a
    ''' line, which sits beside this library.
    ''' </summary>
    Public Sub YSUtil_LoadLanguageStrings(ByRef strings As Dictionary(Of String, String), ByVal product As String)
        strings = New Dictionary(Of String, String)
        Dim fileName As String = Path.Combine(Path.GetDirectoryName(GetType(CLog).Assembly.Location), product & ".lang")
        If Not File.Exists(fileName) Then Return
        For Each line As String In File.ReadAllLines(fileName)
            Dim pos As Integer = line.IndexOf("="c)
            If pos > 0 Then strings(line.Substring(0, pos).Trim()) = line.Substring(pos + 1).Replace("\n", vbCrLf)
        Next
    End Sub

    ''' <summary>
    ''' The text for the key, or "" when the key or the dictionary is missing.
    ''' </summary>
    Public Function YSUtil_GetHelpForControl(ByVal texts As Dictionary(Of String, String), ByVal key As String) As String
        Dim text As String = ""
        If texts IsNot Nothing AndAlso key IsNot Nothing AndAlso texts.TryGetValue(key, text) Then Return text
        Return ""
    End Function

    ''' <summary>
    ''' Gives the window and its controls the system's dialog colours.
    ''' </summary>
    Public Sub YSUtil_SetTheme(ByVal target As Control)
        target.BackColor = SystemColors.Control
        target.ForeColor = SystemColors.ControlText
    End Sub

    Private Function EnsureFolder(ByVal folder As String) As String
        Directory.CreateDirectory(folder)
        Return folder & Path.DirectorySeparatorChar
    End Function

End Module
