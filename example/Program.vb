' Starts the add-in the way Outlook does, in the Outlook stand-in.
' Usage: Example.exe [--diagnostics] [--service URL] [folder of mail .txt files]
Imports System.Globalization
Imports Microsoft.Win32
Imports Outlook = Microsoft.Office.Interop.Outlook

Module Program
    <STAThread>
    Sub Main(ByVal args() As String)
        Dim diagnostics As Boolean = False
        Dim url As String = ""
        Dim folder As String = ""
        Dim i As Integer = 0
        While i < args.Length
            Select Case args(i)
                Case "--diagnostics" : diagnostics = True
                Case "--service" : i += 1 : url = args(i)
                Case Else : folder = args(i)
            End Select
            i += 1
        End While

        ' What the add-in's installer writes; the add-in reads its own key at startup.
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Office\Outlook\Addins\VelnoRex.Connect")
        key.SetValue("LoadBehavior", 3)
        If diagnostics Then
            key.SetValue("WriteDiagnostics", 1)
            Trace.Listeners.Add(New ConsoleTraceListener())
        Else
            key.DeleteValue("WriteDiagnostics", False)
        End If
        key.Close()
        If url <> "" Then SaveSetting("JaldaVex", "Service", "Url", url)

        Dim app As New Outlook.Application
        If folder <> "" Then
            Dim files() As String = IO.Directory.GetFiles(folder, "*.txt")
            Array.Sort(files)
            For Each file As String In files
                app.Inbox.Items.Add(ReadMail(file))
            Next
        End If

        ' CreateObject finds the class by its ProgId in the program's assemblies; this loads the add-in's.
        Dim addInType As Type = GetType(SyreVik.Connect)
        app.LoadAddIn("VelnoRex.Connect")
        app.Run()
    End Sub

    ' Header lines ("Name: value") up to the first blank line, then the body.
    Function ReadMail(ByVal path As String) As Outlook.MailItem
        Dim mail As New Outlook.MailItem
        Dim lines() As String = IO.File.ReadAllLines(path)
        Dim n As Integer = 0
        While n < lines.Length AndAlso lines(n).Trim() <> ""
            Dim colon As Integer = lines(n).IndexOf(":"c)
            Dim value As String = lines(n).Substring(colon + 1).Trim()
            Select Case lines(n).Substring(0, colon).Trim().ToUpper()
                Case "FROM"
                    mail.SenderEmailAddress = Address(value)
                    mail.SenderName = If(value.Contains("<"), value.Substring(0, value.IndexOf("<"c)).Trim(), value)
                Case "TO"
                    mail.To = value
                    For Each part As String In value.Split(";"c)
                        mail.Recipients.Add(Address(part))
                    Next
                Case "CC" : mail.CC = value
                Case "BCC" : mail.BCC = value
                Case "SUBJECT" : mail.Subject = value
                Case "SENT" : mail.SentOn = Date.Parse(value, CultureInfo.InvariantCulture)
                Case "RECEIVED" : mail.ReceivedTime = Date.Parse(value, CultureInfo.InvariantCulture)
                Case "IMPORTANCE" : mail.Importance = [Enum].Parse(GetType(Outlook.OlImportance), "olImportance" & value, True)
            End Select
            n += 1
        End While
        If n < lines.Length Then mail.Body = String.Join(vbCrLf, lines, n + 1, lines.Length - n - 1)
        Return mail
    End Function

    ' "Name <address>" gives the address; a bare address is kept.
    Function Address(ByVal text As String) As String
        Dim lt As Integer = text.IndexOf("<"c)
        If lt < 0 Then Return text.Trim()
        Return text.Substring(lt + 1).TrimEnd(">"c, " "c)
    End Function
End Module
