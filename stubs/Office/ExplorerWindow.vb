' Stands in for Outlook's main window: menu, command bars, folder list and the folder's mails.
Namespace Microsoft.Office.Interop.Outlook

    Friend Class ExplorerWindow
        Inherits Form

        Private m_Explorer As Explorer
        Private m_App As Application
        Private m_Showing As Boolean
        Friend ReadOnly BarPanel As New Panel With {.Dock = DockStyle.Top, .AutoSize = True}
        Private WithEvents mnuAddIns As New ToolStripMenuItem("&Add-ins")
        Private WithEvents mnuClose As New ToolStripMenuItem("&Close")
        Private WithEvents lstFolders As New ListBox With {.Dock = DockStyle.Fill, .DisplayMember = "Name"}
        Private WithEvents lvMails As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = True, .HideSelection = False}

        Public Sub New(ByVal explorer As Explorer, ByVal app As Application)
            m_Explorer = explorer
            m_App = app
            Text = "Explorer"
            Size = New Size(800, 500)
            Dim menu As New MenuStrip
            Dim mnuFile As New ToolStripMenuItem("&File")
            mnuFile.DropDownItems.Add(mnuClose)
            menu.Items.Add(mnuFile)
            menu.Items.Add(mnuAddIns)
            ' Keeps the Add-ins menu openable before it is filled.
            mnuAddIns.DropDownItems.Add("(none)")
            lvMails.Columns.Add("From", 180)
            lvMails.Columns.Add("Subject", 300)
            lvMails.Columns.Add("Received", 140)
            Dim split As New SplitContainer With {.Dock = DockStyle.Fill, .FixedPanel = FixedPanel.Panel1}
            split.Panel1.Controls.Add(lstFolders)
            split.Panel2.Controls.Add(lvMails)
            Controls.Add(split)
            Controls.Add(BarPanel)
            Controls.Add(menu)
            MainMenuStrip = menu
            split.SplitterDistance = 160
            ' Only the Inbox and the Calendar are listed, whereas Outlook's folder list shows
            ' every folder of the mail store with its subfolders, so a folder switch here can
            ' reach no other folder.
            lstFolders.Items.Add(app.Inbox)
            lstFolders.Items.Add(app.Calendar)
            ShowFolder(explorer.CurrentFolder)
        End Sub

        ' Lists the mails added since the window was made.
        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            ShowFolder(m_Explorer.CurrentFolder)
        End Sub

        ' Marks the folder in the list without raising a switch and lists its mails.
        Friend Sub ShowFolder(ByVal folder As MAPIFolder)
            m_Showing = True
            lstFolders.SelectedItem = folder
            m_Showing = False
            Text = folder.Name & " - Explorer"
            lvMails.Items.Clear()
            For Each mail As MailItem In folder.Items
                Dim item As New ListViewItem(New String() {mail.SenderName, mail.Subject, mail.ReceivedTime.ToString("g")})
                item.Tag = mail
                lvMails.Items.Add(item)
            Next
        End Sub

        Friend Function SelectedMails() As List(Of MailItem)
            Dim mails As New List(Of MailItem)
            ' Items are read one by one, as SelectedItems stays empty while the window is not shown.
            For Each item As ListViewItem In lvMails.Items
                If item.Selected Then mails.Add(CType(item.Tag, MailItem))
            Next
            Return mails
        End Function

        ' Lists the folder's mails again first, so mails added since are there to select.
        Friend Sub SelectMails(ByVal mails() As MailItem)
            ShowFolder(m_Explorer.CurrentFolder)
            For Each item As ListViewItem In lvMails.Items
                item.Selected = Array.IndexOf(mails, item.Tag) >= 0
            Next
        End Sub

        Private Sub lstFolders_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstFolders.SelectedIndexChanged
            If m_Showing Or lstFolders.SelectedItem Is Nothing Then Exit Sub
            Dim folder As MAPIFolder = CType(lstFolders.SelectedItem, MAPIFolder)
            m_Explorer.SelectFolder(folder)
            ' A cancelled switch puts the mark back on the current folder.
            If m_Explorer.CurrentFolder IsNot folder Then ShowFolder(m_Explorer.CurrentFolder)
        End Sub

        Private Sub lvMails_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvMails.DoubleClick
            If lvMails.FocusedItem IsNot Nothing Then m_Explorer.OpenMail(CType(lvMails.FocusedItem.Tag, MailItem))
        End Sub

        ''' <summary>
        ''' Outlook manages add-ins in its COM Add-ins dialog, where clearing a box unloads the
        ''' add-in; this menu instead offers a Remove entry for each connected add-in, which calls
        ''' the application's RemoveAddIn at once.
        ''' </summary>
        Private Sub mnuAddIns_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddIns.DropDownOpening
            mnuAddIns.DropDownItems.Clear()
            For Each addIn As Microsoft.Office.Core.COMAddIn In m_App.COMAddIns.List
                If addIn.Connect Then
                    Dim progId As String = addIn.ProgID
                    mnuAddIns.DropDownItems.Add("Remove " & progId, Nothing, Sub() m_App.RemoveAddIn(progId))
                End If
            Next
            If mnuAddIns.DropDownItems.Count = 0 Then mnuAddIns.DropDownItems.Add("(none)").Enabled = False
        End Sub

        Private Sub mnuClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuClose.Click
            Close()
        End Sub

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            MyBase.OnFormClosed(e)
            m_Explorer.WindowClosed()
        End Sub
    End Class

    Friend Class InspectorWindow
        Inherits Form

        Private m_Inspector As Inspector

        Public Sub New(ByVal inspector As Inspector, ByVal mail As MailItem)
            m_Inspector = inspector
            Text = mail.Subject & " - Message"
            Size = New Size(600, 450)
            Dim header As String = "From: " & mail.SenderName & " <" & mail.SenderEmailAddress & ">" & vbCrLf &
                "To: " & mail.To & vbCrLf &
                "CC: " & mail.CC & vbCrLf &
                "Subject: " & mail.Subject & vbCrLf &
                "Sent: " & mail.SentOn.ToString("g") & vbCrLf & vbCrLf
            ' Outlook's inspector shows the formatted message, while this one shows only the plain
            ' Body text under a typed header, read-only.
            Controls.Add(New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Text = header & mail.Body})
        End Sub

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            MyBase.OnFormClosed(e)
            m_Inspector.WindowClosed()
        End Sub
    End Class

End Namespace
