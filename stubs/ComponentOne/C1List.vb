' Stand-in for ComponentOne's C1List controls: C1List as a ListBox of text rows and C1Combo as a
' ComboBox. The designers' layout and styling properties are plain properties.

Namespace Win.C1List

    Public Enum DataModeEnum
        Normal
        AddItem
    End Enum

    Public Enum VisualStyle
        Custom
        System
        Office2007Blue
        Office2007Silver
        Office2007Black
    End Enum

    Public Class PreviewInfo
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

    ''' <summary>
    ''' Rows of text; TextChanged is raised whenever the rows change.
    ''' </summary>
    Public Class C1List
        Inherits ListBox
        Implements ISupportInitialize

        Public Property Caption As String
        Public Property ColumnHeaders As Boolean
        Public Property ExtendRightColumn As Boolean
        Public Property DataMode As DataModeEnum
        Public Property DeadAreaBackColor As Color
        Public Property MatchEntryTimeout As Long
        Public Property PropBag As String
        Public Property RowSubDividerColor As Color
        Public Property VisualStyle As VisualStyle
        Public ReadOnly Property PreviewInfo As New PreviewInfo
        Public ReadOnly Property Images As New List(Of Image)

        Public Sub AddItem(ByVal text As String)
            Items.Add(text)
            OnTextChanged(EventArgs.Empty)
        End Sub

        Public Sub ClearItems()
            Items.Clear()
            OnTextChanged(EventArgs.Empty)
        End Sub

        Public ReadOnly Property ListCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        ''' <summary>
        ''' The text of a row (from 0); the columns of a row are separated by semicolons.
        ''' </summary>
        Public Overloads Function GetItemText(ByVal row As Integer, ByVal col As Integer) As String
            ' Column 0 gives the row's whole text with its semicolons, while C1List gives only
            ' that column's text.
            Dim columns As String() = CStr(Items(row)).Split(";"c)
            Return If(col = 0, CStr(Items(row)), If(col < columns.Length, columns(col), ""))
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A drop-down of text items; setting Text to an item's text selects that item, and
    ''' TextChanged is raised on every change of selection or text.
    ''' </summary>
    Public Class C1Combo
        Inherits ComboBox
        Implements ISupportInitialize

        Public Property AutoSelect As Boolean
        Public Property Caption As String
        Public Property CharacterCasing As CharacterCasing
        Public Property ColumnHeaders As Boolean
        Public Property DataMode As DataModeEnum
        Public Property DeadAreaBackColor As Color
        Public Property EditorBackColor As Color
        Public Property ExtendRightColumn As Boolean
        ''' <summary>
        ''' LimitToList only stores its value here, while C1Combo with it set refuses text that
        ''' matches no item.
        ''' </summary>
        Public Property LimitToList As Boolean
        Public Property MatchEntryTimeout As Long
        Public Property MouseCursor As Cursor
        Public Property PropBag As String
        Public Property RowSubDividerColor As Color
        Public Property ToolTip As String
        Public Property VisualStyle As VisualStyle
        Public ReadOnly Property Images As New List(Of Image)

        Public Sub AddItem(ByVal text As String)
            Items.Add(text)
        End Sub

        Public Sub ClearItems()
            Items.Clear()
            MyBase.Text = ""
        End Sub

        Public ReadOnly Property ListCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                Dim index As Integer = If(value Is Nothing, -1, Items.IndexOf(value))
                If index >= 0 Then
                    SelectedIndex = index
                Else
                    MyBase.Text = value
                End If
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If SelectedIndex >= 0 AndAlso MyBase.Text <> CStr(Items(SelectedIndex)) Then MyBase.Text = CStr(Items(SelectedIndex))
            OnTextChanged(EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
