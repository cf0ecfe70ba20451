Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ' Mono's Save writes the settings still at their defaults as empty values; giving each
        ' value back to itself makes Save write them all.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each v As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                v.PropertyValue = v.PropertyValue
            Next
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Player")> _
        Public Property PlayerName() As String
            Get
                Return CType(Me("PlayerName"), String)
            End Get
            Set(ByVal value As String)
                Me("PlayerName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Partner")> _
        Public Property PartnerName() As String
            Get
                Return CType(Me("PartnerName"), String)
            End Get
            Set(ByVal value As String)
                Me("PartnerName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("West")> _
        Public Property WestName() As String
            Get
                Return CType(Me("WestName"), String)
            End Get
            Set(ByVal value As String)
                Me("WestName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("East")> _
        Public Property EastName() As String
            Get
                Return CType(Me("EastName"), String)
            End Get
            Set(ByVal value As String)
                Me("EastName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("50")> _
        Public Property TargetScore() As Integer
            Get
                Return CType(Me("TargetScore"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TargetScore") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("300")> _
        Public Property Speed() As Integer
            Get
                Return CType(Me("Speed"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Speed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property NGWP() As Integer
            Get
                Return CType(Me("NGWP"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("NGWP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property NGWOpp() As Integer
            Get
                Return CType(Me("NGWOpp"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("NGWOpp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Registered() As Boolean
            Get
                Return CType(Me("Registered"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Registered") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Bid_Euchre.My.MySettings
            Get
                Return Global.Bid_Euchre.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
