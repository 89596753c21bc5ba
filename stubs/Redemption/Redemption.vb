' Stand-in for the MAPI library Redemption: a session over the same mailbox folder on disk as the
' mail-client stand-in, and over loose .msg files. Messages are read with MsgReader; Save keeps
' the read state and categories beside the message file; Move moves the file into another folder.

Public Enum RedemptionSaveAsType
    olMSG = 3
    olRFC822 = 1024
End Enum

<System.Runtime.InteropServices.ProgId("SSOutlook.SSRDOSession")>
Public Class RDOSession

    Private m_root As String = ""

    ''' <summary>
    ''' The mail client's session handle: the store's folder.
    ''' </summary>
    Public Property MAPIOBJECT As Object
        Get
            Return m_root
        End Get
        Set(ByVal value As Object)
            ' This stub keeps a folder path, as a string, in MAPIOBJECT. In Redemption, MAPIOBJECT
            ' takes the mail client's MAPI session object.
            m_root = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' The mailbox owner: the store's name.
    ''' </summary>
    Public ReadOnly Property CurrentUser As RDOAddressEntry
        Get
            Return New RDOAddressEntry With {.Name = Path.GetFileName(m_root)}
        End Get
    End Property

    Public Function GetRDOObjectFromOutlookObject(ByVal outlookObject As Object) As RDOMail
        Dim item As Microsoft.Office.Interop.Outlook.MessageItem = outlookObject
        Return New RDOMail(item.FilePath, item.EntryID)
    End Function

    Public Function GetMessageFromMsgFile(ByVal fileName As String, Optional ByVal create As Boolean = False) As RDOMail
        ' This stub ignores the create argument. In Redemption, True creates a new MSG file.
        Return New RDOMail(fileName, fileName)
    End Function

    ''' <summary>
    ''' The store folder with this EntryID; fails for an unknown one.
    ''' </summary>
    Public Function GetFolderFromID(ByVal entryID As String, Optional ByVal storeID As Object = Nothing) As RDOFolder
        ' This stub ignores storeID and looks for the folder only under the one store folder.
        Dim folder As String = Path.Combine(m_root, entryID)
        If entryID = "" OrElse entryID.Contains("..") OrElse Not Directory.Exists(folder) Then
            Throw New System.Runtime.InteropServices.COMException("The folder " & entryID & " could not be found.")
        End If
        Return New RDOFolder With {.FullPath = folder, .EntryID = entryID, .Name = Path.GetFileName(folder)}
    End Function

End Class

Public Class RDOAddressEntry
    Public Property Name As String
End Class

Public Class RDOFolder
    Friend FullPath As String
    Public Property Name As String
    Public Property EntryID As String
End Class

Public Class RDOMail

    Private ReadOnly m_message As OutlookStandIn.MessageFile
    Private m_entryID As String

    Friend Sub New(ByVal fileName As String, ByVal entryID As String)
        m_message = New OutlookStandIn.MessageFile(fileName)
        m_entryID = entryID
    End Sub

    Public ReadOnly Property EntryID As String
        Get
            Return m_entryID
        End Get
    End Property

    Public Property MessageClass As String
        Get
            Return m_message.MessageClass
        End Get
        Set(ByVal value As String)
            m_message.MessageClass = value
        End Set
    End Property

    Public ReadOnly Property Subject As String
        Get
            Return m_message.Subject
        End Get
    End Property

    Public ReadOnly Property SenderName As String
        Get
            Return m_message.Sender.Name
        End Get
    End Property

    Public ReadOnly Property SenderEmailAddress As String
        Get
            Return m_message.Sender.Email
        End Get
    End Property

    Public ReadOnly Property [To] As String
        Get
            Return String.Join("; ", m_message.ToRecipients.Select(Function(a) a.Name))
        End Get
    End Property

    Public ReadOnly Property CC As String
        Get
            Return String.Join("; ", m_message.CcRecipients.Select(Function(a) a.Name))
        End Get
    End Property

    ''' <summary>
    ''' The To recipients, then the CC recipients.
    ''' </summary>
    Public ReadOnly Property Recipients As RDORecipients
        Get
            ' This stub leaves out BCC recipients. Redemption's Recipients lists every recipient
            ' of the message.
            Return New RDORecipients(m_message.ToRecipients.Select(Function(a) New RDORecipient With {.Name = a.Name, .Address = a.Email, .Type = 1}).Concat(
                                     m_message.CcRecipients.Select(Function(a) New RDORecipient With {.Name = a.Name, .Address = a.Email, .Type = 2})))
        End Get
    End Property

    Public ReadOnly Property SentOn As DateTime
        Get
            Return m_message.SentOn
        End Get
    End Property

    Public ReadOnly Property ReceivedTime As DateTime
        Get
            Return m_message.ReceivedTime
        End Get
    End Property

    Public ReadOnly Property Body As String
        Get
            Return m_message.Body
        End Get
    End Property

    Public ReadOnly Property Attachments As RDOAttachments
        Get
            Return New RDOAttachments(m_message.Attachments.Select(Function(a) New RDOAttachment(a)))
        End Get
    End Property

    Public Property Categories As String
        Get
            Return m_message.Categories
        End Get
        Set(ByVal value As String)
            m_message.Categories = value
        End Set
    End Property

    Public Property UnRead As Boolean
        Get
            Return m_message.UnRead
        End Get
        Set(ByVal value As Boolean)
            m_message.UnRead = value
        End Set
    End Property

    ''' <summary>
    ''' Loads an .eml file's content into the message.
    ''' </summary>
    Public Sub Import(ByVal fileName As String, ByVal type As RedemptionSaveAsType)
        ' This stub ignores the type argument and always reads the file as .eml. Redemption reads
        ' the file in the format that type names.
        m_message.Import(fileName)
    End Sub

    Public Sub Save()
        m_message.SaveState()
    End Sub

    ''' <summary>
    ''' Moves the message into the folder.
    ''' </summary>
    Public Function Move(ByVal destination As RDOFolder) As RDOMail
        m_message.MoveTo(destination.FullPath)
        m_entryID = destination.EntryID & "/" & Path.GetFileName(m_message.FilePath)
        Return Me
    End Function

End Class

Public Class RDORecipient
    Public Property Name As String
    Public Property Address As String
    ''' <summary>1 for To, 2 for CC.</summary>
    Public Property Type As Integer
End Class

Public Class RDORecipients
    Inherits List(Of RDORecipient)

    Friend Sub New(ByVal recipients As IEnumerable(Of RDORecipient))
        MyBase.New(recipients)
    End Sub
End Class

Public Class RDOAttachment

    Private ReadOnly m_file As OutlookStandIn.MessageFile.AttachedFile

    Friend Sub New(ByVal attachedFile As OutlookStandIn.MessageFile.AttachedFile)
        m_file = attachedFile
    End Sub

    Public ReadOnly Property FileName As String
        Get
            Return m_file.FileName
        End Get
    End Property

    Public Sub SaveAsFile(ByVal fileName As String)
        File.WriteAllBytes(fileName, m_file.Data)
    End Sub

End Class

Public Class RDOAttachments
    Inherits List(Of RDOAttachment)

    Friend Sub New(ByVal attachments As IEnumerable(Of RDOAttachment))
        MyBase.New(attachments)
    End Sub
End Class
