Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices
Imports ElnetoInterfaceEngine.ClsCommonUtilities
Imports ElnetoBaseEntities
Imports AutoPrintPro
Imports ElnetoShared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEditRule
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The Outlook Application is a COM object reached through a runtime callable wrapper, and this
    ''' field keeps that wrapper alive for as long as the form is referenced.
    ''' </summary>
    Private m_olApp As Microsoft.Office.Interop.Outlook.Application

    ''' <summary>
    ''' The rule the dialog edits, set through the Rule property before the form loads.
    ''' </summary>
    Private m_rule As AutoPrintProShared.CRule

    ''' <summary>
    ''' A Boolean field starts as False, so the rule counts as existing until this is set to True.
    ''' </summary>
    Private m_ruleIsNew As Boolean


    ''' <summary>
    ''' The default string comparer is ordinal and case sensitive, so two keys that differ only in
    ''' letter case are kept as separate entries. Add throws ArgumentException on a key already
    ''' present, while assigning through the indexer replaces the entry. A Nothing key throws
    ''' ArgumentNullException.
    ''' </summary>
    Private m_synchronizeFolderList As Dictionary(Of String, CFolder)

    ''' <summary>
    ''' This starts as False like every Boolean field and changes only when it is assigned.
    ''' </summary>
    Private m_justDisabledTheRule As Boolean

    ' Declare the global variables
    Dim m_initializing As Boolean
    ''' <summary>
    ''' An enum field starts at zero, and MsgBoxResult begins at Ok = 1, so until it is assigned
    ''' this holds 0, which matches no button.
    ''' </summary>
    Private m_result As MsgBoxResult
    ''' <summary>
    ''' These flags all start as False, so no prompt, save or close counts as under way until one of
    ''' them is set.
    ''' </summary>
    Private m_warningPromptWanted As Boolean
    Private m_saving As Boolean
    Private m_formClosing As Boolean

    ' Declare the event
    Public Event AllDone As AllDoneEventHandler

End Class
