Imports System.Reflection

''' <summary>
''' Answers the message boxes the add-in shows while a test runs, and records their texts. Mono's
''' MsgBox is a form listed in Application.OpenForms; a timer ticks during its modal loop.
''' </summary>
Public Class MessageBoxes
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    ''' <summary>The answer given to every box; a test sets it before the action.</summary>
    Public Answer As DialogResult = DialogResult.OK
    ''' <summary>Called for each other modal form that opens (such as Settings), which it must close.</summary>
    Public OtherForm As Action(Of Form)

    Private WithEvents m_tmrWatch As New Timer With {.Interval = 50}

    Public Sub New()
        m_tmrWatch.Start()
    End Sub

    Private Sub m_tmrWatch_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_tmrWatch.Tick
        For Each oForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If oForm.GetType().FullName = "System.Windows.Forms.MessageBox+MessageBoxForm" Then
                Dim oField As FieldInfo = oForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Texts.Add(oForm.Text & ": " & CStr(oField.GetValue(oForm)))
                oForm.DialogResult = Answer
            ElseIf oForm.Modal AndAlso OtherForm IsNot Nothing Then
                OtherForm(oForm)
            End If
        Next
    End Sub

    ''' <summary>All recorded texts in one string, for Contains checks.</summary>
    Public ReadOnly Property All() As String
        Get
            Return String.Join(vbLf, Texts)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        m_tmrWatch.Stop()
        m_tmrWatch.Dispose()
    End Sub
End Class
