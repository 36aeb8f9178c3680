' Declares the designer-generated half of a Windows Forms dialog, with input controls for
' opportunity fields, case fields and an activity due date. Beside the controls it holds public
' per-field string arrays for Outlook-style mail properties, each with 100 slots, plus a counter,
' database login strings and the last-selected record numbers. Dispose releases the designer's
' component container before handing off to the base form. The constructor only builds the
' controls, so the data fields keep their declared initial values until other code sets them.
Imports System
Imports System.Web.Services.Protocols

Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook
Imports DevExpress.Utils.Design
Imports DevExpress.Utils.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAddToMethod
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws,
        ' so the form's own window handle and resources are still released.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects may already be gone, so the container is touched only on an explicit Dispose
            ' and only if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls with Handles clauses; the Opportunity
    ''' and Case prefixes group each control with its section of the form.
    ''' </summary>
    Friend WithEvents txtOpportunityName As System.Windows.Forms.TextBox
    Friend WithEvents comboOpportunityType As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents comboOpportunityAssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtOpportunityDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents comboOpportunityCampaign As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents comboOpportunityStage As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents comboOpportunityLeadSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtOpportunityNextStep As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lblOpportunityCreatedBy As System.Windows.Forms.Label
    Friend WithEvents lblOpportunityLastModifiedBy As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents comboCaseStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtCaseContactName As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtCaseContactEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtCaseContactPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents lblCaseCreatedBy As System.Windows.Forms.Label
    Friend WithEvents lblCaseLastModifiedBy As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents comboCaseReason As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents comboCaseAssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtCaseComments As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents comboCaseType As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents comboCaseOrigin As System.Windows.Forms.ComboBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtCaseSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtCaseNo As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents comboCasePriority As System.Windows.Forms.ComboBox
    Friend WithEvents lblOpportunityViewInBrowser As System.Windows.Forms.LinkLabel
    Friend WithEvents lblActivityViewInBrowser As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCaseViewInBrowser As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' NumericUpDown rather than TextBox gives the amount and probability numeric Value properties
    ''' bounded by the control's Minimum and Maximum, so no text parsing is needed.
    ''' </summary>
    Friend WithEvents txtOpportunityAmount As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtOpportunityProbabilityPercent As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    ''' <summary>
    ''' DevExpress DateEdit controls supply the activity due date and the opportunity and case close
    ''' dates as date values instead of free text.
    ''' </summary>
    Friend WithEvents dtActivityDueDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtOpportunityCloseDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtCaseCloseDate As DevExpress.XtraEditors.DateEdit

    ''' <summary>
    ''' Integer field that starts at 0 until assigned.
    ''' </summary>
    Public iAddCount As Integer

    ''' <summary>
    ''' Each of the twelve arrays declared here has bounds 0 to 99, so it holds 100 entries, and an
    ''' index of 100 or more raises IndexOutOfRangeException. For example, strSubject(99) is the
    ''' last valid slot.
    ''' </summary>
    Public strImportance(99) As String
    Public strSenderEmailAddress(99) As String
    Public strSentOn(99) As String
    Public strSubject(99) As String
    Public strHTMLBody(99) As String
    Public strSenderName(99) As String
    Public strReceivedTime(99) As String
    Public strBCC(99) As String
    Public strCC(99) As String
    Public strTo(99) As String
    Public strBody(99) As String
    Public strBodyFormat(99) As String

    ''' <summary>
    ''' Login details are kept as plain strings in form-level fields and start empty.
    ''' </summary>
    Dim strDatabase As String = ""
    Dim strLogin As String = ""
    Dim strPassword As String = ""

    ''' <summary>
    ''' The numeric selection trackers start at -1, a value that is not a valid array index, to mark
    ''' that nothing has been selected yet; the entity type starts empty.
    ''' </summary>
    Dim intLastEntityRecordIDSelected As Integer = -1
    Dim strLastEntityTypeSelected As String = ""
    Dim intLastOpportunityNoSelected As Integer = -1
    Dim intLastCaseNoSelected As Integer = -1
    ''' <summary>
    ''' Starts empty, holding case comment text separately from the txtCaseComments box.
    ''' </summary>
    Dim strCasePreviousComments As String = ""

    ''' <summary>
    ''' The parameterless constructor only runs InitializeComponent, the designer routine that
    ''' creates and lays out the controls, so the WithEvents fields stay Nothing until it has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
