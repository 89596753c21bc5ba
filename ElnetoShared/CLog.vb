''' <summary>
''' Appends messages to the log file in the app data folder, each tagged with its section.
''' </summary>
Public Class CLog

    Public Shared ReadOnly Property LogFileName() As String
        Get
            Return CYSUtil.YSUtil_GetAppDataFolder(False) & "ElnetoLog.txt"
        End Get
    End Property

    Public Sub SaveMessage(ByVal section As String, ByVal functionName As String, ByVal msg As String, ByVal isError As Boolean)
        Dim line As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & section & "." & functionName & vbTab & If(isError, "ERROR: ", "") & msg
        SyncLock GetType(CLog)
            File.AppendAllText(LogFileName, line & Environment.NewLine)
        End SyncLock
    End Sub

End Class
