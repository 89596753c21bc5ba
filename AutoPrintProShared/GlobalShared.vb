''' <summary>
''' What the module's parts share: the host's engine and small file and type helpers.
''' </summary>
Public Module GlobalShared

    ''' <summary>
    ''' The host's engine object (olApp, YSSendMessageToModule), called late bound; the host sets it.
    ''' </summary>
    Public m_engine As Object

    ''' <summary>
    ''' Deletes the file when it is there.
    ''' </summary>
    Public Sub MyDeleteFile(ByVal fileName As String)
        If File.Exists(fileName) Then File.Delete(fileName)
    End Sub

    ''' <summary>
    ''' The type name of a mail-client item, such as MailItem.
    ''' </summary>
    Public Function OutlookTypeName(ByVal item As Object) As String
        Return TypeName(item)
    End Function

End Module
