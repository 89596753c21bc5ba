' Event handlers for the rule-editing form's page-range, Outlook folder and printer page-setup
' controls. Each edit to a page type, page number or email field calls SetDirty so the form knows
' the rule has changed. Changing a from-page box also pulls its matching to-page up, so a range
' never runs backwards. The folder button stores the chosen Outlook folder's identifiers on
' m_rule. The page-setup button opens printer settings for the printer name with "PDF" appended.
Imports Microsoft.Office.Interop
Imports ElnetoShared
Imports AutoPrintPro.AutoPrintProShared
Imports vb = Microsoft.VisualBasic
Partial Public Class frmEditRule
    Inherits System.Windows.Forms.Form

    'Property Page macros
    Public Delegate Sub AllDoneEventHandler(ByVal results As vb.MsgBoxResult)

    'Shared variables

    Private Sub txtEmailToPage_TextChanged(sender As Object, e As EventArgs) Handles txtEmailToPage.TextChanged
        SetDirty()
    End Sub

	Private Sub cboWordPageType_TextChanged(sender As Object, e As EventArgs) Handles cboWordPageType.TextChanged
		SetDirty()
	End Sub
	''' <summary>
	''' If both boxes have text and from-page is greater than to-page, to-page is set to from-page;
	''' for example, from 5 and to 3 turns into 5 to 5. Non-numeric text makes CInt throw, and the
	''' exception is ignored so typing goes on. Setting the to-page text raises its own TextChanged,
	''' which calls SetDirty again. Editing the to-page box does no range check.
	''' </summary>
	Private Sub txtWordFromPage_TextChanged(sender As Object, e As EventArgs) Handles txtWordFromPage.TextChanged
		Dim fromPage As String
		Dim toPage As String
		SetDirty()
		Try
			fromPage = txtWordFromPage.Text
			toPage = txtWordToPage.Text
			If fromPage.Length > 0 AndAlso toPage.Length > 0 Then
				If CInt(txtWordFromPage.Text) > CInt(txtWordToPage.Text) Then _
				  txtWordToPage.Text = txtWordFromPage.Text
			End If
		Catch oExcep As Exception
			'Ignore
		End Try
	End Sub

	Private Sub txtWordToPage_TextChanged(sender As Object, e As EventArgs) Handles txtWordToPage.TextChanged
		SetDirty()
	End Sub
	Private Sub cboPDFPageType_TextChanged(sender As Object, e As EventArgs) Handles cboPDFPageType.TextChanged
		SetDirty()
	End Sub
	''' <summary>
	''' Same range guard as the Word fields, for the PDF from and to boxes.
	''' </summary>
	Private Sub txtPDFFromPage_TextChanged(sender As Object, e As EventArgs) Handles txtPDFFromPage.TextChanged
		Dim fromPage As String
		Dim toPage As String
		SetDirty()
		Try
			fromPage = txtPDFFromPage.Text
			toPage = txtPDFToPage.Text
			If fromPage.Length > 0 AndAlso toPage.Length > 0 Then
				If CInt(txtPDFFromPage.Text) > CInt(txtPDFToPage.Text) Then _
				  txtPDFToPage.Text = txtPDFFromPage.Text
			End If
		Catch oExcep As Exception
			'Ignore
		End Try
	End Sub

	Private Sub txtPDFToPage_TextChanged(sender As Object, e As EventArgs) Handles txtPDFToPage.TextChanged
		SetDirty()
	End Sub
	Private Sub cboImagePageType_TextChanged(sender As Object, e As EventArgs) Handles cboImagePageType.TextChanged
		SetDirty()
	End Sub
	''' <summary>
	''' Same range guard as the Word fields, for the image from and to boxes.
	''' </summary>
	Private Sub txtImageFromPage_TextChanged(sender As Object, e As EventArgs) Handles txtImageFromPage.TextChanged
		Dim fromPage As String
		Dim toPage As String
		SetDirty()
		Try
			fromPage = txtImageFromPage.Text
			toPage = txtImageToPage.Text
			If fromPage.Length > 0 AndAlso toPage.Length > 0 Then
				If CInt(txtImageFromPage.Text) > CInt(txtImageToPage.Text) Then _
				  txtImageToPage.Text = txtImageFromPage.Text
			End If
		Catch oExcep As Exception
			'Ignore
		End Try
	End Sub

	Private Sub txtImageToPage_TextChanged(sender As Object, e As EventArgs) Handles txtImageToPage.TextChanged
		SetDirty()
	End Sub
	''' <summary>
	''' PickFolder returns Nothing when the user cancels, which leaves m_rule and the text box
	''' unchanged. The rule keeps the folder's display name and path along with its EntryID and
	''' StoreID.
	''' </summary>
	Private Sub cmdMoveToFolder_Click(sender As Object, e As EventArgs) Handles cmdMoveToFolder.Click
		Dim olMapi As Outlook.NameSpace = Nothing
		Dim olFldr As Outlook.MAPIFolder = Nothing

		On Error GoTo ErrorHandler
		olMapi = m_olApp.GetNamespace("MAPI")
		olFldr = olMapi.PickFolder()
		If Not olFldr Is Nothing Then
			m_rule.OptionsMoveToFolderName = olFldr.Name
			m_rule.OptionsMoveToFolderPath = olFldr.FolderPath
			m_rule.OptionsMoveToFolderEntryId = olFldr.EntryID
			m_rule.OptionsMoveToFolderStoreId = olFldr.StoreID
			txtMoveToFolder.Text = olFldr.FolderPath
			SetDirty()
		End If

		' Drops the references to the Outlook COM objects before leaving.
		olFldr = Nothing
		olMapi = Nothing

		Exit Sub
' Any failure in the Outlook calls, including getting the MAPI namespace, ends here with a message
' box, and the form is not marked dirty.
ErrorHandler:
		Call CYSUtil.YSUtil_MsgBox("Error occurred.  Reason: " & vb.Err.Description, vb.MsgBoxResult.Ok, "AutoPrintProProp.frmEditRule.cmdMoveToFolder")
		Exit Sub
	End Sub
	Private Sub HardMarginsPageSetup_Click(sender As Object, e As EventArgs) Handles cmdHardMarginsPageSetup.Click
		Dim prdSettings As CPrinterSettings
		Dim nm As String
		On Error GoTo ErrorHandler
		nm = txtPrinterName.Text
		prdSettings = New CPrinterSettings
		' The page-setup name is the printer name text with "PDF" appended, so an empty box passes
		' just "PDF". SetDirty runs only if this call does not raise an error.
		prdSettings.PageSetup(nm & "PDF")
		prdSettings = Nothing
		SetDirty()
		Exit Sub
ErrorHandler:
		Call CYSUtil.YSUtil_MsgBox("Error occurred.  Reason: " & vb.Err.Description, vb.MsgBoxResult.Ok, "AutoPrintProProp.frmEditRule.cmdPageSetup")
		Exit Sub
	End Sub
End Class
