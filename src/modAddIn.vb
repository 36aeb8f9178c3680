Imports Outlook = Microsoft.Office.Interop.Outlook

''' <summary>
''' State of the running add-in, shared by Connect and the forms it opens.
''' </summary>
Module modAddIn
    Public m_olApp As Outlook.Application
    Public m_ProgID As String
    Public m_blnWriteDiagnostics As Boolean

    ''' <summary>
    ''' Writes String.Format(strFormat, strValue) to the diagnostics output, only while the add-in's
    ''' key holds a WriteDiagnostics value.
    ''' </summary>
    Public Sub DebugWriter(ByVal strFormat As String, ByVal strValue As String)
        If m_blnWriteDiagnostics Then
            Trace.WriteLine(String.Format(strFormat, strValue))
        End If
    End Sub
End Module
