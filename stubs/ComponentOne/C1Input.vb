' Stand-in for ComponentOne's C1Input controls (C1Button, C1TextBox), built on Button and
' TextBox; the styling properties are plain properties. C1SuperLabel (C1SuperTooltip) is a Label.

Namespace Win.C1Input

    Public Enum VisualStyle
        Custom
        System
        Office2007Blue
        Office2007Silver
        Office2007Black
        Office2010Blue
    End Enum

    Public Class C1Button
        Inherits Button
        Implements ISupportInitialize

        Public Property VisualStyle As VisualStyle
        Public Property VisualStyleBaseStyle As VisualStyle

        ''' <summary>
        ''' The click handlers run before the button's DialogResult reaches a modal form, as the form
        ''' closes after them on .NET (Mono would raise the form's closing events first).
        ''' </summary>
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            Dim result As DialogResult = DialogResult
            If result = DialogResult.None Then
                MyBase.OnClick(e)
                Return
            End If
            DialogResult = DialogResult.None
            Try
                MyBase.OnClick(e)
            Finally
                DialogResult = result
            End Try
            Dim form As Form = FindForm()
            If form IsNot Nothing AndAlso Not form.IsDisposed AndAlso form.Modal Then form.DialogResult = result
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1TextBox
        Inherits TextBox
        Implements ISupportInitialize

        Public Property TextDetached As Boolean
        Public Property VisualStyle As VisualStyle
        Public Property VisualStyleBaseStyle As VisualStyle

        ''' <summary>
        ''' The value is the text.
        ''' </summary>
        Public Property Value As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Win.C1SuperTooltip

    Public Class C1SuperLabel
        Inherits Label
    End Class

End Namespace
