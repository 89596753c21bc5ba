' Stand-in for ComponentOne's C1Command docking tabs: a TabControl and its pages. The styling
' properties are plain properties.

Namespace Win.C1Command

    ''' <summary>
    ''' Tabs on WinForms TabControl and TabPage; styling properties only hold values, and init calls
    ''' do nothing.
    ''' </summary>
    Public Enum TabStyleEnum
        Office2007
        WindowsXP
    End Enum

    Public Enum VisualStyle
        Custom
        Office2010Blue
        Office2010Silver
    End Enum

    Public Class C1DockingTab
        Inherits TabControl
        Implements ISupportInitialize

        Public Property TabStyle As TabStyleEnum
        Public Property TabTextAlignment As StringAlignment
        Public Property TabsSpacing As Integer
        Public Property VisualStyle As VisualStyle
        Public Property VisualStyleBase As VisualStyle

        Public Sub ScrollToSelectedTab()
            If SelectedTab IsNot Nothing Then SelectedTab.Focus()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1DockingTabPage
        Inherits TabPage
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
