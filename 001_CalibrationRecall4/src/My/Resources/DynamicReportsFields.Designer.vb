Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class DynamicReportsFields

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CalibrationRecall4.DynamicReportsFields", GetType(DynamicReportsFields).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property _00_ar_IQ() As String
            Get
                Return ResourceManager.GetString("00_ar-IQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _00_de_DE() As String
            Get
                Return ResourceManager.GetString("00_de-DE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _00_en_US() As String
            Get
                Return ResourceManager.GetString("00_en-US", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _00_es_ES() As String
            Get
                Return ResourceManager.GetString("00_es-ES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _00_fr_FR() As String
            Get
                Return ResourceManager.GetString("00_fr-FR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _00_he_IL() As String
            Get
                Return ResourceManager.GetString("00_he-IL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _00_hi_IN() As String
            Get
                Return ResourceManager.GetString("00_hi-IN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _00_ja_JP() As String
            Get
                Return ResourceManager.GetString("00_ja-JP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _00_pt_BR() As String
            Get
                Return ResourceManager.GetString("00_pt-BR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _00_ru_RU() As String
            Get
                Return ResourceManager.GetString("00_ru-RU", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _00_zh_CN() As String
            Get
                Return ResourceManager.GetString("00_zh-CN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _01_ar_IQ() As String
            Get
                Return ResourceManager.GetString("01_ar-IQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _01_de_DE() As String
            Get
                Return ResourceManager.GetString("01_de-DE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _01_en_US() As String
            Get
                Return ResourceManager.GetString("01_en-US", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _01_es_ES() As String
            Get
                Return ResourceManager.GetString("01_es-ES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _01_fr_FR() As String
            Get
                Return ResourceManager.GetString("01_fr-FR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _01_he_IL() As String
            Get
                Return ResourceManager.GetString("01_he-IL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _01_hi_IN() As String
            Get
                Return ResourceManager.GetString("01_hi-IN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _01_ja_JP() As String
            Get
                Return ResourceManager.GetString("01_ja-JP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _01_pt_BR() As String
            Get
                Return ResourceManager.GetString("01_pt-BR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _01_ru_RU() As String
            Get
                Return ResourceManager.GetString("01_ru-RU", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _01_zh_CN() As String
            Get
                Return ResourceManager.GetString("01_zh-CN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Overdue_Report_ar_IQ() As String
            Get
                Return ResourceManager.GetString("Calibration_Overdue_Report_ar-IQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Overdue_Report_de_DE() As String
            Get
                Return ResourceManager.GetString("Calibration_Overdue_Report_de-DE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Overdue_Report_en_US() As String
            Get
                Return ResourceManager.GetString("Calibration_Overdue_Report_en-US", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Overdue_Report_es_ES() As String
            Get
                Return ResourceManager.GetString("Calibration_Overdue_Report_es-ES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Overdue_Report_fr_FR() As String
            Get
                Return ResourceManager.GetString("Calibration_Overdue_Report_fr-FR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Overdue_Report_he_IL() As String
            Get
                Return ResourceManager.GetString("Calibration_Overdue_Report_he-IL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Overdue_Report_hi_IN() As String
            Get
                Return ResourceManager.GetString("Calibration_Overdue_Report_hi-IN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Overdue_Report_ja_JP() As String
            Get
                Return ResourceManager.GetString("Calibration_Overdue_Report_ja-JP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Overdue_Report_pt_BR() As String
            Get
                Return ResourceManager.GetString("Calibration_Overdue_Report_pt-BR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Overdue_Report_ru_RU() As String
            Get
                Return ResourceManager.GetString("Calibration_Overdue_Report_ru-RU", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Overdue_Report_zh_CN() As String
            Get
                Return ResourceManager.GetString("Calibration_Overdue_Report_zh-CN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Schedule___Forecast_Report_ar_IQ() As String
            Get
                Return ResourceManager.GetString("Calibration_Schedule_&_Forecast_Report_ar-IQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Schedule___Forecast_Report_de_DE() As String
            Get
                Return ResourceManager.GetString("Calibration_Schedule_&_Forecast_Report_de-DE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Schedule___Forecast_Report_en_US() As String
            Get
                Return ResourceManager.GetString("Calibration_Schedule_&_Forecast_Report_en-US", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Schedule___Forecast_Report_es_ES() As String
            Get
                Return ResourceManager.GetString("Calibration_Schedule_&_Forecast_Report_es-ES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Schedule___Forecast_Report_fr_FR() As String
            Get
                Return ResourceManager.GetString("Calibration_Schedule_&_Forecast_Report_fr-FR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Schedule___Forecast_Report_he_IL() As String
            Get
                Return ResourceManager.GetString("Calibration_Schedule_&_Forecast_Report_he-IL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Schedule___Forecast_Report_hi_IN() As String
            Get
                Return ResourceManager.GetString("Calibration_Schedule_&_Forecast_Report_hi-IN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Schedule___Forecast_Report_ja_JP() As String
            Get
                Return ResourceManager.GetString("Calibration_Schedule_&_Forecast_Report_ja-JP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Schedule___Forecast_Report_pt_BR() As String
            Get
                Return ResourceManager.GetString("Calibration_Schedule_&_Forecast_Report_pt-BR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Schedule___Forecast_Report_ru_RU() As String
            Get
                Return ResourceManager.GetString("Calibration_Schedule_&_Forecast_Report_ru-RU", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calibration_Schedule___Forecast_Report_zh_CN() As String
            Get
                Return ResourceManager.GetString("Calibration_Schedule_&_Forecast_Report_zh-CN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Certificate_of_Calibration_Completed_ar_IQ() As String
            Get
                Return ResourceManager.GetString("Certificate_of_Calibration_Completed_ar-IQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Certificate_of_Calibration_Completed_de_DE() As String
            Get
                Return ResourceManager.GetString("Certificate_of_Calibration_Completed_de-DE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Certificate_of_Calibration_Completed_en_US() As String
            Get
                Return ResourceManager.GetString("Certificate_of_Calibration_Completed_en-US", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Certificate_of_Calibration_Completed_es_ES() As String
            Get
                Return ResourceManager.GetString("Certificate_of_Calibration_Completed_es-ES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Certificate_of_Calibration_Completed_fr_FR() As String
            Get
                Return ResourceManager.GetString("Certificate_of_Calibration_Completed_fr-FR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Certificate_of_Calibration_Completed_he_IL() As String
            Get
                Return ResourceManager.GetString("Certificate_of_Calibration_Completed_he-IL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Certificate_of_Calibration_Completed_hi_IN() As String
            Get
                Return ResourceManager.GetString("Certificate_of_Calibration_Completed_hi-IN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Certificate_of_Calibration_Completed_ja_JP() As String
            Get
                Return ResourceManager.GetString("Certificate_of_Calibration_Completed_ja-JP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Certificate_of_Calibration_Completed_pt_BR() As String
            Get
                Return ResourceManager.GetString("Certificate_of_Calibration_Completed_pt-BR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Certificate_of_Calibration_Completed_ru_RU() As String
            Get
                Return ResourceManager.GetString("Certificate_of_Calibration_Completed_ru-RU", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Certificate_of_Calibration_Completed_zh_CN() As String
            Get
                Return ResourceManager.GetString("Certificate_of_Calibration_Completed_zh-CN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Information_Report_ar_IQ() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Information_Report_ar-IQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Information_Report_de_DE() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Information_Report_de-DE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Information_Report_en_US() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Information_Report_en-US", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Information_Report_es_ES() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Information_Report_es-ES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Information_Report_fr_FR() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Information_Report_fr-FR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Information_Report_he_IL() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Information_Report_he-IL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Information_Report_hi_IN() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Information_Report_hi-IN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Information_Report_ja_JP() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Information_Report_ja-JP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Information_Report_pt_BR() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Information_Report_pt-BR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Information_Report_ru_RU() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Information_Report_ru-RU", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Information_Report_zh_CN() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Information_Report_zh-CN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Status_Report_ar_IQ() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Status_Report_ar-IQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Status_Report_de_DE() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Status_Report_de-DE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Status_Report_en_US() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Status_Report_en-US", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Status_Report_es_ES() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Status_Report_es-ES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Status_Report_fr_FR() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Status_Report_fr-FR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Status_Report_he_IL() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Status_Report_he-IL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Status_Report_hi_IN() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Status_Report_hi-IN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Status_Report_ja_JP() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Status_Report_ja-JP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Status_Report_pt_BR() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Status_Report_pt-BR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Status_Report_ru_RU() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Status_Report_ru-RU", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Instrument_Status_Report_zh_CN() As String
            Get
                Return ResourceManager.GetString("General_Instrument_Status_Report_zh-CN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Users_Information_Report_ar_IQ() As String
            Get
                Return ResourceManager.GetString("General_Users_Information_Report_ar-IQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Users_Information_Report_de_DE() As String
            Get
                Return ResourceManager.GetString("General_Users_Information_Report_de-DE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Users_Information_Report_en_US() As String
            Get
                Return ResourceManager.GetString("General_Users_Information_Report_en-US", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Users_Information_Report_es_ES() As String
            Get
                Return ResourceManager.GetString("General_Users_Information_Report_es-ES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Users_Information_Report_fr_FR() As String
            Get
                Return ResourceManager.GetString("General_Users_Information_Report_fr-FR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Users_Information_Report_he_IL() As String
            Get
                Return ResourceManager.GetString("General_Users_Information_Report_he-IL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Users_Information_Report_hi_IN() As String
            Get
                Return ResourceManager.GetString("General_Users_Information_Report_hi-IN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Users_Information_Report_ja_JP() As String
            Get
                Return ResourceManager.GetString("General_Users_Information_Report_ja-JP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Users_Information_Report_pt_BR() As String
            Get
                Return ResourceManager.GetString("General_Users_Information_Report_pt-BR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Users_Information_Report_ru_RU() As String
            Get
                Return ResourceManager.GetString("General_Users_Information_Report_ru-RU", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Users_Information_Report_zh_CN() As String
            Get
                Return ResourceManager.GetString("General_Users_Information_Report_zh-CN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Workgroup_Information_Report_ar_IQ() As String
            Get
                Return ResourceManager.GetString("General_Workgroup_Information_Report_ar-IQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Workgroup_Information_Report_de_DE() As String
            Get
                Return ResourceManager.GetString("General_Workgroup_Information_Report_de-DE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Workgroup_Information_Report_en_US() As String
            Get
                Return ResourceManager.GetString("General_Workgroup_Information_Report_en-US", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Workgroup_Information_Report_es_ES() As String
            Get
                Return ResourceManager.GetString("General_Workgroup_Information_Report_es-ES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Workgroup_Information_Report_fr_FR() As String
            Get
                Return ResourceManager.GetString("General_Workgroup_Information_Report_fr-FR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Workgroup_Information_Report_he_IL() As String
            Get
                Return ResourceManager.GetString("General_Workgroup_Information_Report_he-IL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Workgroup_Information_Report_hi_IN() As String
            Get
                Return ResourceManager.GetString("General_Workgroup_Information_Report_hi-IN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Workgroup_Information_Report_ja_JP() As String
            Get
                Return ResourceManager.GetString("General_Workgroup_Information_Report_ja-JP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Workgroup_Information_Report_pt_BR() As String
            Get
                Return ResourceManager.GetString("General_Workgroup_Information_Report_pt-BR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Workgroup_Information_Report_ru_RU() As String
            Get
                Return ResourceManager.GetString("General_Workgroup_Information_Report_ru-RU", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property General_Workgroup_Information_Report_zh_CN() As String
            Get
                Return ResourceManager.GetString("General_Workgroup_Information_Report_zh-CN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_History_Report_ar_IQ() As String
            Get
                Return ResourceManager.GetString("Instrument_History_Report_ar-IQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_History_Report_de_DE() As String
            Get
                Return ResourceManager.GetString("Instrument_History_Report_de-DE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_History_Report_en_US() As String
            Get
                Return ResourceManager.GetString("Instrument_History_Report_en-US", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_History_Report_es_ES() As String
            Get
                Return ResourceManager.GetString("Instrument_History_Report_es-ES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_History_Report_fr_FR() As String
            Get
                Return ResourceManager.GetString("Instrument_History_Report_fr-FR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_History_Report_he_IL() As String
            Get
                Return ResourceManager.GetString("Instrument_History_Report_he-IL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_History_Report_hi_IN() As String
            Get
                Return ResourceManager.GetString("Instrument_History_Report_hi-IN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_History_Report_ja_JP() As String
            Get
                Return ResourceManager.GetString("Instrument_History_Report_ja-JP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_History_Report_pt_BR() As String
            Get
                Return ResourceManager.GetString("Instrument_History_Report_pt-BR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_History_Report_ru_RU() As String
            Get
                Return ResourceManager.GetString("Instrument_History_Report_ru-RU", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_History_Report_zh_CN() As String
            Get
                Return ResourceManager.GetString("Instrument_History_Report_zh-CN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Notification_Report_ar_IQ() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Notification_Report_ar-IQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Notification_Report_de_DE() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Notification_Report_de-DE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Notification_Report_en_US() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Notification_Report_en-US", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Notification_Report_es_ES() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Notification_Report_es-ES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Notification_Report_fr_FR() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Notification_Report_fr-FR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Notification_Report_he_IL() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Notification_Report_he-IL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Notification_Report_hi_IN() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Notification_Report_hi-IN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Notification_Report_ja_JP() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Notification_Report_ja-JP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Notification_Report_pt_BR() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Notification_Report_pt-BR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Notification_Report_ru_RU() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Notification_Report_ru-RU", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Notification_Report_zh_CN() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Notification_Report_zh-CN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Status_Report_ar_IQ() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Status_Report_ar-IQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Status_Report_de_DE() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Status_Report_de-DE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Status_Report_en_US() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Status_Report_en-US", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Status_Report_es_ES() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Status_Report_es-ES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Status_Report_fr_FR() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Status_Report_fr-FR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Status_Report_he_IL() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Status_Report_he-IL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Status_Report_hi_IN() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Status_Report_hi-IN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Status_Report_ja_JP() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Status_Report_ja-JP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Status_Report_pt_BR() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Status_Report_pt-BR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Status_Report_ru_RU() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Status_Report_ru-RU", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instrument_Recall_Status_Report_zh_CN() As String
            Get
                Return ResourceManager.GetString("Instrument_Recall_Status_Report_zh-CN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_ar_IQ() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_ar-IQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_de_DE() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_de-DE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_en_US() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_en-US", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_es_ES() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_es-ES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_fr_FR() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_fr-FR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_he_IL() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_he-IL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_hi_IN() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_hi-IN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_ja_JP() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_ja-JP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_pt_BR() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_pt-BR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_ru_RU() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_ru-RU", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_Status_Report_ar_IQ() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_Status_Report_ar-IQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_Status_Report_de_DE() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_Status_Report_de-DE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_Status_Report_en_US() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_Status_Report_en-US", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_Status_Report_es_ES() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_Status_Report_es-ES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_Status_Report_fr_FR() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_Status_Report_fr-FR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_Status_Report_he_IL() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_Status_Report_he-IL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_Status_Report_hi_IN() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_Status_Report_hi-IN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_Status_Report_ja_JP() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_Status_Report_ja-JP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_Status_Report_pt_BR() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_Status_Report_pt-BR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_Status_Report_ru_RU() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_Status_Report_ru-RU", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_Status_Report_zh_CN() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_Status_Report_zh-CN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Risk_Instrument_Notification_zh_CN() As String
            Get
                Return ResourceManager.GetString("Risk_Instrument_Notification_zh-CN", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
