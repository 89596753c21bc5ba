' Stand-in for the host program: only what an options page needs from it. A window makes the
' page by its ProgId, hands it a host object and offers OK, Apply and Cancel; the engine object
' that the page reaches through GlobalShared.m_engine shows the status it is sent.

Module HostProgram

    Public Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New HostWindow("UC1_NET.UC1"))
    End Sub

End Module

''' <summary>
''' The host object that a page gets through SetHost.
''' </summary>
Public Class HostSite

    Private ReadOnly m_window As HostWindow

    Friend Sub New(ByVal window As HostWindow)
        m_window = window
    End Sub

    ''' <summary>
    ''' The mail client, over the mailbox folder named by OUTLOOK_STORE.
    ''' </summary>
    Public ReadOnly Property OutlookApplication As Microsoft.Office.Interop.Outlook.Application = New Microsoft.Office.Interop.Outlook.Application

    Public Sub SetHotHelp(ByVal helpText As String, ByVal errorState As String)
        m_window.lblHelp.Text = helpText
    End Sub

    ''' <summary>
    ''' Apply is offered while the page is dirty.
    ''' </summary>
    Public Sub OnStatusChange()
        m_window.cmdApply.Enabled = m_window.Page.Dirty
    End Sub

End Class

''' <summary>
''' The engine object: the mail client and the message queue the modules report to.
''' </summary>
Public Class HostEngine

    Private ReadOnly m_window As HostWindow

    Friend Sub New(ByVal window As HostWindow, ByVal olApp As Microsoft.Office.Interop.Outlook.Application)
        m_window = window
        Me.olApp = olApp
    End Sub

    Public ReadOnly Property olApp As Microsoft.Office.Interop.Outlook.Application

    ''' <summary>
    ''' Every message sent to the modules, oldest first.
    ''' </summary>
    Public ReadOnly Property Messages As New List(Of String)

    Public Sub YSSendMessageToModule(ByVal queue As String, ByVal message As String)
        Messages.Add(queue & ": " & message)
        m_window.lblStatus.Text = message
        m_window.lblStatus.Refresh()
    End Sub

End Class

Public Class HostWindow
    Inherits Form

    Public ReadOnly Page As ElnetoInterfaceEngine.IModulePropAPI
    Public ReadOnly Host As HostSite
    Public ReadOnly Engine As HostEngine
    Public ReadOnly lblHelp As New Label With {.Dock = DockStyle.Bottom, .Height = 48, .BorderStyle = BorderStyle.Fixed3D}
    Public ReadOnly lblStatus As New Label With {.Dock = DockStyle.Bottom, .Height = 20}
    Public ReadOnly cmdOk As New Button With {.Text = "OK", .Width = 90}
    Public ReadOnly cmdApply As New Button With {.Text = "Apply", .Width = 90, .Enabled = False}
    Public ReadOnly cmdCancel As New Button With {.Text = "Cancel", .Width = 90}

    Public Sub New(ByVal progId As String)
        Text = "Elneto Software Options"
        ClientSize = New Size(620, 700)
        Host = New HostSite(Me)
        Engine = New HostEngine(Me, Host.OutlookApplication)
        AutoPrintPro.AutoPrintProShared.GlobalShared.m_engine = Engine

        Reflection.Assembly.Load("AutoPrintProProp")
        Page = CreateObject(progId)
        Page.SetHost(Host)
        Dim pageControl As Control = CType(Page, Control)
        pageControl.Dock = DockStyle.Fill

        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34, .FlowDirection = FlowDirection.RightToLeft}
        buttons.Controls.AddRange({cmdCancel, cmdApply, cmdOk})
        Controls.Add(pageControl)
        Controls.Add(lblStatus)
        Controls.Add(lblHelp)
        Controls.Add(buttons)
        AddHandler cmdOk.Click, Sub()
                                    Page.Apply()
                                    Close()
                                End Sub
        AddHandler cmdApply.Click, Sub()
                                       Page.Apply()
                                       cmdApply.Enabled = Page.Dirty
                                   End Sub
        AddHandler cmdCancel.Click, Sub() Close()
    End Sub

End Class
