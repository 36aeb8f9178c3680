''' <summary>
''' Manages up to ten saved account slots and a set of link and tab settings, all kept in the
''' per-user registry through the VB GetSetting and SaveSetting functions. Each slot is numbered,
''' and its ServerFile, Login and Pass values share that number. A blank ServerFile marks the slot
''' as free. subLoadAccountFromRegistry rebuilds the dropdown and the editor fields from those slots
''' and from the "CurrentOutlook" ServerName value, then fills the link boxes through Connect. Save
''' and Delete write to the registry immediately, while OK writes the link boxes back through
''' Connect before closing.
''' </summary>
Friend Class frmSettings

    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error raised here is skipped so the form still opens. subLoadAccountFromRegistry
        ' also catches its own errors and shows them in a message box.
        On Error Resume Next

        subLoadAccountFromRegistry()

    End Sub

    Private Sub butDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDelete.Click
        ' iContext is moved forward before each step, so the error box shows how far the handler
        ' got before it failed.
        Dim iContext As Integer = 0
        Dim index As Integer
        Dim sContextInfo As String = ""

        Dim lookupResults As String = ""

        Try

            iContext = 10

            For index = 1 To 11

                iContext = 20
                lookupResults = GetSetting("JaldaVex", "OutlookAccount", "ServerFile" & index, "")

                iContext = 30
                ' The match ignores case. The blank check stops an empty dropdown from matching
                ' every free slot, which would otherwise raise a prompt for each one.
                If lookupResults.ToUpper = comboMainView.Text.ToUpper And lookupResults.Trim <> "" Then

                    iContext = 40
                    ' The loop goes on after a match, so every slot holding the same name gets its
                    ' own confirmation prompt.
                    If (MsgBox("Are you sure you want to remove the account setting for '" & comboMainView.Text & "'?", MsgBoxStyle.OkCancel, "Are you sure?") = MsgBoxResult.Ok) Then

                        iContext = 50
                        ' The three keys are blanked rather than removed. A blank ServerFile is
                        ' what the load routine skips and what Save treats as a free slot.
                        SaveSetting("JaldaVex", "OutlookAccount", "ServerFile" & index, "")
                        SaveSetting("JaldaVex", "OutlookAccount", "Login" & index, "")
                        SaveSetting("JaldaVex", "OutlookAccount", "Pass" & index, "")

                    End If

                End If

            Next

            ' Rebuilds the dropdown so the cleared slot disappears from the list.
            Call subLoadAccountFromRegistry()

        Catch ex As Exception
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error from but_Delete")
        End Try
    End Sub
    Public Sub subLoadAccountFromRegistry()
        Dim sContextInfo As String = ""
        Dim currentServer As String = ""
        Dim OutlookLogin, OutlookPass, OutlookServer As String
        Dim iContext As Integer = 0
        Dim index As Integer

        OutlookServer = ""
        currentServer = ""
        OutlookLogin = ""
        OutlookPass = ""

        Try

            iContext = 10
            ' Clearing first lets this routine run again after Save, Delete or Load without
            ' listing any name twice.
            comboMainView.Items.Clear()
            comboMainView.Text = ""

            iContext = 20
            currentServer = GetSetting("JaldaVex", "CurrentOutlook", "ServerName", "")

            iContext = 30
            ' Slots with an empty ServerFile are skipped, so blank gaps left by Delete are allowed
            ' anywhere in the range.
            For index = 1 To 10

                iContext = 40
                OutlookServer = GetSetting("JaldaVex", "OutlookAccount", "ServerFile" & index, "")

                iContext = 50
                If OutlookServer <> "" Then
                    OutlookLogin = GetSetting("JaldaVex", "OutlookAccount", "Login" & index, "")
                    iContext = 60
                    ' Passwords are stored in encrypted form by butSave_Click through EncryptText,
                    ' and only the decrypted text is shown in the box.
                    OutlookPass = Encryption.DecryptText(GetSetting("JaldaVex", "OutlookAccount", "Pass" & index, ""))

                    iContext = 70
                    comboMainView.Items.Add(OutlookServer)
                    iContext = 90
                    ' Only the slot whose name matches the stored current server, ignoring case,
                    ' fills the editor fields. When no slot matches, those fields keep whatever
                    ' they held before.
                    If OutlookServer.ToUpper = currentServer.ToUpper Then
                        iContext = 100
                        comboMainView.Text = OutlookServer
                        txtDatabase.Text = OutlookServer
                        txtLogin.Text = OutlookLogin
                        txtPassword.Text = OutlookPass
                    End If
                End If

            Next

            iContext = 200
            ' Sorting is switched on after all items are added, so the list is shown in
            ' alphabetical order whatever the slot order.
            comboMainView.Sorted = True

            Dim clsConnect As New Connect
            Dim TempValue As String = ""
            ' Connect returns the text "notfound" for a missing setting. In that case the box
            ' keeps its current contents instead of being blanked.
            TempValue = clsConnect.fnGetDefaultSettingFromRegistry("OutlookExchangeDomain", False, 0)
            If TempValue <> "notfound" Then
                txtInternalOutLookExchangeDomain.Text = TempValue
            End If
            TempValue = clsConnect.fnGetDefaultSettingFromRegistry("GotoCustomerTab", False, 0)
            If TempValue <> "notfound" Then
                txtGotoCustomerTab.Text = TempValue
            End If
            TempValue = clsConnect.fnGetDefaultSettingFromRegistry("GotoCustomerTabLink", False, 0)
            If TempValue <> "notfound" Then
                txtGotoCustomerTabLink.Text = TempValue
            End If
            TempValue = clsConnect.fnGetDefaultSettingFromRegistry("GotoVendorTab", False, 0)
            If TempValue <> "notfound" Then
                txtGotoVendorTab.Text = TempValue
            End If
            TempValue = clsConnect.fnGetDefaultSettingFromRegistry("GotoVendorTabLink", False, 0)
            If TempValue <> "notfound" Then
                txtGotoVendorTabLink.Text = TempValue
            End If
            TempValue = clsConnect.fnGetDefaultSettingFromRegistry("GotoOpportunityTab", False, 0)
            If TempValue <> "notfound" Then
                txtGotoOpportunityTab.Text = TempValue
            End If
            TempValue = clsConnect.fnGetDefaultSettingFromRegistry("GotoOpportunityTabLink", False, 0)
            If TempValue <> "notfound" Then
                txtGotoOpportunityTabLink.Text = TempValue
            End If
            TempValue = clsConnect.fnGetDefaultSettingFromRegistry("GotoCasesTab", False, 0)
            If TempValue <> "notfound" Then
                txtGotoCaseTab.Text = TempValue
            End If
            TempValue = clsConnect.fnGetDefaultSettingFromRegistry("GotoCasesTabLink", False, 0)
            If TempValue <> "notfound" Then
                txtGotoCaseTabLink.Text = TempValue
            End If

        Catch ex As Exception
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error from subLoadAccountFromRegistry")
        End Try

    End Sub

    ''' <summary>
    ''' A save first looks for a slot with the same name, ignoring case, and overwrites it. Failing
    ''' that, it takes the first free slot. If neither exists, it reports that the limit is reached.
    ''' </summary>
    Private Sub butSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSave.Click
        Dim iContext As Integer = 0
        Dim index As Integer
        Dim sContextInfo As String = ""

        Dim lookupResults As String = ""

        Try

            iContext = 10
            ' A blank name is refused before any slot is touched.
            If txtDatabase.Text.Trim = "" Then
                MsgBox("The Company Account is required")
                Exit Sub
            End If
            For index = 1 To 11

                iContext = 20
                lookupResults = GetSetting("JaldaVex", "OutlookAccount", "ServerFile" & index, "")

                iContext = 30
                ' A blank typed name is refused above, so only a filled slot can match here.
                If lookupResults.ToUpper = txtDatabase.Text.ToUpper And lookupResults <> "" Then

                    iContext = 40
                    SaveSetting("JaldaVex", "OutlookAccount", "ServerFile" & index, txtDatabase.Text)

                    iContext = 50
                    SaveSetting("JaldaVex", "OutlookAccount", "Login" & index, txtLogin.Text)

                    iContext = 60
                    SaveSetting("JaldaVex", "OutlookAccount", "Pass" & index, Encryption.EncryptText(txtPassword.Text))

                    ' Marking this name as the current server makes the next load select it and
                    ' fill the editor fields from its slot.
                    SaveSetting("JaldaVex", "CurrentOutlook", "ServerName", txtDatabase.Text)

                    MsgBox("You can click OK to exit this screen, or continue to add additional settings.", _
                        MsgBoxStyle.Information, "Save Succesful")

                    ' The fields are cleared for the next entry. Exit Sub stops the free-slot pass
                    ' below from writing the same name a second time.
                    txtDatabase.Text = ""
                    txtLogin.Text = ""
                    txtPassword.Text = ""
                    Exit Sub

                End If

            Next

            iContext = 70
            ' Takes the lowest free slot. For example, if slots 1 and 2 hold names and slot 3 is
            ' blank, the new account is written to slot 3.
            For index = 1 To 10

                iContext = 80
                lookupResults = GetSetting("JaldaVex", "OutlookAccount", "ServerFile" & index, "")

                iContext = 90
                If lookupResults = "" Then

                    iContext = 100
                    SaveSetting("JaldaVex", "OutlookAccount", "ServerFile" & index, txtDatabase.Text)

                    iContext = 110
                    SaveSetting("JaldaVex", "OutlookAccount", "Login" & index, txtLogin.Text)

                    iContext = 120
                    SaveSetting("JaldaVex", "OutlookAccount", "Pass" & index, Encryption.EncryptText(txtPassword.Text))

                    SaveSetting("JaldaVex", "CurrentOutlook", "ServerName", txtDatabase.Text)
                    ' The new name is added straight to the dropdown without a reload. The update
                    ' path above skips this step because its name is already listed.
                    comboMainView.Items.Add(txtDatabase.Text)

                    MsgBox("You can click OK to exit this screen, or continue to add additional settings.", _
                        MsgBoxStyle.Information, "Save Succesful")

                    txtDatabase.Text = ""
                    txtLogin.Text = ""
                    txtPassword.Text = ""

                    Exit Sub

                End If

            Next

            iContext = 130
            ' This point is reached only when slots 1 to 10 all hold a name and none of them
            ' matches the typed name.
            MsgBox("You have already used up the 10 account presets.  Please remove one first before adding this one.", MsgBoxStyle.Exclamation, "Limit reached")

        Catch ex As Exception
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error from but_Save")
        End Try
    End Sub

    ''' <summary>
    ''' Closing here discards only unsaved changes in the link boxes. Account changes made with Save
    ''' or Delete are already in the registry.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim iContext As Integer = 0
        Dim sContextInfo As String = ""

        Try
            Me.Close()
        Catch ex As Exception
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error from btnCancel_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Builds matching name and value arrays from two caret-joined strings and hands them to
    ''' Connect in a single call. Position N in one array pairs with position N in the other.
    ''' </summary>
    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        Dim iContext As Integer = 0
        Dim sContextInfo As String = ""

        Dim sNames As String = ""
        Dim sValues As String = ""
        Dim aNames() As String
        Dim aValues() As String
        ' These nine names must stay in the same order as the text boxes joined below, and must
        ' match the names read back in subLoadAccountFromRegistry.
        sNames = "OutlookExchangeDomain^GotoCustomerTab^GotoCustomerTabLink^GotoVendorTab^GotoVendorTabLink^GotoOpportunityTab^GotoOpportunityTabLink^GotoCasesTab^GotoCasesTabLink"

        ' Only the domain box is trimmed. A caret typed into any box would split into an extra
        ' element and shift every later value against its name.
        sValues = "" & txtInternalOutLookExchangeDomain.Text.Trim & _
        "^" & txtGotoCustomerTab.Text & _
                "^" & txtGotoCustomerTabLink.Text & _
                    "^" & txtGotoVendorTab.Text & _
                    "^" & txtGotoVendorTabLink.Text & _
                            "^" & txtGotoOpportunityTab.Text & _
                            "^" & txtGotoOpportunityTabLink.Text & _
                            "^" & txtGotoCaseTab.Text & _
                            "^" & txtGotoCaseTabLink.Text & ""

        aNames = sNames.Split("^"c)
        aValues = sValues.Split("^"c)

        Dim clsConnect As New Connect

        ' Unlike the account slots, these values are written only here, so they are saved only
        ' when OK is pressed.
        clsConnect.fnSetDefaultSettingFromRegistry(aNames, aValues)


        Try
            Me.Close()
        Catch ex As Exception
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error from butOK_Click")
        End Try

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Makes the dropdown entry the current server and then reloads, which copies that slot's login
    ''' and decrypted password into the editor fields.
    ''' </summary>
    Private Sub butLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLoad.Click
        Dim iContext As Integer = 0
        Dim sContextInfo As String = ""

        Try


            ' The name is stored exactly as it appears in the dropdown. The reload compares it to
            ' the slot names without regard to case.
            SaveSetting("JaldaVex", "CurrentOutlook", "ServerName", comboMainView.Text)
            Call subLoadAccountFromRegistry()

        Catch ex As Exception
            MsgBox("iContext=" & iContext & vbCrLf & "sContextInfo=" & sContextInfo & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error from butLoad_Click")
        End Try
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub txtInternalOutLookExchangeDomain_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInternalOutLookExchangeDomain.TextChanged

    End Sub

End Class
