Namespace My

    ''' <summary>
    ''' The program's user-scoped settings, kept in user.config. Nothing saves them automatically:
    ''' SetRssSetting and the tickers' top-most menu call Save.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_nhk1() As Boolean
            Get
                Return CType(Me("show_nhk1"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_nhk1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_nhk2() As Boolean
            Get
                Return CType(Me("show_nhk2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_nhk2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_nhk3() As Boolean
            Get
                Return CType(Me("show_nhk3"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_nhk3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_nhk4() As Boolean
            Get
                Return CType(Me("show_nhk4"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_nhk4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_nhk5() As Boolean
            Get
                Return CType(Me("show_nhk5"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_nhk5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_nhk6() As Boolean
            Get
                Return CType(Me("show_nhk6"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_nhk6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_nhk7() As Boolean
            Get
                Return CType(Me("show_nhk7"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_nhk7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_nhk8() As Boolean
            Get
                Return CType(Me("show_nhk8"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_nhk8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_yahoo1() As Boolean
            Get
                Return CType(Me("show_yahoo1"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_yahoo1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_yahoo2() As Boolean
            Get
                Return CType(Me("show_yahoo2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_yahoo2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_yahoo3() As Boolean
            Get
                Return CType(Me("show_yahoo3"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_yahoo3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_yahoo4() As Boolean
            Get
                Return CType(Me("show_yahoo4"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_yahoo4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_yahoo5() As Boolean
            Get
                Return CType(Me("show_yahoo5"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_yahoo5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_yahoo6() As Boolean
            Get
                Return CType(Me("show_yahoo6"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_yahoo6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_yahoo7() As Boolean
            Get
                Return CType(Me("show_yahoo7"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_yahoo7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_yahoo8() As Boolean
            Get
                Return CType(Me("show_yahoo8"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_yahoo8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property show_yahoo9() As Boolean
            Get
                Return CType(Me("show_yahoo9"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("show_yahoo9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Lime")>
        Public Property color() As Global.System.Drawing.Color
            Get
                Return CType(Me("color"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property landscape() As Boolean
            Get
                Return CType(Me("landscape"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("landscape") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property topMost() As Boolean
            Get
                Return CType(Me("topMost"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("topMost") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property descDontShow() As Boolean
            Get
                Return CType(Me("descDontShow"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("descDontShow") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("10")>
        Public Property moveSpeed() As Decimal
            Get
                Return CType(Me("moveSpeed"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("moveSpeed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property firstStartUp() As Boolean
            Get
                Return CType(Me("firstStartUp"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("firstStartUp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("300")>
        Public Property formWidth_Yoko() As Integer
            Get
                Return CType(Me("formWidth_Yoko"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("formWidth_Yoko") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("300")>
        Public Property formHeight_Tate() As Integer
            Get
                Return CType(Me("formHeight_Tate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("formHeight_Tate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("-1, -1")>
        Public Property formLocation_Yoko() As Global.System.Drawing.Point
            Get
                Return CType(Me("formLocation_Yoko"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("formLocation_Yoko") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("-1, -1")>
        Public Property formLocation_Tate() As Global.System.Drawing.Point
            Get
                Return CType(Me("formLocation_Tate"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("formLocation_Tate") = value
            End Set
        End Property
    End Class

    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.LEDNews.My.MySettings
            Get
                Return Global.LEDNews.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
