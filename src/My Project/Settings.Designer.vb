Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        ' Mono saves a setting that still holds its default as an empty value, which reads back as
        ' empty, False or 0. Marking every value changed makes Save write them all.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property NeutralToCloseLongForGainMS() As Double
            Get
                Return CType(Me("NeutralToCloseLongForGainMS"), Double)
            End Get
            Set(ByVal value As Double)
                Me("NeutralToCloseLongForGainMS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property VeryLowToCloseLongForLossMS() As Double
            Get
                Return CType(Me("VeryLowToCloseLongForLossMS"), Double)
            End Get
            Set(ByVal value As Double)
                Me("VeryLowToCloseLongForLossMS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property NeutralToCloseShortForGainMS() As Double
            Get
                Return CType(Me("NeutralToCloseShortForGainMS"), Double)
            End Get
            Set(ByVal value As Double)
                Me("NeutralToCloseShortForGainMS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property VeryHighToCloseShortForLossMS() As Double
            Get
                Return CType(Me("VeryHighToCloseShortForLossMS"), Double)
            End Get
            Set(ByVal value As Double)
                Me("VeryHighToCloseShortForLossMS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property DaysLockedMS() As Integer
            Get
                Return CType(Me("DaysLockedMS"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DaysLockedMS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property NameMS() As String
            Get
                Return CType(Me("NameMS"), String)
            End Get
            Set(ByVal value As String)
                Me("NameMS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ValueToSynchronizeBackTestStrMS() As String
            Get
                Return CType(Me("ValueToSynchronizeBackTestStrMS"), String)
            End Get
            Set(ByVal value As String)
                Me("ValueToSynchronizeBackTestStrMS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10000")> _
        Public Property ResetInitialCashStrMS() As String
            Get
                Return CType(Me("ResetInitialCashStrMS"), String)
            End Get
            Set(ByVal value As String)
                Me("ResetInitialCashStrMS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Numeric14ChrPWDstr() As String
            Get
                Return CType(Me("Numeric14ChrPWDstr"), String)
            End Get
            Set(ByVal value As String)
                Me("Numeric14ChrPWDstr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property CID14NumericStr() As String
            Get
                Return CType(Me("CID14NumericStr"), String)
            End Get
            Set(ByVal value As String)
                Me("CID14NumericStr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property NagOnBackTestMS() As Boolean
            Get
                Return CType(Me("NagOnBackTestMS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("NagOnBackTestMS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1993-11-17")> _
        Public Property DateToSynchronizeBackTestMS() As Date
            Get
                Return CType(Me("DateToSynchronizeBackTestMS"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateToSynchronizeBackTestMS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1993-11-17")> _
        Public Property ReportFromDateMS() As Date
            Get
                Return CType(Me("ReportFromDateMS"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ReportFromDateMS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1993-11-17")> _
        Public Property ReportToDateMS() As Date
            Get
                Return CType(Me("ReportToDateMS"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ReportToDateMS") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString), _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|/SOLROVIO.db")> _
        Public ReadOnly Property SOLROVIOConnectionString() As String
            Get
                Return CType(Me("SOLROVIOConnectionString"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.LongShortSignal.My.MySettings
            Get
                Return Global.LongShortSignal.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
