''' <summary>
''' The class is the gage view's options panel. It turns the checked filters and typed search text
''' into ParameterGroup entries in m_parameter and builds a readable view title alongside them.
''' Typing in the three search boxes restarts a 300 ms timer, and HandleViewOptionChanged runs only
''' once the timer ticks without interruption. InitializeQueryMaintenanceControl restores the saved
''' calibration-due day count from the user's XML settings, fills and sorts the status combo, then
''' applies field labels through LoadCustomLayout; leaving the day box writes the settings back.
''' </summary>
Public Class GageViewOptions
  Inherits ViewOptionsBase

  Private WithEvents SearchTimer As New Timer
  Protected Overrides Function GetViewData() As ViewDataBase
    Return MyGlobals.Gage
  End Function
  Public Sub New()
    InitializeComponent()
    LanguageSupport.LoadLanguageElements(Me)
    SearchTimer.Interval = 300
  End Sub
  Friend Overrides Sub InitializeQueryMaintenanceControl()
    QueryMaintenanceControl1.InitializeControl(comboQueries, GetViewData, ViewDataBase.ViewTypes.Gage)
    'find out if there is any formatting information for this particular item.

    Dim MyXML As XElement = GetXMLSettings(AuthenticatedUserID, My.Settings.DatabasePath)
    ' The search walks the current view's options controls by name, three levels deep, to reach
    ' numCalibratonDueDays rather than using this instance's field.
    Dim oControls As Control.ControlCollection = frmMain.CurrentView.ViewOptions.Controls

    Dim xcaldays As String = String.Empty

    If MyXML IsNot Nothing Then
      Dim settingvalues = (From caldays As XElement In MyXML.Descendants("calibrationindays") Select caldays)

      ' If several calibrationindays elements exist, the last one wins; if there are none,
      ' xcaldays stays empty and the day box keeps its value.
      For Each customsettings As XElement In settingvalues
        xcaldays = customsettings.Value
      Next
    End If

    For Each child As Control In oControls
      If child.Name = "TableLayoutPanel1" Then
        For Each child1 As Control In child.Controls
          If child1.Name = "panelCalibratoinDue" Then
            For Each child2 As Control In child1.Controls
              If child2.Name = "numCalibratonDueDays" Then
                If xcaldays <> "" Then
                  ' A non-numeric setting makes Convert.ToInt32 throw, and a number outside the
                  ' control's Minimum to Maximum range makes the Value setter throw.
                  CType(child2, NumericUpDown).Value = System.Convert.ToInt32(xcaldays)
                End If

              End If
            Next child2
          End If
        Next child1
      End If
    Next child

    comboStatus.Items.Clear()
    comboStatus.Items.Add(LanguageSupport.GetText("t000358"))
    comboStatus.Items.Add(LanguageSupport.GetText("t000359"))
    comboStatus.Items.Add(LanguageSupport.GetText("t000360"))
    comboStatus.Items.Add(LanguageSupport.GetText("t000361"))
    ' Sorting reorders the items by text, so index 0 chosen in LoadOptions is the alphabetically
    ' first status; SetViewOptions therefore maps the status by its text, not its index.
    comboStatus.Sorted = True

    LoadCustomLayout()

  End Sub

  Overrides Sub LoadCustomLayout()
    MyBase.LoadCustomLayout()

    'This is where the field names are put into the labels and checkbox options
    lblPartNumber.Text = MyGlobals.GetFieldLabel("partno")
    lblToolID.Text = MyGlobals.GetFieldLabel("toolid")
    lblDescription.Text = MyGlobals.GetFieldLabel("description")

    chkWithCustodian.Text = String.Format(LanguageSupport.GetText("t000559"), MyGlobals.GetFieldLabel("custodian"))

  End Sub
  Protected Overrides Sub LoadOptions()
    MyGlobals.LoadQueryCombo(comboQueries, GetViewData)
    MyGlobals.LoadCustodianCombo(comboCustodians)
    comboStatus.SelectedIndex = 0

  End Sub
  Protected Overrides Sub EnableControls()
    comboQueries.Enabled = chkCustomQueries.Checked
    QueryMaintenanceControl1.Enabled = chkCustomQueries.Checked

    numCalibratonDueDays.Enabled = optCalDue.Checked
    comboCustodians.Enabled = chkWithCustodian.Checked

    comboStatus.Enabled = chkCurStatus.Checked

    ' The text boxes' TextChanged events are routed through the debounce timer instead of straight
    ' to HandleViewOptionChange.
    RemoveHandler textboxToolID.TextChanged, AddressOf HandleViewOptionChange
    RemoveHandler textboxDescription.TextChanged, AddressOf HandleViewOptionChange
    RemoveHandler textboxPartNumber.TextChanged, AddressOf HandleViewOptionChange

    AddHandler textboxToolID.TextChanged, AddressOf ResetsetSearchTimer
    AddHandler textboxDescription.TextChanged, AddressOf ResetsetSearchTimer
    AddHandler textboxPartNumber.TextChanged, AddressOf ResetsetSearchTimer
  End Sub

  ''' <summary>
  ''' Stop then Start restarts the full interval: with keys pressed 100 ms apart the timer never
  ''' ticks, and Tick fires 300 ms after the last key.
  ''' </summary>
  Private Sub ResetsetSearchTimer()
    SearchTimer.Stop()
    SearchTimer.Start()
  End Sub

  Protected Overrides Sub SetViewOptions()

    ' The parameter list and title are rebuilt from scratch on every call, in this fixed order of
    ' filters.
    m_parameter.Clear()
    ClearViewTitle()

    If textboxPartNumber.Text.Trim <> "" Then
      Dim pNumberGroup As New ParameterGroup(-6, textboxPartNumber.Text.ToString.Trim)
      m_parameter.Add(pNumberGroup)
      AddToViewTitle(MyGlobals.GetFieldLabel("PartNo") & " " & LanguageSupport.GetText("t000525") & " " & textboxPartNumber.Text.ToString.Trim)
    End If

    If textboxToolID.Text.Trim <> "" Then
      Dim toolIDGroup As New ParameterGroup(-7, textboxToolID.Text.ToString.Trim)
      m_parameter.Add(toolIDGroup)
      AddToViewTitle(MyGlobals.GetFieldLabel("ToolID") & " " & LanguageSupport.GetText("t000525") & " " & textboxToolID.Text.ToString.Trim)
    End If

    If textboxDescription.Text.Trim <> "" Then
      Dim descriptionGroup As New ParameterGroup(-8, textboxDescription.Text.ToString.Trim)
      m_parameter.Add(descriptionGroup)
      AddToViewTitle(MyGlobals.GetFieldLabel("Description") & " " & LanguageSupport.GetText("t000525") & " " & textboxDescription.Text.ToString.Trim)
    End If

    If optGagesOverdue.Checked Then
      ' Overdue and due-soon share query id -2; overdue passes 0 days, while due-soon passes the
      ' day count, for example 14 gives ParameterGroup(-2, 14).
      Dim CalibrationOverdueGroup As New ParameterGroup(-2, 0)
      m_parameter.Add(CalibrationOverdueGroup)
      AddToViewTitle(LanguageSupport.GetText("t000524"))
    End If

    If chkCalRequired.Checked Then
      Dim CalibrationRequired As New ParameterGroup(-4, 2)
      m_parameter.Add(CalibrationRequired)
      AddToViewTitle(String.Format(LanguageSupport.GetText("t000469")))
    End If

    If optCalDue.Checked Then
      Dim CalibrationDueGroup As New ParameterGroup(-2, Convert.ToInt32(numCalibratonDueDays.Value))
      m_parameter.Add(CalibrationDueGroup)
      AddToViewTitle(String.Format(LanguageSupport.GetText("t000470"), numCalibratonDueDays.Value.ToString))
    End If

    If chkCurStatus.Checked Then

      Dim CurrentStatus As New ParameterGroup
      ' The combo text is compared against the same localized strings used to fill it; if it
      ' matches none, Parameter is not set here.
      Select Case comboStatus.Text
        Case LanguageSupport.GetText("t000358")
          CurrentStatus.Parameter = 0
        Case LanguageSupport.GetText("t000359")
          CurrentStatus.Parameter = 1
        Case LanguageSupport.GetText("t000360")
          CurrentStatus.Parameter = 2
        Case LanguageSupport.GetText("t000361")
          CurrentStatus.Parameter = 3
      End Select

      CurrentStatus.QueryID = -3
      m_parameter.Add(CurrentStatus)
      AddToViewTitle(String.Format(LanguageSupport.GetText("t000471"), comboStatus.SelectedItem))
    End If

    If chkWithCustodian.Checked Then
      Dim custodianGroup As New ParameterGroup(-1, Convert.ToInt32(comboCustodians.SelectedValue))
      m_parameter.Add(custodianGroup)
      AddToViewTitle(String.Format(LanguageSupport.GetText("t000472"), comboCustodians.Text))
    End If

    If chkCustomQueries.Checked Then
      ' A selected custom query supplies its own id with the placeholder string "Nothing"; with no
      ' selection, -999 is added and no title text.
      If comboQueries.SelectedIndex > -1 Then
        Dim customGroup As New ParameterGroup(CInt(comboQueries.SelectedValue), "Nothing")
        m_parameter.Add(customGroup)
        AddToViewTitle(String.Format(LanguageSupport.GetText("t000473"), comboQueries.Text))
      Else
        Dim customGroup As New ParameterGroup(-999, "Nothing")
        m_parameter.Add(customGroup)
      End If
    End If

  End Sub
  ''' <summary>
  ''' m_TitleCount counts additions since ClearViewTitle so the first uses the t000474 joiner and
  ''' later ones t000475.
  ''' </summary>
  Private m_TitleCount As Integer = 0
  Public Sub ClearViewTitle()
    m_TitleCount = 0
    m_viewTitle = LanguageSupport.GetText("t000522")
  End Sub

  Public Sub AddToViewTitle(ByVal Addition As String)
    m_TitleCount += 1
    If m_TitleCount <= 1 Then
      ' Doubling each ampersand makes a label display it literally instead of as a mnemonic
      ' marker, so "A&B" becomes "A&&B".
      m_viewTitle &= " " & LanguageSupport.GetText("t000474") & " " & Addition.Replace("&", "&&")
    Else
      m_viewTitle &= " " & LanguageSupport.GetText("t000475") & " " & Addition.Replace("&", "&&")
    End If
  End Sub

  Private Sub numCalibratonDueDays_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numCalibratonDueDays.LostFocus
    ' Leaving the day box saves the current view's settings, which
    ' InitializeQueryMaintenanceControl reads back as calibrationindays.
    frmMain.CurrentView.UpdateUserXMLSettings(frmMain.CurrentView)

  End Sub
  Private Sub GroupBox1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Resize
    ' The guard uses the description box's Left, and all three boxes stretch to 10 pixels short of
    ' the group's right edge.
    If GroupBox1.Width - textboxDescription.Left - 10 > 0 Then
      textboxDescription.Width = GroupBox1.Width - textboxDescription.Left - 10
      textboxToolID.Width = GroupBox1.Width - textboxToolID.Left - 10
      textboxPartNumber.Width = GroupBox1.Width - textboxPartNumber.Left - 10
    End If
  End Sub

  Private Sub TextBoxes_SelectAllText(ByVal sender As Object, ByVal e As System.EventArgs) Handles textboxPartNumber.GotFocus, textboxToolID.GotFocus, textboxDescription.GotFocus
    CType(sender, TextBox).SelectAll()
  End Sub

  Private Sub SearchTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTimer.Tick
    ' Stopping first makes the timer fire once per typing pause instead of repeating every 300 ms.
    SearchTimer.Stop()
    HandleViewOptionChanged()
  End Sub
End Class
