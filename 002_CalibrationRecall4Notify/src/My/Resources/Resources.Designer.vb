Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("CalibrationRecall4Notify.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>The tray icon when nothing is due.</summary>
        Friend ReadOnly Property Icon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Icon"), System.Drawing.Icon)
            End Get
        End Property

        '''<summary>The tray icon when gages are due or overdue.</summary>
        Friend ReadOnly Property NotifyIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("NotifyIcon"), System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
