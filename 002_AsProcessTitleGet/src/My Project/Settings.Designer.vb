Option Strict On
Option Explicit On

Namespace My

    'User-scoped settings; the defaults match App.config.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("300")>
        Public Property FormAction_Left() As Integer
            Get
                Return CType(Me("FormAction_Left"), Integer)
            End Get
            Set
                Me("FormAction_Left") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("300")>
        Public Property FormAction_Top() As Integer
            Get
                Return CType(Me("FormAction_Top"), Integer)
            End Get
            Set
                Me("FormAction_Top") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("550")>
        Public Property FormAction_Width() As Integer
            Get
                Return CType(Me("FormAction_Width"), Integer)
            End Get
            Set
                Me("FormAction_Width") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("345")>
        Public Property FormAction_Height() As Integer
            Get
                Return CType(Me("FormAction_Height"), Integer)
            End Get
            Set
                Me("FormAction_Height") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property FormAction_MaximizeBox() As Boolean
            Get
                Return CType(Me("FormAction_MaximizeBox"), Boolean)
            End Get
            Set
                Me("FormAction_MaximizeBox") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("300")>
        Public Property FormSetting_Left() As Integer
            Get
                Return CType(Me("FormSetting_Left"), Integer)
            End Get
            Set
                Me("FormSetting_Left") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("300")>
        Public Property FormSetting_Top() As Integer
            Get
                Return CType(Me("FormSetting_Top"), Integer)
            End Get
            Set
                Me("FormSetting_Top") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("450")>
        Public Property FormSetting_Width() As Integer
            Get
                Return CType(Me("FormSetting_Width"), Integer)
            End Get
            Set
                Me("FormSetting_Width") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("600")>
        Public Property FormSetting_Height() As Integer
            Get
                Return CType(Me("FormSetting_Height"), Integer)
            End Get
            Set
                Me("FormSetting_Height") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property FormSetting_MaximizeBox() As Boolean
            Get
                Return CType(Me("FormSetting_MaximizeBox"), Boolean)
            End Get
            Set
                Me("FormSetting_MaximizeBox") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Meeting")>
        Public Property ButtonTextA00() As String
            Get
                Return CType(Me("ButtonTextA00"), String)
            End Get
            Set
                Me("ButtonTextA00") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Mail")>
        Public Property ButtonTextA01() As String
            Get
                Return CType(Me("ButtonTextA01"), String)
            End Get
            Set
                Me("ButtonTextA01") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Coding")>
        Public Property ButtonTextA02() As String
            Get
                Return CType(Me("ButtonTextA02"), String)
            End Get
            Set
                Me("ButtonTextA02") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Break,20")>
        Public Property ButtonTextA03() As String
            Get
                Return CType(Me("ButtonTextA03"), String)
            End Get
            Set
                Me("ButtonTextA03") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA04() As String
            Get
                Return CType(Me("ButtonTextA04"), String)
            End Get
            Set
                Me("ButtonTextA04") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA05() As String
            Get
                Return CType(Me("ButtonTextA05"), String)
            End Get
            Set
                Me("ButtonTextA05") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA06() As String
            Get
                Return CType(Me("ButtonTextA06"), String)
            End Get
            Set
                Me("ButtonTextA06") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA07() As String
            Get
                Return CType(Me("ButtonTextA07"), String)
            End Get
            Set
                Me("ButtonTextA07") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA08() As String
            Get
                Return CType(Me("ButtonTextA08"), String)
            End Get
            Set
                Me("ButtonTextA08") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA09() As String
            Get
                Return CType(Me("ButtonTextA09"), String)
            End Get
            Set
                Me("ButtonTextA09") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA10() As String
            Get
                Return CType(Me("ButtonTextA10"), String)
            End Get
            Set
                Me("ButtonTextA10") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA11() As String
            Get
                Return CType(Me("ButtonTextA11"), String)
            End Get
            Set
                Me("ButtonTextA11") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA12() As String
            Get
                Return CType(Me("ButtonTextA12"), String)
            End Get
            Set
                Me("ButtonTextA12") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA13() As String
            Get
                Return CType(Me("ButtonTextA13"), String)
            End Get
            Set
                Me("ButtonTextA13") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA14() As String
            Get
                Return CType(Me("ButtonTextA14"), String)
            End Get
            Set
                Me("ButtonTextA14") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA15() As String
            Get
                Return CType(Me("ButtonTextA15"), String)
            End Get
            Set
                Me("ButtonTextA15") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA16() As String
            Get
                Return CType(Me("ButtonTextA16"), String)
            End Get
            Set
                Me("ButtonTextA16") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA17() As String
            Get
                Return CType(Me("ButtonTextA17"), String)
            End Get
            Set
                Me("ButtonTextA17") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA18() As String
            Get
                Return CType(Me("ButtonTextA18"), String)
            End Get
            Set
                Me("ButtonTextA18") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA19() As String
            Get
                Return CType(Me("ButtonTextA19"), String)
            End Get
            Set
                Me("ButtonTextA19") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA20() As String
            Get
                Return CType(Me("ButtonTextA20"), String)
            End Get
            Set
                Me("ButtonTextA20") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA21() As String
            Get
                Return CType(Me("ButtonTextA21"), String)
            End Get
            Set
                Me("ButtonTextA21") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA22() As String
            Get
                Return CType(Me("ButtonTextA22"), String)
            End Get
            Set
                Me("ButtonTextA22") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA23() As String
            Get
                Return CType(Me("ButtonTextA23"), String)
            End Get
            Set
                Me("ButtonTextA23") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA24() As String
            Get
                Return CType(Me("ButtonTextA24"), String)
            End Get
            Set
                Me("ButtonTextA24") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA25() As String
            Get
                Return CType(Me("ButtonTextA25"), String)
            End Get
            Set
                Me("ButtonTextA25") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA26() As String
            Get
                Return CType(Me("ButtonTextA26"), String)
            End Get
            Set
                Me("ButtonTextA26") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA27() As String
            Get
                Return CType(Me("ButtonTextA27"), String)
            End Get
            Set
                Me("ButtonTextA27") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA28() As String
            Get
                Return CType(Me("ButtonTextA28"), String)
            End Get
            Set
                Me("ButtonTextA28") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA29() As String
            Get
                Return CType(Me("ButtonTextA29"), String)
            End Get
            Set
                Me("ButtonTextA29") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA30() As String
            Get
                Return CType(Me("ButtonTextA30"), String)
            End Get
            Set
                Me("ButtonTextA30") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA31() As String
            Get
                Return CType(Me("ButtonTextA31"), String)
            End Get
            Set
                Me("ButtonTextA31") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA32() As String
            Get
                Return CType(Me("ButtonTextA32"), String)
            End Get
            Set
                Me("ButtonTextA32") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA33() As String
            Get
                Return CType(Me("ButtonTextA33"), String)
            End Get
            Set
                Me("ButtonTextA33") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA34() As String
            Get
                Return CType(Me("ButtonTextA34"), String)
            End Get
            Set
                Me("ButtonTextA34") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA35() As String
            Get
                Return CType(Me("ButtonTextA35"), String)
            End Get
            Set
                Me("ButtonTextA35") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA36() As String
            Get
                Return CType(Me("ButtonTextA36"), String)
            End Get
            Set
                Me("ButtonTextA36") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA37() As String
            Get
                Return CType(Me("ButtonTextA37"), String)
            End Get
            Set
                Me("ButtonTextA37") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA38() As String
            Get
                Return CType(Me("ButtonTextA38"), String)
            End Get
            Set
                Me("ButtonTextA38") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextA39() As String
            Get
                Return CType(Me("ButtonTextA39"), String)
            End Get
            Set
                Me("ButtonTextA39") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Reading")>
        Public Property ButtonTextB00() As String
            Get
                Return CType(Me("ButtonTextB00"), String)
            End Get
            Set
                Me("ButtonTextB00") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Study")>
        Public Property ButtonTextB01() As String
            Get
                Return CType(Me("ButtonTextB01"), String)
            End Get
            Set
                Me("ButtonTextB01") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB02() As String
            Get
                Return CType(Me("ButtonTextB02"), String)
            End Get
            Set
                Me("ButtonTextB02") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB03() As String
            Get
                Return CType(Me("ButtonTextB03"), String)
            End Get
            Set
                Me("ButtonTextB03") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB04() As String
            Get
                Return CType(Me("ButtonTextB04"), String)
            End Get
            Set
                Me("ButtonTextB04") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB05() As String
            Get
                Return CType(Me("ButtonTextB05"), String)
            End Get
            Set
                Me("ButtonTextB05") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB06() As String
            Get
                Return CType(Me("ButtonTextB06"), String)
            End Get
            Set
                Me("ButtonTextB06") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB07() As String
            Get
                Return CType(Me("ButtonTextB07"), String)
            End Get
            Set
                Me("ButtonTextB07") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB08() As String
            Get
                Return CType(Me("ButtonTextB08"), String)
            End Get
            Set
                Me("ButtonTextB08") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB09() As String
            Get
                Return CType(Me("ButtonTextB09"), String)
            End Get
            Set
                Me("ButtonTextB09") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB10() As String
            Get
                Return CType(Me("ButtonTextB10"), String)
            End Get
            Set
                Me("ButtonTextB10") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB11() As String
            Get
                Return CType(Me("ButtonTextB11"), String)
            End Get
            Set
                Me("ButtonTextB11") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB12() As String
            Get
                Return CType(Me("ButtonTextB12"), String)
            End Get
            Set
                Me("ButtonTextB12") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB13() As String
            Get
                Return CType(Me("ButtonTextB13"), String)
            End Get
            Set
                Me("ButtonTextB13") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB14() As String
            Get
                Return CType(Me("ButtonTextB14"), String)
            End Get
            Set
                Me("ButtonTextB14") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB15() As String
            Get
                Return CType(Me("ButtonTextB15"), String)
            End Get
            Set
                Me("ButtonTextB15") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB16() As String
            Get
                Return CType(Me("ButtonTextB16"), String)
            End Get
            Set
                Me("ButtonTextB16") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB17() As String
            Get
                Return CType(Me("ButtonTextB17"), String)
            End Get
            Set
                Me("ButtonTextB17") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB18() As String
            Get
                Return CType(Me("ButtonTextB18"), String)
            End Get
            Set
                Me("ButtonTextB18") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB19() As String
            Get
                Return CType(Me("ButtonTextB19"), String)
            End Get
            Set
                Me("ButtonTextB19") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB20() As String
            Get
                Return CType(Me("ButtonTextB20"), String)
            End Get
            Set
                Me("ButtonTextB20") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB21() As String
            Get
                Return CType(Me("ButtonTextB21"), String)
            End Get
            Set
                Me("ButtonTextB21") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB22() As String
            Get
                Return CType(Me("ButtonTextB22"), String)
            End Get
            Set
                Me("ButtonTextB22") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB23() As String
            Get
                Return CType(Me("ButtonTextB23"), String)
            End Get
            Set
                Me("ButtonTextB23") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB24() As String
            Get
                Return CType(Me("ButtonTextB24"), String)
            End Get
            Set
                Me("ButtonTextB24") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB25() As String
            Get
                Return CType(Me("ButtonTextB25"), String)
            End Get
            Set
                Me("ButtonTextB25") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB26() As String
            Get
                Return CType(Me("ButtonTextB26"), String)
            End Get
            Set
                Me("ButtonTextB26") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB27() As String
            Get
                Return CType(Me("ButtonTextB27"), String)
            End Get
            Set
                Me("ButtonTextB27") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB28() As String
            Get
                Return CType(Me("ButtonTextB28"), String)
            End Get
            Set
                Me("ButtonTextB28") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB29() As String
            Get
                Return CType(Me("ButtonTextB29"), String)
            End Get
            Set
                Me("ButtonTextB29") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB30() As String
            Get
                Return CType(Me("ButtonTextB30"), String)
            End Get
            Set
                Me("ButtonTextB30") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB31() As String
            Get
                Return CType(Me("ButtonTextB31"), String)
            End Get
            Set
                Me("ButtonTextB31") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB32() As String
            Get
                Return CType(Me("ButtonTextB32"), String)
            End Get
            Set
                Me("ButtonTextB32") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB33() As String
            Get
                Return CType(Me("ButtonTextB33"), String)
            End Get
            Set
                Me("ButtonTextB33") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB34() As String
            Get
                Return CType(Me("ButtonTextB34"), String)
            End Get
            Set
                Me("ButtonTextB34") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB35() As String
            Get
                Return CType(Me("ButtonTextB35"), String)
            End Get
            Set
                Me("ButtonTextB35") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB36() As String
            Get
                Return CType(Me("ButtonTextB36"), String)
            End Get
            Set
                Me("ButtonTextB36") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB37() As String
            Get
                Return CType(Me("ButtonTextB37"), String)
            End Get
            Set
                Me("ButtonTextB37") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB38() As String
            Get
                Return CType(Me("ButtonTextB38"), String)
            End Get
            Set
                Me("ButtonTextB38") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextB39() As String
            Get
                Return CType(Me("ButtonTextB39"), String)
            End Get
            Set
                Me("ButtonTextB39") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC00() As String
            Get
                Return CType(Me("ButtonTextC00"), String)
            End Get
            Set
                Me("ButtonTextC00") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC01() As String
            Get
                Return CType(Me("ButtonTextC01"), String)
            End Get
            Set
                Me("ButtonTextC01") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC02() As String
            Get
                Return CType(Me("ButtonTextC02"), String)
            End Get
            Set
                Me("ButtonTextC02") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC03() As String
            Get
                Return CType(Me("ButtonTextC03"), String)
            End Get
            Set
                Me("ButtonTextC03") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC04() As String
            Get
                Return CType(Me("ButtonTextC04"), String)
            End Get
            Set
                Me("ButtonTextC04") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC05() As String
            Get
                Return CType(Me("ButtonTextC05"), String)
            End Get
            Set
                Me("ButtonTextC05") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC06() As String
            Get
                Return CType(Me("ButtonTextC06"), String)
            End Get
            Set
                Me("ButtonTextC06") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC07() As String
            Get
                Return CType(Me("ButtonTextC07"), String)
            End Get
            Set
                Me("ButtonTextC07") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC08() As String
            Get
                Return CType(Me("ButtonTextC08"), String)
            End Get
            Set
                Me("ButtonTextC08") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC09() As String
            Get
                Return CType(Me("ButtonTextC09"), String)
            End Get
            Set
                Me("ButtonTextC09") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC10() As String
            Get
                Return CType(Me("ButtonTextC10"), String)
            End Get
            Set
                Me("ButtonTextC10") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC11() As String
            Get
                Return CType(Me("ButtonTextC11"), String)
            End Get
            Set
                Me("ButtonTextC11") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC12() As String
            Get
                Return CType(Me("ButtonTextC12"), String)
            End Get
            Set
                Me("ButtonTextC12") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC13() As String
            Get
                Return CType(Me("ButtonTextC13"), String)
            End Get
            Set
                Me("ButtonTextC13") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC14() As String
            Get
                Return CType(Me("ButtonTextC14"), String)
            End Get
            Set
                Me("ButtonTextC14") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC15() As String
            Get
                Return CType(Me("ButtonTextC15"), String)
            End Get
            Set
                Me("ButtonTextC15") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC16() As String
            Get
                Return CType(Me("ButtonTextC16"), String)
            End Get
            Set
                Me("ButtonTextC16") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC17() As String
            Get
                Return CType(Me("ButtonTextC17"), String)
            End Get
            Set
                Me("ButtonTextC17") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC18() As String
            Get
                Return CType(Me("ButtonTextC18"), String)
            End Get
            Set
                Me("ButtonTextC18") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC19() As String
            Get
                Return CType(Me("ButtonTextC19"), String)
            End Get
            Set
                Me("ButtonTextC19") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC20() As String
            Get
                Return CType(Me("ButtonTextC20"), String)
            End Get
            Set
                Me("ButtonTextC20") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC21() As String
            Get
                Return CType(Me("ButtonTextC21"), String)
            End Get
            Set
                Me("ButtonTextC21") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC22() As String
            Get
                Return CType(Me("ButtonTextC22"), String)
            End Get
            Set
                Me("ButtonTextC22") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC23() As String
            Get
                Return CType(Me("ButtonTextC23"), String)
            End Get
            Set
                Me("ButtonTextC23") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC24() As String
            Get
                Return CType(Me("ButtonTextC24"), String)
            End Get
            Set
                Me("ButtonTextC24") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC25() As String
            Get
                Return CType(Me("ButtonTextC25"), String)
            End Get
            Set
                Me("ButtonTextC25") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC26() As String
            Get
                Return CType(Me("ButtonTextC26"), String)
            End Get
            Set
                Me("ButtonTextC26") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC27() As String
            Get
                Return CType(Me("ButtonTextC27"), String)
            End Get
            Set
                Me("ButtonTextC27") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC28() As String
            Get
                Return CType(Me("ButtonTextC28"), String)
            End Get
            Set
                Me("ButtonTextC28") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC29() As String
            Get
                Return CType(Me("ButtonTextC29"), String)
            End Get
            Set
                Me("ButtonTextC29") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC30() As String
            Get
                Return CType(Me("ButtonTextC30"), String)
            End Get
            Set
                Me("ButtonTextC30") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC31() As String
            Get
                Return CType(Me("ButtonTextC31"), String)
            End Get
            Set
                Me("ButtonTextC31") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC32() As String
            Get
                Return CType(Me("ButtonTextC32"), String)
            End Get
            Set
                Me("ButtonTextC32") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC33() As String
            Get
                Return CType(Me("ButtonTextC33"), String)
            End Get
            Set
                Me("ButtonTextC33") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC34() As String
            Get
                Return CType(Me("ButtonTextC34"), String)
            End Get
            Set
                Me("ButtonTextC34") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC35() As String
            Get
                Return CType(Me("ButtonTextC35"), String)
            End Get
            Set
                Me("ButtonTextC35") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC36() As String
            Get
                Return CType(Me("ButtonTextC36"), String)
            End Get
            Set
                Me("ButtonTextC36") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC37() As String
            Get
                Return CType(Me("ButtonTextC37"), String)
            End Get
            Set
                Me("ButtonTextC37") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC38() As String
            Get
                Return CType(Me("ButtonTextC38"), String)
            End Get
            Set
                Me("ButtonTextC38") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextC39() As String
            Get
                Return CType(Me("ButtonTextC39"), String)
            End Get
            Set
                Me("ButtonTextC39") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD00() As String
            Get
                Return CType(Me("ButtonTextD00"), String)
            End Get
            Set
                Me("ButtonTextD00") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD01() As String
            Get
                Return CType(Me("ButtonTextD01"), String)
            End Get
            Set
                Me("ButtonTextD01") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD02() As String
            Get
                Return CType(Me("ButtonTextD02"), String)
            End Get
            Set
                Me("ButtonTextD02") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD03() As String
            Get
                Return CType(Me("ButtonTextD03"), String)
            End Get
            Set
                Me("ButtonTextD03") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD04() As String
            Get
                Return CType(Me("ButtonTextD04"), String)
            End Get
            Set
                Me("ButtonTextD04") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD05() As String
            Get
                Return CType(Me("ButtonTextD05"), String)
            End Get
            Set
                Me("ButtonTextD05") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD06() As String
            Get
                Return CType(Me("ButtonTextD06"), String)
            End Get
            Set
                Me("ButtonTextD06") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD07() As String
            Get
                Return CType(Me("ButtonTextD07"), String)
            End Get
            Set
                Me("ButtonTextD07") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD08() As String
            Get
                Return CType(Me("ButtonTextD08"), String)
            End Get
            Set
                Me("ButtonTextD08") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD09() As String
            Get
                Return CType(Me("ButtonTextD09"), String)
            End Get
            Set
                Me("ButtonTextD09") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD10() As String
            Get
                Return CType(Me("ButtonTextD10"), String)
            End Get
            Set
                Me("ButtonTextD10") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD11() As String
            Get
                Return CType(Me("ButtonTextD11"), String)
            End Get
            Set
                Me("ButtonTextD11") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD12() As String
            Get
                Return CType(Me("ButtonTextD12"), String)
            End Get
            Set
                Me("ButtonTextD12") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD13() As String
            Get
                Return CType(Me("ButtonTextD13"), String)
            End Get
            Set
                Me("ButtonTextD13") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD14() As String
            Get
                Return CType(Me("ButtonTextD14"), String)
            End Get
            Set
                Me("ButtonTextD14") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD15() As String
            Get
                Return CType(Me("ButtonTextD15"), String)
            End Get
            Set
                Me("ButtonTextD15") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD16() As String
            Get
                Return CType(Me("ButtonTextD16"), String)
            End Get
            Set
                Me("ButtonTextD16") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD17() As String
            Get
                Return CType(Me("ButtonTextD17"), String)
            End Get
            Set
                Me("ButtonTextD17") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD18() As String
            Get
                Return CType(Me("ButtonTextD18"), String)
            End Get
            Set
                Me("ButtonTextD18") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD19() As String
            Get
                Return CType(Me("ButtonTextD19"), String)
            End Get
            Set
                Me("ButtonTextD19") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD20() As String
            Get
                Return CType(Me("ButtonTextD20"), String)
            End Get
            Set
                Me("ButtonTextD20") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD21() As String
            Get
                Return CType(Me("ButtonTextD21"), String)
            End Get
            Set
                Me("ButtonTextD21") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD22() As String
            Get
                Return CType(Me("ButtonTextD22"), String)
            End Get
            Set
                Me("ButtonTextD22") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD23() As String
            Get
                Return CType(Me("ButtonTextD23"), String)
            End Get
            Set
                Me("ButtonTextD23") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD24() As String
            Get
                Return CType(Me("ButtonTextD24"), String)
            End Get
            Set
                Me("ButtonTextD24") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD25() As String
            Get
                Return CType(Me("ButtonTextD25"), String)
            End Get
            Set
                Me("ButtonTextD25") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD26() As String
            Get
                Return CType(Me("ButtonTextD26"), String)
            End Get
            Set
                Me("ButtonTextD26") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD27() As String
            Get
                Return CType(Me("ButtonTextD27"), String)
            End Get
            Set
                Me("ButtonTextD27") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD28() As String
            Get
                Return CType(Me("ButtonTextD28"), String)
            End Get
            Set
                Me("ButtonTextD28") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD29() As String
            Get
                Return CType(Me("ButtonTextD29"), String)
            End Get
            Set
                Me("ButtonTextD29") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD30() As String
            Get
                Return CType(Me("ButtonTextD30"), String)
            End Get
            Set
                Me("ButtonTextD30") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD31() As String
            Get
                Return CType(Me("ButtonTextD31"), String)
            End Get
            Set
                Me("ButtonTextD31") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD32() As String
            Get
                Return CType(Me("ButtonTextD32"), String)
            End Get
            Set
                Me("ButtonTextD32") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD33() As String
            Get
                Return CType(Me("ButtonTextD33"), String)
            End Get
            Set
                Me("ButtonTextD33") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD34() As String
            Get
                Return CType(Me("ButtonTextD34"), String)
            End Get
            Set
                Me("ButtonTextD34") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD35() As String
            Get
                Return CType(Me("ButtonTextD35"), String)
            End Get
            Set
                Me("ButtonTextD35") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD36() As String
            Get
                Return CType(Me("ButtonTextD36"), String)
            End Get
            Set
                Me("ButtonTextD36") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD37() As String
            Get
                Return CType(Me("ButtonTextD37"), String)
            End Get
            Set
                Me("ButtonTextD37") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD38() As String
            Get
                Return CType(Me("ButtonTextD38"), String)
            End Get
            Set
                Me("ButtonTextD38") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ButtonTextD39() As String
            Get
                Return CType(Me("ButtonTextD39"), String)
            End Get
            Set
                Me("ButtonTextD39") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Bank A")>
        Public Property BankNameA() As String
            Get
                Return CType(Me("BankNameA"), String)
            End Get
            Set
                Me("BankNameA") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Bank B")>
        Public Property BankNameB() As String
            Get
                Return CType(Me("BankNameB"), String)
            End Get
            Set
                Me("BankNameB") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Bank C")>
        Public Property BankNameC() As String
            Get
                Return CType(Me("BankNameC"), String)
            End Get
            Set
                Me("BankNameC") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Bank D")>
        Public Property BankNameD() As String
            Get
                Return CType(Me("BankNameD"), String)
            End Get
            Set
                Me("BankNameD") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ActionNumber() As String
            Get
                Return CType(Me("ActionNumber"), String)
            End Get
            Set
                Me("ActionNumber") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Taskbar() As Boolean
            Get
                Return CType(Me("Taskbar"), Boolean)
            End Get
            Set
                Me("Taskbar") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("□")>
        Public Property LoggingPrifix() As String
            Get
                Return CType(Me("LoggingPrifix"), String)
            End Get
            Set
                Me("LoggingPrifix") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("■")>
        Public Property ActionPrifix() As String
            Get
                Return CType(Me("ActionPrifix"), String)
            End Get
            Set
                Me("ActionPrifix") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("%USERPROFILE%\AsProcessTitleGet\Logging")>
        Public Property LoggingPathName() As String
            Get
                Return CType(Me("LoggingPathName"), String)
            End Get
            Set
                Me("LoggingPathName") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property PcUsageRecordPathName() As String
            Get
                Return CType(Me("PcUsageRecordPathName"), String)
            End Get
            Set
                Me("PcUsageRecordPathName") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property PcUsageRecordFileName() As String
            Get
                Return CType(Me("PcUsageRecordFileName"), String)
            End Get
            Set
                Me("PcUsageRecordFileName") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ExitProgramPathName() As String
            Get
                Return CType(Me("ExitProgramPathName"), String)
            End Get
            Set
                Me("ExitProgramPathName") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ExitProgramFileName() As String
            Get
                Return CType(Me("ExitProgramFileName"), String)
            End Get
            Set
                Me("ExitProgramFileName") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property LineDetailFlag() As Boolean
            Get
                Return CType(Me("LineDetailFlag"), Boolean)
            End Get
            Set
                Me("LineDetailFlag") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property LogOutFlag() As Boolean
            Get
                Return CType(Me("LogOutFlag"), Boolean)
            End Get
            Set
                Me("LogOutFlag") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DebugOutFlag() As Boolean
            Get
                Return CType(Me("DebugOutFlag"), Boolean)
            End Get
            Set
                Me("DebugOutFlag") = Value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.AsProcessTitleGet.My.MySettings
            Get
                Return Global.AsProcessTitleGet.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
