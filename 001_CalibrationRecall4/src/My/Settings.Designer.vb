Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Activated() As Boolean
            Get
                Return CType(Me("Activated"),Boolean)
            End Get
            Set
                Me("Activated") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property LoggedIn() As Boolean
            Get
                Return CType(Me("LoggedIn"),Boolean)
            End Get
            Set
                Me("LoggedIn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property HighlightOverdue() As Boolean
            Get
                Return CType(Me("HighlightOverdue"),Boolean)
            End Get
            Set
                Me("HighlightOverdue") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property HighlightComingDue() As Boolean
            Get
                Return CType(Me("HighlightComingDue"),Boolean)
            End Get
            Set
                Me("HighlightComingDue") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property RequiresUpdate() As Boolean
            Get
                Return CType(Me("RequiresUpdate"),Boolean)
            End Get
            Set
                Me("RequiresUpdate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ActivationEmail() As String
            Get
                Return CType(Me("ActivationEmail"),String)
            End Get
            Set
                Me("ActivationEmail") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ProductKey() As String
            Get
                Return CType(Me("ProductKey"),String)
            End Get
            Set
                Me("ProductKey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CurrentUser() As String
            Get
                Return CType(Me("CurrentUser"),String)
            End Get
            Set
                Me("CurrentUser") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CurrentUserAccess() As String
            Get
                Return CType(Me("CurrentUserAccess"),String)
            End Get
            Set
                Me("CurrentUserAccess") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DatabasePath() As String
            Get
                Return CType(Me("DatabasePath"),String)
            End Get
            Set
                Me("DatabasePath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("en-US")>  _
        Public Property LastSelectedLanguage() As String
            Get
                Return CType(Me("LastSelectedLanguage"),String)
            End Get
            Set
                Me("LastSelectedLanguage") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GageSort() As String
            Get
                Return CType(Me("GageSort"),String)
            End Get
            Set
                Me("GageSort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RinSort() As String
            Get
                Return CType(Me("RinSort"),String)
            End Get
            Set
                Me("RinSort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WGSort() As String
            Get
                Return CType(Me("WGSort"),String)
            End Get
            Set
                Me("WGSort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CurrentUserID() As Integer
            Get
                Return CType(Me("CurrentUserID"),Integer)
            End Get
            Set
                Me("CurrentUserID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public Property ComingDueColorDays() As Integer
            Get
                Return CType(Me("ComingDueColorDays"),Integer)
            End Get
            Set
                Me("ComingDueColorDays") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DefaultViewIndex() As Integer
            Get
                Return CType(Me("DefaultViewIndex"),Integer)
            End Get
            Set
                Me("DefaultViewIndex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property GageSortOrder() As Integer
            Get
                Return CType(Me("GageSortOrder"),Integer)
            End Get
            Set
                Me("GageSortOrder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property RinSortOrder() As Integer
            Get
                Return CType(Me("RinSortOrder"),Integer)
            End Get
            Set
                Me("RinSortOrder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WGSortOrder() As Integer
            Get
                Return CType(Me("WGSortOrder"),Integer)
            End Get
            Set
                Me("WGSortOrder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1983-01-01")>  _
        Public Property FirstDate() As Date
            Get
                Return CType(Me("FirstDate"),Date)
            End Get
            Set
                Me("FirstDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192, 0, 0")>  _
        Public Property OverDueColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("OverDueColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("OverDueColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("204, 102, 0")>  _
        Public Property ComingDueColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ComingDueColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ComingDueColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GageColumnOrders() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("GageColumnOrders"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("GageColumnOrders") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GageColumnVisibility() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("GageColumnVisibility"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("GageColumnVisibility") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GageColumnWidth() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("GageColumnWidth"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("GageColumnWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RinColumnOrders() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("RinColumnOrders"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("RinColumnOrders") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RinColumnVisibility() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("RinColumnVisibility"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("RinColumnVisibility") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RinColumnWidth() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("RinColumnWidth"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("RinColumnWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WGColumnOrders() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("WGColumnOrders"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("WGColumnOrders") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WGColumnVisibility() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("WGColumnVisibility"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("WGColumnVisibility") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WGColumnWidth() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("WGColumnWidth"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("WGColumnWidth") = value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserColumnOrders() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("UserColumnOrders"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("UserColumnOrders") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserColumnVisibility() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("UserColumnVisibility"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("UserColumnVisibility") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserColumnWidth() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("UserColumnWidth"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("UserColumnWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UserSort() As String
            Get
                Return CType(Me("UserSort"),String)
            End Get
            Set
                Me("UserSort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property UserSortOrder() As Integer
            Get
                Return CType(Me("UserSortOrder"),Integer)
            End Get
            Set
                Me("UserSortOrder") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.CalibrationRecall4.My.MySettings
            Get
                Return Global.CalibrationRecall4.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
