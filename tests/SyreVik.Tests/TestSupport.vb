''' <summary>Settings and window clean-up shared by the tests.</summary>
Public Module TestSupport
    ''' <summary>The CRM stand-in's address; .ci/run and the README's test command start it there.</summary>
    Public ReadOnly ServiceUrl As String = If(Environment.GetEnvironmentVariable("CRM_SERVICE_URL"), "http://127.0.0.1:8731/Service.asmx")

    Public Sub ClearSettings()
        Try
            DeleteSetting("JaldaVex")
        Catch ex As ArgumentException
        End Try
        SaveSetting("JaldaVex", "Service", "Url", ServiceUrl)
    End Sub

    Public Sub CloseForms()
        For Each oForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            oForm.Close()
            oForm.Dispose()
        Next
        Application.DoEvents()
    End Sub
End Module
