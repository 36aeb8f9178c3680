' Loads the form: reads company accounts from the registry, prefills both search boxes with the
' sender address, asks for an account when no database is set, then fills the search list and runs
' a search.
Imports Microsoft.Office.Interop
Imports System.Windows.Forms

Partial Public Class frmAddToMethod
    Inherits System.Windows.Forms.Form

    Private Sub frmAddToMethod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stage marker raised before each step, so the error box shows how far loading got.
        Dim iContext As Integer = 0
        Dim sContextInfo As String = ""
        Dim oSettings As frmSettings
        Try
            iContext = 10
            Me.Cursor = Cursors.WaitCursor
            Call subLoadAccountFromRegistry()
            iContext = 20
            radAddActivityFor.SelectedIndex = 0
            iContext = 40
            ' Only element 1 is read; when it is Nothing, both search boxes keep their current
            ' text.
            If Not strSenderEmailAddress(1) Is Nothing Then
                txtSearch1.Text = strSenderEmailAddress(1)
                txtSearch2.Text = strSenderEmailAddress(1)
            End If
            If strDatabase.Trim = "" Then
                Me.Cursor = Cursors.Default
                If comboCompanyAccount.Items.Count = 0 Then
                    ' With no accounts listed, the settings dialog opens modally and the accounts
                    ' are reloaded afterwards.
                    oSettings = New frmSettings
                    oSettings.ShowDialog()
                    oSettings.Dispose()
                    Call subLoadAccountFromRegistry()
                Else
                    MsgBox("Please select a Company Account in the lower left of this screen.")
                End If
            Else
                'do nothing
            End If

            ' This runs even when no database was chosen above.
            Call subLoadComboSearch1()
            Call subSearch()
            Me.Cursor = Cursors.Default
        Catch myException As Exception
            Me.Cursor = Cursors.Default
            MsgBox("iContext=" & iContext & vbNewLine & "sContextInfo=" & sContextInfo & vbNewLine & myException.Message, MsgBoxStyle.Exclamation, "Error from frmAddToMethod_Load")
        End Try
    End Sub

End Class
