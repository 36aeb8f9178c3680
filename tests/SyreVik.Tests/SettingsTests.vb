Imports SyreVik

''' <summary>The Settings dialog's account presets and its Defaults tab.</summary>
<TestFixture>
Public Class SettingsTests
    ''' <summary>
    ''' Answers and records the dialog's boxes; tests set Answer beforehand to choose between OK and
    ''' Cancel.
    ''' </summary>
    Private m_oBoxes As MessageBoxes

    <SetUp>
    Public Sub SetUp()
        TestSupport.ClearSettings()
        m_oBoxes = New MessageBoxes
    End Sub

    <TearDown>
    Public Sub TearDown()
        m_oBoxes.Dispose()
        TestSupport.CloseForms()
    End Sub

    Private Function OpenSettings() As frmSettings
        Dim oForm As New frmSettings
        ' Showing the form and pumping messages runs its load, which fills the preset list and the
        ' Defaults tab from the saved settings.
        oForm.Show()
        Application.DoEvents()
        Return oForm
    End Function

    Private Sub SavePreset(ByVal oForm As frmSettings, ByVal strName As String, ByVal strLogin As String, ByVal strPassword As String)
        oForm.txtDatabase.Text = strName
        oForm.txtLogin.Text = strLogin
        oForm.txtPassword.Text = strPassword
        ' Save writes the three boxes to a preset slot and makes that preset current.
        oForm.butSave.PerformClick()
    End Sub

    <Test>
    Public Sub AccountPresets_SaveLoadDelete()
        Dim oForm As frmSettings = OpenSettings()
        SavePreset(oForm, "acme", "ann", "secret")
        SavePreset(oForm, "beta", "bob", "pw2")
        ' A name differing only in case from an existing preset overwrites that slot's login and
        ' password instead of taking a new slot.
        SavePreset(oForm, "ACME", "amy", "secret2")

        Assert.That(GetSetting("JaldaVex", "OutlookAccount", "ServerFile1"), [Is].EqualTo("ACME"))
        Assert.That(GetSetting("JaldaVex", "OutlookAccount", "Login1"), [Is].EqualTo("amy"))
        Assert.That(GetSetting("JaldaVex", "OutlookAccount", "ServerFile2"), [Is].EqualTo("beta"))
        Dim strStored As String = GetSetting("JaldaVex", "OutlookAccount", "Pass1")
        ' The password is stored encrypted; Encryption.DecryptText gives back the text that was
        ' typed.
        Assert.That(strStored, [Is].Not.EqualTo("secret2"))
        Assert.That(Encryption.DecryptText(strStored), [Is].EqualTo("secret2"))
        Assert.That(GetSetting("JaldaVex", "CurrentOutlook", "ServerName"), [Is].EqualTo("ACME"))
        Assert.That(m_oBoxes.All, Does.Contain("Save Succesful"))

        oForm.comboMainView.Text = "beta"
        oForm.butLoad.PerformClick()
        Assert.That(GetSetting("JaldaVex", "CurrentOutlook", "ServerName"), [Is].EqualTo("beta"))
        Assert.That(oForm.txtLogin.Text, [Is].EqualTo("bob"))
        Assert.That(oForm.txtPassword.Text, [Is].EqualTo("pw2"))

        ' Cancel on the confirmation box leaves the slot in place; OK then clears slot 2 and
        ' removes the name from the list.
        m_oBoxes.Answer = DialogResult.Cancel
        oForm.butDelete.PerformClick()
        Assert.That(GetSetting("JaldaVex", "OutlookAccount", "ServerFile2"), [Is].EqualTo("beta"))
        m_oBoxes.Answer = DialogResult.OK
        oForm.comboMainView.Text = "beta"
        oForm.butDelete.PerformClick()
        Assert.That(m_oBoxes.All, Does.Contain("Are you sure you want to remove the account setting for 'beta'?"))
        Assert.That(GetSetting("JaldaVex", "OutlookAccount", "ServerFile2"), [Is].EqualTo(""))
        Assert.That(oForm.comboMainView.Items.Cast(Of String)(), [Is].EqualTo({"ACME"}))
    End Sub

    <Test>
    Public Sub AccountPresets_EleventhIsRefused()
        ' All ten slots are filled directly in the settings, so the next save has no free slot.
        For intSlot As Integer = 1 To 10
            SaveSetting("JaldaVex", "OutlookAccount", "ServerFile" & intSlot, "co" & intSlot)
        Next
        Dim oForm As frmSettings = OpenSettings()
        SavePreset(oForm, "co11", "x", "y")
        Assert.That(m_oBoxes.All, Does.Contain("You have already used up the 10 account presets."))
        ' The refused save also leaves the current account unset.
        Assert.That(GetSetting("JaldaVex", "CurrentOutlook", "ServerName"), [Is].EqualTo(""))
    End Sub

    <Test>
    Public Sub DefaultsTab_StoredForCurrentAccountAndShownAgain()
        Dim oForm As frmSettings = OpenSettings()
        SavePreset(oForm, "beta", "bob", "pw")
        SavePreset(oForm, "acme", "ann", "pw")
        ' The domain is typed with surrounding spaces to show it is trimmed before storing.
        oForm.txtInternalOutLookExchangeDomain.Text = " corp.example "
        oForm.txtGotoCaseTab.Text = "Cases"
        oForm.butOK.PerformClick()

        ' The second preset saved is the current one, so its defaults go to Defaults2, one
        ' "name:value" line ending in CRLF per default.
        Assert.That(GetSetting("JaldaVex", "OutlookAccount", "Defaults2"), Does.Contain("OutlookExchangeDomain:corp.example" & vbCrLf))
        Assert.That(New Connect().fnGetDefaultSettingFromRegistry("GotoCasesTab", False), [Is].EqualTo("Cases"))

        Dim oAgain As frmSettings = OpenSettings()
        Assert.That(oAgain.txtInternalOutLookExchangeDomain.Text, [Is].EqualTo("corp.example"))
        Assert.That(oAgain.txtGotoCaseTab.Text, [Is].EqualTo("Cases"))

        oAgain.comboMainView.Text = "beta"
        ' Loading another preset switches the current account, whose defaults hold no domain, so
        ' the lookup gives "notfound".
        oAgain.butLoad.PerformClick()
        Assert.That(New Connect().fnGetDefaultSettingFromRegistry("OutlookExchangeDomain", False), [Is].EqualTo("notfound"))
    End Sub
End Class
