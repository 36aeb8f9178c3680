Imports SyreVik

<TestFixture>
Public Class AddFormTests
    Private m_oBoxes As MessageBoxes

    <SetUp>
    Public Sub SetUp()
        TestSupport.ClearSettings()
        TestSupport.RegisterAddIn()
        m_oBoxes = New MessageBoxes
    End Sub

    <TearDown>
    Public Sub TearDown()
        m_oBoxes.Dispose()
        TestSupport.CloseForms()
    End Sub

    <Test>
    Public Sub Open_ChoosesAccountAndSearchesForTheSender()
        TestSupport.UseAccount()
        Dim strEmail As String = TestSupport.Unique("ann") & "@example.test"
        Dim intRecordID As Integer = TestSupport.AddCustomer("Ann " & strEmail, strEmail)
        Dim oMail = TestSupport.NewMail(strEmail)
        Dim oApp = TestSupport.StartOutlook(oMail)
        Dim oForm As frmAddToMethod = TestSupport.OpenAddForm(oApp, oMail)
        Assert.That(m_oBoxes.All, [Is].EqualTo(""))
        Assert.That(oForm.comboCompanyAccount.Text, [Is].EqualTo("democo"))
        Assert.That(oForm.txtSearch1.Text, [Is].EqualTo(strEmail))
        Assert.That(oForm.txtSearch2.Text, [Is].EqualTo(strEmail))
        Assert.That(oForm.comboSearch1.Text, [Is].EqualTo("Email"))
        Assert.That(oForm.dgv1.Rows.Count, [Is].EqualTo(1))
        Assert.That(oForm.dgv1.Rows(0).Cells("RecordID").Value, [Is].EqualTo(intRecordID))
    End Sub
End Class
