''' <summary>
''' Folder choosing over the mail client's stores.
''' </summary>
Public Class CExtendedMAPIProperties

    ''' <summary>
    ''' Shows the prompt and the stores' folders as a tree, the dictionary's folders preselected;
    ''' one folder may be chosen, or several (check boxes) when multiSelect is set. On OK the
    ''' dictionary holds the chosen folders, keyed EntryId:StoreId, and the result is True; on
    ''' Cancel it is left as it was and the result is False.
    ''' </summary>
    Public Function PickOutlookFolders(ByVal olApp As Object, ByVal multiSelect As Boolean, ByRef folders As Dictionary(Of String, CFolder), ByVal prompt As String, ByVal extra As String) As Boolean
        Using dialog As New frmPickOutlookFolders
            dialog.lblPrompt.Text = prompt
            dialog.tvwFolders.CheckBoxes = multiSelect
            For Each store As Object In olApp.GetNamespace("MAPI").Folders
                AddFolder(dialog.tvwFolders.Nodes, store, folders, dialog.tvwFolders)
            Next
            dialog.tvwFolders.ExpandAll()
            Dim chosen As New List(Of TreeNode)
            AddHandler dialog.cmdOk.Click,
                Sub()
                    If multiSelect Then
                        CollectChecked(dialog.tvwFolders.Nodes, chosen)
                    ElseIf dialog.tvwFolders.SelectedNode IsNot Nothing Then
                        chosen.Add(dialog.tvwFolders.SelectedNode)
                    End If
                End Sub
            If dialog.ShowDialog() <> DialogResult.OK OrElse chosen.Count = 0 Then Return False
            If folders Is Nothing Then folders = New Dictionary(Of String, CFolder)
            folders.Clear()
            For Each node As TreeNode In chosen
                Dim folder As CFolder = node.Tag
                folders(folder.EntryId & ":" & folder.StoreId) = folder
            Next
            Return True
        End Using
    End Function

    Private Shared Sub AddFolder(ByVal nodes As TreeNodeCollection, ByVal mapiFolder As Object, ByVal chosen As Dictionary(Of String, CFolder), ByVal tree As TreeView)
        Dim folder As New CFolder With {.Name = mapiFolder.Name, .EntryId = mapiFolder.EntryID, .StoreId = mapiFolder.StoreID}
        Dim node As TreeNode = nodes.Add(folder.Name)
        node.Tag = folder
        If chosen IsNot Nothing AndAlso chosen.ContainsKey(folder.EntryId & ":" & folder.StoreId) Then
            node.Checked = tree.CheckBoxes
            tree.SelectedNode = node
        End If
        For Each child As Object In mapiFolder.Folders
            AddFolder(node.Nodes, child, chosen, tree)
        Next
    End Sub

    Private Shared Sub CollectChecked(ByVal nodes As TreeNodeCollection, ByVal chosen As List(Of TreeNode))
        For Each node As TreeNode In nodes
            If node.Checked Then chosen.Add(node)
            CollectChecked(node.Nodes, chosen)
        Next
    End Sub

End Class

''' <summary>
''' The folder tree that PickOutlookFolders shows.
''' </summary>
Public Class frmPickOutlookFolders
    Inherits Form

    Public ReadOnly lblPrompt As New Label With {.Dock = DockStyle.Top, .Height = 32}
    Public ReadOnly tvwFolders As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}
    Public ReadOnly cmdOk As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
    Public ReadOnly cmdCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Dock = DockStyle.Bottom}

    Public Sub New()
        Name = "frmPickOutlookFolders"
        Text = "Choose Folders"
        Size = New Size(360, 420)
        Controls.AddRange({tvwFolders, lblPrompt, cmdOk, cmdCancel})
        AcceptButton = cmdOk
        CancelButton = cmdCancel
    End Sub

End Class
