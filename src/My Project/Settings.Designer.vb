Namespace My

    ''' <summary>
    ''' The values fPreview keeps from the last run: its designer binds each to a control, and
    ''' fPreview_close saves them.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Unchecked")> _
        Public Property keepRanVar() As Global.System.Windows.Forms.CheckState
            Get
                Return CType(Me("keepRanVar"), Global.System.Windows.Forms.CheckState)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.CheckState)
                Me("keepRanVar") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Unchecked")> _
        Public Property keepAlignment() As Global.System.Windows.Forms.CheckState
            Get
                Return CType(Me("keepAlignment"), Global.System.Windows.Forms.CheckState)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.CheckState)
                Me("keepAlignment") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Unchecked")> _
        Public Property keepHints() As Global.System.Windows.Forms.CheckState
            Get
                Return CType(Me("keepHints"), Global.System.Windows.Forms.CheckState)
            End Get
            Set(ByVal value As Global.System.Windows.Forms.CheckState)
                Me("keepHints") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property keepX() As Global.System.Decimal
            Get
                Return CType(Me("keepX"), Global.System.Decimal)
            End Get
            Set(ByVal value As Global.System.Decimal)
                Me("keepX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property keepY() As Global.System.Decimal
            Get
                Return CType(Me("keepY"), Global.System.Decimal)
            End Get
            Set(ByVal value As Global.System.Decimal)
                Me("keepY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property keepConst() As Global.System.Decimal
            Get
                Return CType(Me("keepConst"), Global.System.Decimal)
            End Get
            Set(ByVal value As Global.System.Decimal)
                Me("keepConst") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property keepxCoeff() As Global.System.Decimal
            Get
                Return CType(Me("keepxCoeff"), Global.System.Decimal)
            End Get
            Set(ByVal value As Global.System.Decimal)
                Me("keepxCoeff") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property keepyCoeff() As Global.System.Decimal
            Get
                Return CType(Me("keepyCoeff"), Global.System.Decimal)
            End Get
            Set(ByVal value As Global.System.Decimal)
                Me("keepyCoeff") = value
            End Set
        End Property
    End Class

    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.systemOfEquations.My.MySettings
            Get
                Return Global.systemOfEquations.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
