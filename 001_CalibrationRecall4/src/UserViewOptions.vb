''' <summary>
''' Builds the options form for the user view from the shared user view data, which fills the query
''' combo and the query maintenance control. SetViewOptions turns the checkbox and combo state into
''' a parameter list and a view title, and EnableControls ties the combo and maintenance control to
''' the custom checkbox.
''' </summary>
Public Class UserViewOptions
    Inherits ViewOptionsBase

    Public Sub New()

        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()
    End Sub


    Protected Overrides Function GetViewData() As ViewDataBase
        Return MyGlobals.User
    End Function
    Friend Overrides Sub InitializeQueryMaintenanceControl()
        QueryMaintenanceControl1.InitializeControl(comboQueries, GetViewData(), ViewDataBase.ViewTypes.User)
    End Sub

    Protected Overrides Sub LoadOptions()
        MyGlobals.LoadQueryCombo(comboQueries, GetViewData())
    End Sub


    Protected Overrides Sub EnableControls()
        chkAll.Enabled = False
        comboQueries.Enabled = chkCustom.Checked
        QueryMaintenanceControl1.Enabled = chkCustom.Checked
    End Sub

    Protected Overrides Sub SetViewOptions()
        ' Both outputs are rebuilt on each call, so earlier selections never pile up.
        m_parameter.Clear()
        Dim i As Integer = 0
        m_viewTitle = ""
        If chkAll.Checked Then
            m_viewTitle = LanguageSupport.GetText("t000046")
        End If
        If chkCustom.Checked Then
            i += 1
            If comboQueries.SelectedIndex > -1 Then
                Dim param As ParameterGroup
                param = New ParameterGroup(CType(comboQueries.SelectedValue, Integer), "Nothing")
                m_parameter.Add(param)
                SetViewTitle(i, String.Format(LanguageSupport.GetText("t000486"), comboQueries.Text))
            Else
                ' With no query selected, a -999 group is still added, so a checked custom box
                ' always yields one parameter.
                Dim param As ParameterGroup = New ParameterGroup(-999, "Nothing")
                m_parameter.Add(param)
            End If
        End If

    End Sub

    Public Sub SetViewTitle(ByVal count As Integer, ByVal Addition As String)
        ' The custom query passes a count of 1, so it appends " with X". A count of 2 or more
        ' appends " and X".
        If count <= 1 Then
            m_viewTitle += " with " & Addition
        Else
            m_viewTitle += " and " & Addition
        End If
    End Sub

End Class
