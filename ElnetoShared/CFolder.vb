''' <summary>
''' A mail folder as the pickers hand it on: its name and the ids that find it again.
''' </summary>
Public Class CFolder
    Public Property Name As String = ""
    Public Property EntryId As String = ""
    Public Property StoreId As String = ""
End Class
