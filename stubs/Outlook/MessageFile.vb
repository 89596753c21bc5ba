' Part of the mail-client stand-in: one message file (.msg or .eml) of the mailbox folder on disk,
' read with MsgReader. Its read state and categories are kept beside it in "<file>.state".

''' <summary>
''' The parts of a stored message that the mail client and the MAPI stand-ins show.
''' </summary>
Public Class MessageFile

    Public Class Address
        Public Name As String = ""
        Public Email As String = ""
    End Class

    Public Class AttachedFile
        Public FileName As String = ""
        Public Data As Byte() = New Byte() {}
    End Class

    Public FilePath As String
    Public Subject As String = ""
    Public Sender As New Address
    Public ToRecipients As New List(Of Address)
    Public CcRecipients As New List(Of Address)
    Public SentOn As DateTime
    Public ReceivedTime As DateTime
    Public Body As String = ""
    Public MessageClass As String = "IPM.Note"
    Public Attachments As New List(Of AttachedFile)
    Public Categories As String = ""
    Public UnRead As Boolean = True

    Public Sub New(ByVal path As String)
        FilePath = path
        Dim header(7) As Byte
        Using stream As FileStream = File.OpenRead(path)
            stream.Read(header, 0, header.Length)
        End Using
        ' A compound file (the .msg format) starts with D0 CF 11 E0; anything else is read as MIME.
        If header(0) = &HD0 AndAlso header(1) = &HCF Then ReadMsg(path) Else Import(path)
        LoadState()
    End Sub

    Private Sub ReadMsg(ByVal path As String)
        Using msg As New MsgReader.Outlook.Storage.Message(path)
            Subject = If(msg.Subject, "")
            If msg.Sender IsNot Nothing Then Sender = New Address With {.Name = If(msg.Sender.DisplayName, ""), .Email = If(msg.Sender.Email, "")}
            For Each recipient In msg.Recipients
                Dim entry As New Address With {.Name = If(recipient.DisplayName, ""), .Email = If(recipient.Email, "")}
                If recipient.Type.HasValue AndAlso recipient.Type.Value = MsgReader.Outlook.RecipientType.Cc Then CcRecipients.Add(entry) Else ToRecipients.Add(entry)
            Next
            SentOn = If(msg.SentOn.HasValue, msg.SentOn.Value.LocalDateTime, DateTime.MinValue)
            ReceivedTime = If(msg.ReceivedOn.HasValue, msg.ReceivedOn.Value.LocalDateTime, SentOn)
            Body = If(msg.BodyText, "")
            If msg.Categories IsNot Nothing Then Categories = String.Join(", ", msg.Categories)
            For Each part In msg.Attachments
                Dim attachment = TryCast(part, MsgReader.Outlook.Storage.Attachment)
                If attachment IsNot Nothing Then Attachments.Add(New AttachedFile With {.FileName = attachment.FileName, .Data = attachment.Data})
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Replaces the content with that of an RFC 822 (.eml) file.
    ''' </summary>
    Public Sub Import(ByVal emlPath As String)
        Dim eml = MsgReader.Mime.Message.Load(New FileInfo(emlPath))
        Subject = If(eml.Headers.Subject, "")
        If eml.Headers.From IsNot Nothing Then Sender = New Address With {.Name = eml.Headers.From.DisplayName, .Email = eml.Headers.From.Address}
        ToRecipients = eml.Headers.To.Select(Function(a) New Address With {.Name = a.DisplayName, .Email = a.Address}).ToList()
        CcRecipients = eml.Headers.Cc.Select(Function(a) New Address With {.Name = a.DisplayName, .Email = a.Address}).ToList()
        SentOn = eml.Headers.DateSent.LocalDateTime
        ReceivedTime = SentOn
        Body = If(eml.TextBody IsNot Nothing, eml.TextBody.GetBodyAsText(), If(eml.HtmlBody IsNot Nothing, eml.HtmlBody.GetBodyAsText(), ""))
        Attachments = eml.Attachments.Select(Function(a) New AttachedFile With {.FileName = a.FileName, .Data = a.Body}).ToList()
        If eml.Headers.ContentType IsNot Nothing AndAlso eml.Headers.ContentType.MediaType = "multipart/report" Then MessageClass = "REPORT.IPM.Note.NDR"
    End Sub

    Private ReadOnly Property StatePath As String
        Get
            Return FilePath & ".state"
        End Get
    End Property

    Private Sub LoadState()
        If Not File.Exists(StatePath) Then Return
        For Each line As String In File.ReadAllLines(StatePath)
            If line.StartsWith("UnRead=") Then UnRead = CBool(line.Substring(7))
            If line.StartsWith("Categories=") Then Categories = line.Substring(11)
        Next
    End Sub

    ''' <summary>
    ''' Keeps the read state and the categories beside the message file.
    ''' </summary>
    Public Sub SaveState()
        File.WriteAllLines(StatePath, {"UnRead=" & UnRead.ToString(), "Categories=" & Categories})
    End Sub

    ''' <summary>
    ''' Moves the message file (and its state) into another folder.
    ''' </summary>
    Public Sub MoveTo(ByVal folder As String)
        Dim target As String = Path.Combine(folder, Path.GetFileName(FilePath))
        File.Move(FilePath, target)
        If File.Exists(StatePath) Then File.Move(StatePath, target & ".state")
        FilePath = target
    End Sub

End Class
