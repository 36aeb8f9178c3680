' Opens the current opportunity, customer or vendor, or case in a browser, and selects the text of
' the opportunity amount and probability boxes. Each link handler reads two registry settings, a
' tab and a link within that tab, and falls back to a fixed default when a setting is missing or
' empty. It then passes both settings and a record ID to subLoadViewInBrowser. The record ID comes
' from the form's case and opportunity text boxes or its last-selected entity fields. Every
' handler catches its own exceptions and shows them in a message box instead of letting them reach
' the caller.
Imports Microsoft.Office.Interop
Partial Public Class frmAddToMethod
	Inherits System.Windows.Forms.Form

#Region "View in Browser"
	Private Sub lblOpportunityViewInBrowser_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblOpportunityViewInBrowser.LinkClicked
		' The Connect instance is used here only to read saved defaults from the registry.
		Dim clsReg As New Connect
		Dim strDefault As String = ""

		Dim strSelection As String = ""
		Dim strSelectedTabLink As String = ""

		' The numeric check runs before any registry read, so an empty or non-numeric opportunity
		' box exits with a message and never reaches subLoadViewInBrowser.
		Try
			''we already made sure in another spot that we have an opp saved on a record
			'added this line b/c someone tried to click on this when a record was never selected
			If IsNumeric(txtOpportunityNo.Text) = False Then
				MsgBox("This is only available to existing opportunities.")
				Exit Sub
			End If

			' A result of "notfound" or an empty string both leave the default "Sales Center" in
			' place; any other stored value is used as it stands.
			strDefault = clsReg.fnGetDefaultSettingFromRegistry("GotoOpportunityTab", False, 0)
			If strDefault <> "notfound" Then strSelection = strDefault
			If strSelection = "" Then strSelection = "Sales Center"

			' The link setting is resolved independently of the tab, so a stored link can pair
			' with the default tab or the reverse.
			strDefault = clsReg.fnGetDefaultSettingFromRegistry("GotoOpportunityTabLink", False, 0)
			If strDefault <> "notfound" Then strSelectedTabLink = strDefault
			If strSelectedTabLink = "" Then strSelectedTabLink = "Opportunities"

			Call subLoadViewInBrowser(strSelection, strSelectedTabLink, txtOpportunityNo.Text)

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error from lblOpportunityViewInBrowser_LinkClicked")
		End Try

	End Sub

	Private Sub lblActivityViewInBrowser_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblActivityViewInBrowser.LinkClicked
		Dim clsReg As New Connect

		Dim strDefault As String = ""

		Dim strSelection As String = ""
		Dim strSelectedTabLink As String = ""

		Try
			' ToUpper makes the match case-insensitive, so "Vendor" and "VENDOR" both take the
			' vendor branch; any other type, including an empty one, exits before any registry
			' read.
			Select Case strLastEntityTypeSelected.ToUpper
				Case "CUSTOMER"
					strDefault = clsReg.fnGetDefaultSettingFromRegistry("GotoCustomerTab", False, 0)
					If strDefault <> "notfound" Then strSelection = strDefault
					If strSelection = "" Then strSelection = "Customer Center"

					strDefault = clsReg.fnGetDefaultSettingFromRegistry("GotoCustomerTabLink", False, 0)
					If strDefault <> "notfound" Then strSelectedTabLink = strDefault
					If strSelectedTabLink = "" Then strSelectedTabLink = "Customer List"

				Case "VENDOR"
					strDefault = clsReg.fnGetDefaultSettingFromRegistry("GotoVendorTab", False, 0)
					If strDefault <> "notfound" Then strSelection = strDefault
					If strSelection = "" Then strSelection = "Vendor Center"

					strDefault = clsReg.fnGetDefaultSettingFromRegistry("GotoVendorTabLink", False, 0)
					If strDefault <> "notfound" Then strSelectedTabLink = strDefault
					If strSelectedTabLink = "" Then strSelectedTabLink = "Vendor List"

				Case Else
					MsgBox("Only Customers and Vendors are setup to be viewed in a browser.")
					Exit Sub
			End Select

			' This handler has no numeric guard; the ID field is converted to text as it stands,
			' whatever value it holds.
			Call subLoadViewInBrowser(strSelection, strSelectedTabLink, CStr(intLastEntityRecordIDSelected))

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error from lblActivityViewInBrowser_Click")
		End Try
	End Sub

	Private Sub lblCaseViewInBrowser_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCaseViewInBrowser.LinkClicked
		Dim clsReg As New Connect

		Dim strDefault As String = ""

		Dim strSelection As String = ""
		Dim strSelectedTabLink As String = ""

		' The case handler follows the same guard-then-resolve order as the opportunity handler,
		' with "Call Center" and "Cases" as its fallbacks.
		Try
			'added this line b/c someone tried to click on this when a record was never selected
			If IsNumeric(txtCaseNo.Text) = False Then
				MsgBox("This is only available to existing cases.")
				Exit Sub
			End If

			strDefault = clsReg.fnGetDefaultSettingFromRegistry("GotoCasesTab", False, 0)
			If strDefault <> "notfound" Then strSelection = strDefault
			If strSelection = "" Then strSelection = "Call Center"

			strDefault = clsReg.fnGetDefaultSettingFromRegistry("GotoCasesTabLink", False, 0)
			If strDefault <> "notfound" Then strSelectedTabLink = strDefault
			If strSelectedTabLink = "" Then strSelectedTabLink = "Cases"

			Call subLoadViewInBrowser(strSelection, strSelectedTabLink, txtCaseNo.Text)

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error from lblCaseViewInBrowser_LinkClicked")
		End Try
	End Sub
#End Region

#Region "Opportunity"

	Private Sub txtOpportunityProbabilityPercent_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOpportunityProbabilityPercent.GotFocus
		Try
			' Selecting from position 0 for length 99 highlights the whole value when it is
			' shorter than 99 characters, so typing replaces it.
			txtOpportunityProbabilityPercent.Select(0, 99)
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error from txtOpportunityProbabilityPercent_GotFocus")
		End Try
	End Sub
	Private Sub txtOpportunityAmount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOpportunityAmount.GotFocus
		Try
			txtOpportunityAmount.Select(0, 99)
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error from txtOpportunityAmount_GotFocus")
		End Try
	End Sub

	''' <summary>
	''' The same selection is repeated on mouse down, so clicking into the box also leaves its text
	''' selected.
	''' </summary>
	Private Sub txtOpportunityProbabilityPercent_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtOpportunityProbabilityPercent.MouseDown
		Try
			txtOpportunityProbabilityPercent.Select(0, 99)
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error from txtOpportunityProbabilityPercent_MouseDown")
		End Try
	End Sub

	Private Sub txtOpportunityAmount_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtOpportunityAmount.MouseDown
		Try
			txtOpportunityAmount.Select(0, 99)
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error from txtOpportunityAmount_MouseDown")
		End Try
	End Sub

#End Region

End Class
