''' <summary>
''' The workgroup view's options: all workgroups, or those of a saved query, as the users view
''' offers them.
''' </summary>
Public Class WGViewOptions
    Inherits UserViewOptions

    Protected Overrides Function GetViewData() As ViewDataBase
        Return frmMain.Workgroup
    End Function

    Friend Overrides Sub InitializeQueryMaintenanceControl()
        QueryMaintenanceControl1.InitializeControl(comboQueries, GetViewData(), ViewDataBase.ViewTypes.Workgroup)
    End Sub

    Protected Overrides Sub SetViewOptions()
        MyBase.SetViewOptions()
        If chkAll.Checked Then m_viewTitle = LanguageSupport.GetText("t000047") & m_viewTitle.Substring(LanguageSupport.GetText("t000046").Length)
    End Sub

End Class
