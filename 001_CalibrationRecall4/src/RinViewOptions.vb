' Collects the Rin view's filter settings and turns them into a list of ParameterGroup entries and
' a readable view title. Typing in the RIN, part-number or tool-ID boxes restarts a 300 ms timer
' instead of firing a change at once. When typing pauses, the timer tick calls
' HandleViewOptionChanged. SetViewOptions clears and rebuilds m_parameter and m_viewTitle
' together, so each call reflects only the current control state. The title is built with
' ClearViewTitle first, then one AddToViewTitle call per active filter.
Imports Microsoft.Win32

Public Class RinViewOptions
    Inherits ViewOptionsBase

    ''' <summary>
    ''' Shared by ResetsetSearchTimer and SearchTimer_Tick so that a burst of keystrokes leads to
    ''' one refresh.
    ''' </summary>
    Dim WithEvents SearchTimer As New Timer

    ''' <summary>
    ''' Counts the filters added to the title since the last ClearViewTitle and decides which
    ''' joining word comes next.
    ''' </summary>
    Private m_TitleCount As Integer = 0

    Protected Overrides Function GetViewData() As ViewDataBase
        Return MyGlobals.Rin
    End Function

    Public Sub New()
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))   'sets form language to current language
        InitializeComponent()
        ' The timer fires only after 300 ms with no further typing.
        SearchTimer.Interval = 300
    End Sub

    Friend Overrides Sub InitializeQueryMaintenanceControl()
        QueryMaintenanceControl1.InitializeControl(comboQueries, GetViewData(), ViewDataBase.ViewTypes.Rin)
    End Sub

    Protected Overrides Sub LoadOptions()
        MyGlobals.LoadQueryCombo(comboQueries, GetViewData())
        MyGlobals.LoadUserCombo(comboAssignee)
    End Sub

    Protected Overrides Sub EnableControls()
        comboAssignee.Enabled = chkAssignee.Checked
        comboQueries.Enabled = chkCustom.Checked
        QueryMaintenanceControl1.Enabled = chkCustom.Checked

        ' The text boxes stop raising a view change on every keystroke and only restart the
        ' debounce timer. ResetsetSearchTimer takes no parameters, and VB's relaxed delegate
        ' conversion lets it serve as a TextChanged handler.
        RemoveHandler textboxPartNo.TextChanged, AddressOf HandleViewOptionChange
        RemoveHandler textboxRINNumber.TextChanged, AddressOf HandleViewOptionChange
        RemoveHandler textboxToolID.TextChanged, AddressOf HandleViewOptionChange

        AddHandler textboxPartNo.TextChanged, AddressOf ResetsetSearchTimer
        AddHandler textboxRINNumber.TextChanged, AddressOf ResetsetSearchTimer
        AddHandler textboxToolID.TextChanged, AddressOf ResetsetSearchTimer
    End Sub

    ''' <summary>
    ''' Stopping before starting pushes the tick back a full interval from the latest keystroke.
    ''' </summary>
    Private Sub ResetsetSearchTimer()
        SearchTimer.Stop()
        SearchTimer.Start()
    End Sub


    Protected Overrides Sub SetViewOptions()
        ' Both the parameter list and the title start empty, so a filter that is switched off
        ' disappears from both.
        m_parameter.Clear()
        ClearViewTitle()

        'Building the parameters for the selected view options
        Dim SearchTextForRIN As ParameterGroup
        Dim SearchTextForPartNo As ParameterGroup
        Dim SearchTextForToolID As ParameterGroup
        Dim Closed As ParameterGroup
        Dim Open As ParameterGroup
        Dim Assignee As ParameterGroup
        Dim CustomQueryID As ParameterGroup
        Dim CustomQueryIDNone As ParameterGroup
        Dim sAddition As String = ""

        ' Blank or whitespace-only boxes add no filter. Non-blank text is trimmed before it is
        ' stored and before it is shown in the title.
        If textboxRINNumber.Text.Trim <> "" Then
            SearchTextForRIN = New ParameterGroup(ParameterGroup.PARAMETERTYPE.SearchTextForRIN, _
                                                    textboxRINNumber.Text.ToString.Trim)
            m_parameter.Add(SearchTextForRIN)
            AddToViewTitle(MyGlobals.GetFieldLabel("RIN") & " " & LanguageSupport.GetText("t000525") & " " & textboxRINNumber.Text.ToString.Trim)
        End If
        If textboxPartNo.Text.Trim <> "" Then
            SearchTextForPartNo = New ParameterGroup(ParameterGroup.PARAMETERTYPE.SearchTextForPartNo, _
                                                    textboxPartNo.Text.ToString.Trim)
            m_parameter.Add(SearchTextForPartNo)
            AddToViewTitle(MyGlobals.GetFieldLabel("PartNo") & " " & LanguageSupport.GetText("t000525") & " " & textboxPartNo.Text.ToString.Trim)
        End If
        If textboxToolID.Text.Trim <> "" Then
            SearchTextForToolID = New ParameterGroup(ParameterGroup.PARAMETERTYPE.SearchTextForToolID, _
                                                    textboxToolID.Text.ToString.Trim)
            m_parameter.Add(SearchTextForToolID)
            AddToViewTitle(MyGlobals.GetFieldLabel("ToolID") & " " & LanguageSupport.GetText("t000525") & " " & textboxToolID.Text.ToString.Trim)
        End If

        ' Each of these options adds a type-only parameter carrying 0 when it is checked.
        If optClosed.Checked Then
            Closed = New ParameterGroup(ParameterGroup.PARAMETERTYPE.Closed, 0)
            m_parameter.Add(Closed)
            AddToViewTitle(String.Format(LanguageSupport.GetText("t000481")))
        End If

        If optOpen.Checked Then
            Open = New ParameterGroup(ParameterGroup.PARAMETERTYPE.Open, 0)
            m_parameter.Add(Open)
            AddToViewTitle(String.Format(LanguageSupport.GetText("t000482")))
        End If

        'Only create parameter if is checked
        If chkAssignee.Checked = True Then
            ' The selected value is converted to an Int32 user ID, while the title shows the
            ' combo's display text.
            Assignee = New ParameterGroup(ParameterGroup.PARAMETERTYPE.Assignee, System.Convert.ToInt32(comboAssignee.SelectedValue))
            m_parameter.Add(Assignee)
            AddToViewTitle(String.Format(LanguageSupport.GetText("t000483"), comboAssignee.Text))

        End If

        'Only create parameter if is checked
        If chkCustom.Checked = True Then

            ' SelectedIndex is -1 when no query is chosen.
            If comboQueries.SelectedIndex > -1 Then
                CustomQueryID = New ParameterGroup(CInt(comboQueries.SelectedValue), "Nothing")
                m_parameter.Add(CustomQueryID)
                AddToViewTitle(String.Format(LanguageSupport.GetText("t000484"), comboQueries.Text))
            Else
                'custom is checked but no query is selected - use trick number
                CustomQueryIDNone = New ParameterGroup(-999, "Nothing")
                ' A custom filter with no query chosen still adds a parameter but adds nothing to
                ' the title.
                m_parameter.Add(CustomQueryIDNone)
            End If
        End If
    End Sub

    Public Sub ClearViewTitle()
        m_TitleCount = 0
        ' The base text comes from resource t000526, and any filters are appended to it.
        m_viewTitle = LanguageSupport.GetText("t000526")
    End Sub

    Public Sub AddToViewTitle(ByVal Addition As String)
        m_TitleCount = m_TitleCount + 1
        ' The first filter is joined with t000474 and every later one with t000475. For example,
        ' with three filters the joins are t000474, t000475, t000475.
        If m_TitleCount <= 1 Then
            m_viewTitle &= " " & LanguageSupport.GetText("t000474") & " " & Addition
        Else
            m_viewTitle &= " " & LanguageSupport.GetText("t000475") & " " & Addition
        End If
    End Sub

   
    Private Sub GroupBox1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Resize
        ' Each box is stretched to stop 10 pixels short of the group box's right edge, but only if
        ' the RIN box would keep a positive width. For example, a width of 300 and a Left of 90
        ' give a width of 200.
        If GroupBox1.Width - textboxRINNumber.Left - 10 > 0 Then
            textboxRINNumber.Width = GroupBox1.Width - textboxRINNumber.Left - 10
            textboxToolID.Width = GroupBox1.Width - textboxToolID.Left - 10
            textboxPartNo.Width = GroupBox1.Width - textboxPartNo.Left - 10
        End If
    End Sub

    ''' <summary>
    ''' This handler is wired only to the RIN box's GotFocus event.
    ''' </summary>
    Private Sub TextBoxes_SelectAllText(ByVal sender As Object, ByVal e As System.EventArgs) Handles textboxRINNumber.GotFocus
        DirectCast(sender, TextBox).SelectAll()
    End Sub

    Private Sub SearchTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTimer.Tick
        ' Stopping first makes the timer fire once per pause rather than repeat every 300 ms.
        SearchTimer.Stop()
        HandleViewOptionChanged()
    End Sub

End Class
