''' <summary>
''' A mail folder that a rule watches, found again through the mail client by its ids or its name.
''' </summary>
Public Class COutlookFolder

    Public Property Name As String = ""
    Public Property EntryId As String = ""
    Public Property StoreId As String = ""
    Public Property FullPathName As String = ""

    ''' <summary>
    ''' The folder with this EntryId and StoreId, or, without an EntryId, the first folder of this
    ''' name; its ids and path are taken from the folder found. Nothing when none is found.
    ''' </summary>
    Public Function FetchOutlookFolder(ByVal olApp As Microsoft.Office.Interop.Outlook.Application) As Microsoft.Office.Interop.Outlook.MAPIFolder
        Dim found As Microsoft.Office.Interop.Outlook.MAPIFolder = Nothing
        Try
            Dim mapi As Microsoft.Office.Interop.Outlook.NameSpace = olApp.GetNamespace("MAPI")
            If EntryId <> "" Then
                found = mapi.GetFolderFromID(EntryId, StoreId)
            Else
                found = FindByName(mapi.Folders, Name)
            End If
        Catch ex As Exception
            found = Nothing
        End Try
        If found IsNot Nothing Then
            Name = found.Name
            EntryId = found.EntryID
            StoreId = found.StoreID
            FullPathName = found.FolderPath
        End If
        Return found
    End Function

    Private Shared Function FindByName(ByVal folders As Microsoft.Office.Interop.Outlook.Folders, ByVal folderName As String) As Microsoft.Office.Interop.Outlook.MAPIFolder
        For Each folder As Microsoft.Office.Interop.Outlook.MAPIFolder In folders
            If String.Equals(folder.Name, folderName, StringComparison.OrdinalIgnoreCase) Then Return folder
            Dim inner = FindByName(folder.Folders, folderName)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

End Class

''' <summary>
''' The folders a rule watches, from position 0.
''' </summary>
Public Class COutlookFolders
    Implements IEnumerable(Of COutlookFolder)

    Private ReadOnly m_folders As New List(Of COutlookFolder)

    Public ReadOnly Property Count As Integer
        Get
            Return m_folders.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As COutlookFolder
        Get
            Return m_folders(index)
        End Get
    End Property

    Public Sub Add(ByVal folder As COutlookFolder)
        m_folders.Add(folder)
    End Sub

    Public Function GetEnumerator() As IEnumerator(Of COutlookFolder) Implements IEnumerable(Of COutlookFolder).GetEnumerator
        Return m_folders.GetEnumerator()
    End Function

    Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
        Return m_folders.GetEnumerator()
    End Function

End Class
