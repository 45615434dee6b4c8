Option Strict On
Option Explicit On


Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ' Long.MaxValue means that no record has been set yet.
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9223372036854775807")>  _
        Public Property Record() As Long
            Get
                Return CType(Me("Record"), Long)
            End Get
            Set
                Me("Record") = value
            End Set
        End Property

        ' False runs the cycles one after another on a single thread.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public ReadOnly Property Use_Parallel() As Boolean
            Get
                Return CType(Me("Use_Parallel"), Boolean)
            End Get
        End Property

        ' The tips of the day: a text file, one tip a line.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8000/tips.txt")>  _
        Public ReadOnly Property TipsUrl() As String
            Get
                Return CType(Me("TipsUrl"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.MultiThreading_Test.My.MySettings
            Get
                Return Global.MultiThreading_Test.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
