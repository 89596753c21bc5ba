' Stand-in for the mail client's object model (Microsoft.Office.Interop.Outlook): a plain mailbox
' folder on disk named by the environment variable OUTLOOK_STORE. Each sub-directory is a mail
' folder, each .eml or .msg file in it a MailItem (a ReportItem for a delivery report), and
' categories.txt at the root holds the category names, one a line. A folder's EntryID is its path
' relative to the root, its StoreID the store's name.

Namespace Global.Microsoft.Office.Interop.Outlook

    Public Class Application

        Friend ReadOnly StoreRoot As String

        Public Sub New()
            StoreRoot = Path.GetFullPath(If(Environment.GetEnvironmentVariable("OUTLOOK_STORE"), "."))
        End Sub

        ''' <summary>
        ''' The type argument is ignored in this stub, while Outlook accepts only "MAPI" and fails
        ''' for any other name.
        ''' </summary>
        Public Function GetNamespace(ByVal type As String) As [NameSpace]
            Return New [NameSpace](StoreRoot)
        End Function

    End Class

    Public Class [NameSpace]

        Private ReadOnly m_root As String

        Friend Sub New(ByVal root As String)
            m_root = root
        End Sub

        ''' <summary>
        ''' The session handle that the MAPI library takes: here, the store's folder.
        ''' </summary>
        Public ReadOnly Property MAPIOBJECT As Object
            Get
                Return m_root
            End Get
        End Property

        ''' <summary>
        ''' The stores: one, whose folder is the store's root.
        ''' </summary>
        Public ReadOnly Property Folders As Folders
            Get
                Return New Folders({New MAPIFolder(m_root, ".")})
            End Get
        End Property

        Public ReadOnly Property Categories As Categories
            Get
                Dim fileName As String = Path.Combine(m_root, "categories.txt")
                Dim names As String() = If(File.Exists(fileName), File.ReadAllLines(fileName).Where(Function(l) l.Trim() <> "").ToArray(), New String() {})
                Return New Categories(names)
            End Get
        End Property

        ''' <summary>
        ''' The folder with this EntryID (in this store); fails for an unknown one.
        ''' </summary>
        Public Function GetFolderFromID(ByVal entryID As String, Optional ByVal storeID As Object = Nothing) As MAPIFolder
            Dim storeName As String = Path.GetFileName(m_root)
            If entryID Is Nothing OrElse entryID = "" OrElse entryID.Contains("..") OrElse (storeID IsNot Nothing AndAlso CStr(storeID) <> "" AndAlso CStr(storeID) <> storeName) OrElse Not Directory.Exists(Path.Combine(m_root, entryID)) Then
                Throw New System.Runtime.InteropServices.COMException("The operation failed. An object could not be found.")
            End If
            Return New MAPIFolder(m_root, entryID)
        End Function

        ''' <summary>
        ''' The mail item with this EntryID (its path in the store); fails for anything else.
        ''' </summary>
        Public Function GetItemFromID(ByVal entryID As String, Optional ByVal storeID As Object = Nothing) As Object
            If entryID Is Nothing OrElse entryID = "" OrElse Path.IsPathRooted(entryID) OrElse entryID.Contains("..") OrElse Not File.Exists(Path.Combine(m_root, entryID)) Then
                Throw New System.Runtime.InteropServices.COMException("The operation failed. An object could not be found.")
            End If
            Return MessageItem.Open(Path.Combine(m_root, entryID), entryID)
        End Function

        ''' <summary>
        ''' Lets the user pick a folder from a plain list of the store's folders; Nothing on Cancel.
        ''' </summary>
        Public Function PickFolder() As MAPIFolder
            Dim all As New List(Of MAPIFolder)
            AddFolders(Folders, all)
            Using dialog As New PickFolderDialog(all.Select(Function(f) f.FolderPath).ToArray())
                If dialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK OrElse dialog.lstFolders.SelectedIndex < 0 Then Return Nothing
                Return all(dialog.lstFolders.SelectedIndex)
            End Using
        End Function

        Private Shared Sub AddFolders(ByVal folders As Folders, ByVal all As List(Of MAPIFolder))
            For Each folder As MAPIFolder In folders
                all.Add(folder)
                AddFolders(folder.Folders, all)
            Next
        End Sub

    End Class

    Public Class MAPIFolder

        Private ReadOnly m_root As String
        Private ReadOnly m_entryID As String

        Friend Sub New(ByVal root As String, ByVal entryID As String)
            m_root = root
            m_entryID = entryID.Replace("\", "/").Trim("/"c)
            If m_entryID = "" Then m_entryID = "."
        End Sub

        Friend ReadOnly Property FullPath As String
            Get
                Return If(m_entryID = ".", m_root, Path.Combine(m_root, m_entryID))
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return Path.GetFileName(FullPath)
            End Get
        End Property

        Public ReadOnly Property EntryID As String
            Get
                Return m_entryID
            End Get
        End Property

        Public ReadOnly Property StoreID As String
            Get
                Return Path.GetFileName(m_root)
            End Get
        End Property

        ''' <summary>
        ''' The client's form of the path: \\Store\Inbox\Sub.
        ''' </summary>
        Public ReadOnly Property FolderPath As String
            Get
                Return "\\" & StoreID & If(m_entryID = ".", "", "\" & m_entryID.Replace("/", "\"))
            End Get
        End Property

        Public ReadOnly Property Folders As Folders
            Get
                Return New Folders(Directory.GetDirectories(FullPath).OrderBy(Function(d) d).Select(Function(d) New MAPIFolder(m_root, If(m_entryID = ".", "", m_entryID & "/") & Path.GetFileName(d))))
            End Get
        End Property

        Public ReadOnly Property Items As Items
            Get
                Dim files = Directory.GetFiles(FullPath).Where(Function(f) f.EndsWith(".eml", StringComparison.OrdinalIgnoreCase) OrElse f.EndsWith(".msg", StringComparison.OrdinalIgnoreCase)).OrderBy(Function(f) f)
                Return New Items(files.Select(Function(f) MessageItem.Open(f, If(m_entryID = ".", "", m_entryID & "/") & Path.GetFileName(f))))
            End Get
        End Property

    End Class

    Public Class Folders
        Implements IEnumerable

        Private ReadOnly m_folders As List(Of MAPIFolder)

        Friend Sub New(ByVal folders As IEnumerable(Of MAPIFolder))
            m_folders = folders.ToList()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_folders.Count
            End Get
        End Property

        ''' <summary>
        ''' The folder at this position (from 1) or of this name.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Object) As MAPIFolder
            Get
                ' A name that no folder has makes First throw an InvalidOperationException in this
                ' stub, while Outlook raises a COMException.
                If TypeOf index Is String Then Return m_folders.First(Function(f) f.Name = CStr(index))
                Return m_folders(CInt(index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_folders.GetEnumerator()
        End Function

    End Class

    Public Class Items
        Implements IEnumerable

        Private m_items As List(Of MessageItem)

        Friend Sub New(ByVal items As IEnumerable(Of MessageItem))
            m_items = items.ToList()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Object) As Object
            Get
                ' Only positions work in this stub. Outlook would match a string against the
                ' items' default property, but here the string goes through CInt and fails unless
                ' it is a number.
                Return m_items(CInt(index) - 1)
            End Get
        End Property

        ''' <summary>
        ''' Sorts by "[ReceivedTime]" (or "[Subject]"), descending when asked.
        ''' </summary>
        Public Sub Sort(ByVal [property] As String, Optional ByVal descending As Object = False)
            ' Any property other than "[Subject]" sorts by ReceivedTime in this stub, while
            ' Outlook sorts by whichever property is named.
            Dim keyed As Func(Of MessageItem, Object) = Function(m) m.ReceivedTime
            If [property] = "[Subject]" Then keyed = Function(m) m.Subject
            m_items = If(CBool(descending), m_items.OrderByDescending(keyed), m_items.OrderBy(keyed)).ToList()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_items.GetEnumerator()
        End Function

    End Class

    Public Class MailItem
        Inherits MessageItem

        Friend Sub New(ByVal filePath As String, ByVal entryID As String)
            MyBase.New(filePath, entryID)
        End Sub
    End Class

    ''' <summary>
    ''' A delivery report (message class REPORT.*): an item of the folder that is not a MailItem.
    ''' </summary>
    Public Class ReportItem
        Inherits MessageItem

        Friend Sub New(ByVal filePath As String, ByVal entryID As String)
            MyBase.New(filePath, entryID)
        End Sub
    End Class

    ''' <summary>
    ''' What the items of a folder share: the message file behind them.
    ''' </summary>
    Public MustInherit Class MessageItem

        Private m_message As OutlookStandIn.MessageFile

        Protected Sub New(ByVal filePath As String, ByVal entryID As String)
            Me.FilePath = filePath
            Me.EntryID = entryID
        End Sub

        ''' <summary>
        ''' The item of a message file, by its message class.
        ''' </summary>
        Friend Shared Function Open(ByVal filePath As String, ByVal entryID As String) As MessageItem
            Dim message As New OutlookStandIn.MessageFile(filePath)
            Dim item As MessageItem = If(message.MessageClass.StartsWith("REPORT."), CType(New ReportItem(filePath, entryID), MessageItem), New MailItem(filePath, entryID))
            item.m_message = message
            Return item
        End Function

        ''' <summary>
        ''' The message file behind the item.
        ''' </summary>
        Public ReadOnly Property FilePath As String
        Public ReadOnly Property EntryID As String

        Private ReadOnly Property Message As OutlookStandIn.MessageFile
            Get
                If m_message Is Nothing Then m_message = New OutlookStandIn.MessageFile(FilePath)
                Return m_message
            End Get
        End Property

        Public ReadOnly Property Subject As String
            Get
                Return Message.Subject
            End Get
        End Property

        Public ReadOnly Property ReceivedTime As DateTime
            Get
                Return Message.ReceivedTime
            End Get
        End Property

        ''' <summary>
        ''' Prints a plain rendition of the message (its header and body) to the default printer.
        ''' </summary>
        Public Sub PrintOut()
            Dim text As String = "From: " & Message.Sender.Name & vbLf &
                "To: " & String.Join("; ", Message.ToRecipients.Select(Function(a) a.Name)) & vbLf &
                "Subject: " & Message.Subject & vbLf &
                "Sent: " & Message.SentOn.ToString() & vbLf & vbLf & Message.Body
            Dim rest As String = text
            Using document As New System.Drawing.Printing.PrintDocument
                document.DocumentName = Message.Subject
                document.PrintController = New System.Drawing.Printing.StandardPrintController
                AddHandler document.PrintPage,
                    Sub(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
                        Using font As New Font(FontFamily.GenericSansSerif, 10)
                            Dim fitted As Integer, lines As Integer
                            e.Graphics.MeasureString(rest, font, e.MarginBounds.Size, StringFormat.GenericTypographic, fitted, lines)
                            e.Graphics.DrawString(rest, font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
                            rest = rest.Substring(Math.Max(1, Math.Min(fitted, rest.Length)))
                            e.HasMorePages = rest.Length > 0
                        End Using
                    End Sub
                document.Print()
            End Using
        End Sub

    End Class

    Public Class Categories
        Implements IEnumerable

        Private ReadOnly m_categories As List(Of Category)

        Friend Sub New(ByVal names As IEnumerable(Of String))
            m_categories = names.Select(Function(n) New Category(n.Trim())).ToList()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_categories.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Object) As Category
            Get
                ' Only positions work in this stub, while Outlook's Categories also takes a
                ' category name.
                Return m_categories(CInt(index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_categories.GetEnumerator()
        End Function

    End Class

    Public Class Category
        Public ReadOnly Property Name As String

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    ''' <summary>
    ''' The plain folder list that PickFolder shows.
    ''' </summary>
    Public Class PickFolderDialog
        Inherits System.Windows.Forms.Form

        Public ReadOnly lstFolders As New System.Windows.Forms.ListBox With {.Dock = System.Windows.Forms.DockStyle.Fill}
        Public ReadOnly cmdOk As New System.Windows.Forms.Button With {.Text = "OK", .DialogResult = System.Windows.Forms.DialogResult.OK, .Dock = System.Windows.Forms.DockStyle.Bottom}
        Public ReadOnly cmdCancel As New System.Windows.Forms.Button With {.Text = "Cancel", .DialogResult = System.Windows.Forms.DialogResult.Cancel, .Dock = System.Windows.Forms.DockStyle.Bottom}

        Public Sub New(ByVal folderPaths As String())
            Text = "Select Folder"
            Name = "PickFolderDialog"
            lstFolders.Items.AddRange(folderPaths)
            Controls.AddRange({lstFolders, cmdOk, cmdCancel})
            AcceptButton = cmdOk
            CancelButton = cmdCancel
        End Sub
    End Class

End Namespace
