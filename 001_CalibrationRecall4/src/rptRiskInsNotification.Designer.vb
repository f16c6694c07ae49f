<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rptRiskInsNotification
    Inherits DataDynamics.ActiveReports.ActiveReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblRIN = New DataDynamics.ActiveReports.Label
        Me.txtRIN = New DataDynamics.ActiveReports.TextBox
        Me.lblRINToolID = New DataDynamics.ActiveReports.Label
        Me.txtRINToolID = New DataDynamics.ActiveReports.TextBox
        Me.lblRINPartNo = New DataDynamics.ActiveReports.Label
        Me.txtRINPartNo = New DataDynamics.ActiveReports.TextBox
        Me.lblRINDescription = New DataDynamics.ActiveReports.Label
        Me.txtRINDescription = New DataDynamics.ActiveReports.TextBox
        Me.lblAssignee = New DataDynamics.ActiveReports.Label
        Me.txtAssignee = New DataDynamics.ActiveReports.TextBox
        Me.lblOpened = New DataDynamics.ActiveReports.Label
        Me.txtOpened = New DataDynamics.ActiveReports.TextBox
        Me.lblClosed = New DataDynamics.ActiveReports.Label
        Me.txtClosed = New DataDynamics.ActiveReports.TextBox
        Me.lblProblem = New DataDynamics.ActiveReports.Label
        Me.txtProblem = New DataDynamics.ActiveReports.TextBox
        Me.lblActions = New DataDynamics.ActiveReports.Label
        Me.txtActions = New DataDynamics.ActiveReports.TextBox
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        '
        'lblTitle
        '
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Tag = "t000244"
        Me.lblTitle.Text = "Risk Instrument Notification"
        Me.lblTitle.Left = 0.1!
        Me.lblTitle.Top = 0.1!
        Me.lblTitle.Width = 6.4!
        Me.lblTitle.Height = 0.35!
        '
        'lblRIN
        '
        Me.lblRIN.Name = "lblRIN"
        Me.lblRIN.Tag = "RIN"
        Me.lblRIN.Text = "RIN"
        Me.lblRIN.Left = 0.1!
        Me.lblRIN.Top = 0.1!
        Me.lblRIN.Width = 1.5!
        Me.lblRIN.Height = 0.25!
        '
        'txtRIN
        '
        Me.txtRIN.Name = "txtRIN"
        Me.txtRIN.DataField = "RIN"
        Me.txtRIN.Left = 1.7!
        Me.txtRIN.Top = 0.1!
        Me.txtRIN.Width = 4.8!
        Me.txtRIN.Height = 0.25!
        '
        'lblRINToolID
        '
        Me.lblRINToolID.Name = "lblRINToolID"
        Me.lblRINToolID.Tag = "RINToolID"
        Me.lblRINToolID.Text = "Tool ID"
        Me.lblRINToolID.Left = 0.1!
        Me.lblRINToolID.Top = 0.4!
        Me.lblRINToolID.Width = 1.5!
        Me.lblRINToolID.Height = 0.25!
        '
        'txtRINToolID
        '
        Me.txtRINToolID.Name = "txtRINToolID"
        Me.txtRINToolID.DataField = "RINToolID"
        Me.txtRINToolID.Left = 1.7!
        Me.txtRINToolID.Top = 0.4!
        Me.txtRINToolID.Width = 4.8!
        Me.txtRINToolID.Height = 0.25!
        '
        'lblRINPartNo
        '
        Me.lblRINPartNo.Name = "lblRINPartNo"
        Me.lblRINPartNo.Tag = "RINPartNo"
        Me.lblRINPartNo.Text = "Part No"
        Me.lblRINPartNo.Left = 0.1!
        Me.lblRINPartNo.Top = 0.7!
        Me.lblRINPartNo.Width = 1.5!
        Me.lblRINPartNo.Height = 0.25!
        '
        'txtRINPartNo
        '
        Me.txtRINPartNo.Name = "txtRINPartNo"
        Me.txtRINPartNo.DataField = "RINPartNo"
        Me.txtRINPartNo.Left = 1.7!
        Me.txtRINPartNo.Top = 0.7!
        Me.txtRINPartNo.Width = 4.8!
        Me.txtRINPartNo.Height = 0.25!
        '
        'lblRINDescription
        '
        Me.lblRINDescription.Name = "lblRINDescription"
        Me.lblRINDescription.Tag = "RINDescription"
        Me.lblRINDescription.Text = "Description"
        Me.lblRINDescription.Left = 0.1!
        Me.lblRINDescription.Top = 1.0!
        Me.lblRINDescription.Width = 1.5!
        Me.lblRINDescription.Height = 0.25!
        '
        'txtRINDescription
        '
        Me.txtRINDescription.Name = "txtRINDescription"
        Me.txtRINDescription.DataField = "RINDescription"
        Me.txtRINDescription.Left = 1.7!
        Me.txtRINDescription.Top = 1.0!
        Me.txtRINDescription.Width = 4.8!
        Me.txtRINDescription.Height = 0.25!
        '
        'lblAssignee
        '
        Me.lblAssignee.Name = "lblAssignee"
        Me.lblAssignee.Tag = "Assignee"
        Me.lblAssignee.Text = "Assignee"
        Me.lblAssignee.Left = 0.1!
        Me.lblAssignee.Top = 1.3!
        Me.lblAssignee.Width = 1.5!
        Me.lblAssignee.Height = 0.25!
        '
        'txtAssignee
        '
        Me.txtAssignee.Name = "txtAssignee"
        Me.txtAssignee.DataField = "Assignee"
        Me.txtAssignee.Left = 1.7!
        Me.txtAssignee.Top = 1.3!
        Me.txtAssignee.Width = 4.8!
        Me.txtAssignee.Height = 0.25!
        '
        'lblOpened
        '
        Me.lblOpened.Name = "lblOpened"
        Me.lblOpened.Tag = "Opened"
        Me.lblOpened.Text = "Opened"
        Me.lblOpened.Left = 0.1!
        Me.lblOpened.Top = 1.6!
        Me.lblOpened.Width = 1.5!
        Me.lblOpened.Height = 0.25!
        '
        'txtOpened
        '
        Me.txtOpened.Name = "txtOpened"
        Me.txtOpened.DataField = "Opened"
        Me.txtOpened.Left = 1.7!
        Me.txtOpened.Top = 1.6!
        Me.txtOpened.Width = 4.8!
        Me.txtOpened.Height = 0.25!
        '
        'lblClosed
        '
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Tag = "Closed"
        Me.lblClosed.Text = "Closed"
        Me.lblClosed.Left = 0.1!
        Me.lblClosed.Top = 1.9!
        Me.lblClosed.Width = 1.5!
        Me.lblClosed.Height = 0.25!
        '
        'txtClosed
        '
        Me.txtClosed.Name = "txtClosed"
        Me.txtClosed.DataField = "Closed"
        Me.txtClosed.Left = 1.7!
        Me.txtClosed.Top = 1.9!
        Me.txtClosed.Width = 4.8!
        Me.txtClosed.Height = 0.25!
        '
        'lblProblem
        '
        Me.lblProblem.Name = "lblProblem"
        Me.lblProblem.Tag = "Problem"
        Me.lblProblem.Text = "Problem"
        Me.lblProblem.Left = 0.1!
        Me.lblProblem.Top = 2.2!
        Me.lblProblem.Width = 1.5!
        Me.lblProblem.Height = 0.25!
        '
        'txtProblem
        '
        Me.txtProblem.Name = "txtProblem"
        Me.txtProblem.DataField = "Problem"
        Me.txtProblem.Left = 1.7!
        Me.txtProblem.Top = 2.2!
        Me.txtProblem.Width = 4.8!
        Me.txtProblem.Height = 0.25!
        '
        'lblActions
        '
        Me.lblActions.Name = "lblActions"
        Me.lblActions.Tag = "Actions"
        Me.lblActions.Text = "Actions"
        Me.lblActions.Left = 0.1!
        Me.lblActions.Top = 2.5!
        Me.lblActions.Width = 1.5!
        Me.lblActions.Height = 0.25!
        '
        'txtActions
        '
        Me.txtActions.Name = "txtActions"
        Me.txtActions.DataField = "Actions"
        Me.txtActions.Left = 1.7!
        Me.txtActions.Top = 2.5!
        Me.txtActions.Width = 4.8!
        Me.txtActions.Height = 0.25!
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTitle})
        Me.PageHeader1.Height = 0.5!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblRIN, Me.txtRIN, Me.lblRINToolID, Me.txtRINToolID, Me.lblRINPartNo, Me.txtRINPartNo, Me.lblRINDescription, Me.txtRINDescription, Me.lblAssignee, Me.txtAssignee, Me.lblOpened, Me.txtOpened, Me.lblClosed, Me.txtClosed, Me.lblProblem, Me.txtProblem, Me.lblActions, Me.txtActions})
        Me.Detail1.Height = 2.9!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.25!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'rptRiskInsNotification
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.5!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
    End Sub
    Private WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Private WithEvents lblRIN As DataDynamics.ActiveReports.Label
    Private WithEvents txtRIN As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblRINToolID As DataDynamics.ActiveReports.Label
    Private WithEvents txtRINToolID As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblRINPartNo As DataDynamics.ActiveReports.Label
    Private WithEvents txtRINPartNo As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblRINDescription As DataDynamics.ActiveReports.Label
    Private WithEvents txtRINDescription As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblAssignee As DataDynamics.ActiveReports.Label
    Private WithEvents txtAssignee As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblOpened As DataDynamics.ActiveReports.Label
    Private WithEvents txtOpened As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblClosed As DataDynamics.ActiveReports.Label
    Private WithEvents txtClosed As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblProblem As DataDynamics.ActiveReports.Label
    Private WithEvents txtProblem As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblActions As DataDynamics.ActiveReports.Label
    Private WithEvents txtActions As DataDynamics.ActiveReports.TextBox
End Class
