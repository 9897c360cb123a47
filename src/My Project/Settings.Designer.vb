Option Strict On
Option Explicit On

Imports System.Configuration
Imports System.Drawing

Namespace My

    ''' <summary>
    ''' 設定2 の PropertyGrid で編集するフォームの表示設定（ユーザー スコープ）。
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property


        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 14.25pt")> _
        Public Property 名前TextBox() As Font
            Get
                Return CType(Me("名前TextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("名前TextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property カナTextBox() As Font
            Get
                Return CType(Me("カナTextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("カナTextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property 配偶者TextBox() As Font
            Get
                Return CType(Me("配偶者TextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("配偶者TextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property 子供1TextBox() As Font
            Get
                Return CType(Me("子供1TextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("子供1TextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property 子供2TextBox() As Font
            Get
                Return CType(Me("子供2TextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("子供2TextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property 子供3TextBox() As Font
            Get
                Return CType(Me("子供3TextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("子供3TextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property 郵便番号1TextBox() As Font
            Get
                Return CType(Me("郵便番号1TextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("郵便番号1TextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property 郵便番号2TextBox() As Font
            Get
                Return CType(Me("郵便番号2TextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("郵便番号2TextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property 都道府県ComboBox() As Font
            Get
                Return CType(Me("都道府県ComboBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("都道府県ComboBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property 市町村TextBox() As Font
            Get
                Return CType(Me("市町村TextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("市町村TextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property 電話番号TextBox() As Font
            Get
                Return CType(Me("電話番号TextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("電話番号TextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property 携帯番号TextBox() As Font
            Get
                Return CType(Me("携帯番号TextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("携帯番号TextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property FAXTextBox() As Font
            Get
                Return CType(Me("FAXTextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("FAXTextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property 備考TextBox() As Font
            Get
                Return CType(Me("備考TextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("備考TextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property PCメールTextBox() As Font
            Get
                Return CType(Me("PCメールTextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("PCメールTextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property URLTextBox() As Font
            Get
                Return CType(Me("URLTextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("URLTextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("MeiryoKe_UIGothic, 11.25pt")> _
        Public Property 携帯メールTextBox() As Font
            Get
                Return CType(Me("携帯メールTextBox"), Font)
            End Get
            Set(ByVal value As Font)
                Me("携帯メールTextBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property 名前Text() As Color
            Get
                Return CType(Me("名前Text"), Color)
            End Get
            Set(ByVal value As Color)
                Me("名前Text") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property カナText() As Color
            Get
                Return CType(Me("カナText"), Color)
            End Get
            Set(ByVal value As Color)
                Me("カナText") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property 配偶者Text() As Color
            Get
                Return CType(Me("配偶者Text"), Color)
            End Get
            Set(ByVal value As Color)
                Me("配偶者Text") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property 子供1Text() As Color
            Get
                Return CType(Me("子供1Text"), Color)
            End Get
            Set(ByVal value As Color)
                Me("子供1Text") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property 子供2Text() As Color
            Get
                Return CType(Me("子供2Text"), Color)
            End Get
            Set(ByVal value As Color)
                Me("子供2Text") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property 子供3Text() As Color
            Get
                Return CType(Me("子供3Text"), Color)
            End Get
            Set(ByVal value As Color)
                Me("子供3Text") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property 郵便番号1Text() As Color
            Get
                Return CType(Me("郵便番号1Text"), Color)
            End Get
            Set(ByVal value As Color)
                Me("郵便番号1Text") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property 郵便番号2Text() As Color
            Get
                Return CType(Me("郵便番号2Text"), Color)
            End Get
            Set(ByVal value As Color)
                Me("郵便番号2Text") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property 都道府県Text() As Color
            Get
                Return CType(Me("都道府県Text"), Color)
            End Get
            Set(ByVal value As Color)
                Me("都道府県Text") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property 市町村Text() As Color
            Get
                Return CType(Me("市町村Text"), Color)
            End Get
            Set(ByVal value As Color)
                Me("市町村Text") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property 電話番号Text() As Color
            Get
                Return CType(Me("電話番号Text"), Color)
            End Get
            Set(ByVal value As Color)
                Me("電話番号Text") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property 携帯番号Text() As Color
            Get
                Return CType(Me("携帯番号Text"), Color)
            End Get
            Set(ByVal value As Color)
                Me("携帯番号Text") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property FAXText() As Color
            Get
                Return CType(Me("FAXText"), Color)
            End Get
            Set(ByVal value As Color)
                Me("FAXText") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property 備考Text() As Color
            Get
                Return CType(Me("備考Text"), Color)
            End Get
            Set(ByVal value As Color)
                Me("備考Text") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property PCメールText() As Color
            Get
                Return CType(Me("PCメールText"), Color)
            End Get
            Set(ByVal value As Color)
                Me("PCメールText") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property URLText() As Color
            Get
                Return CType(Me("URLText"), Color)
            End Get
            Set(ByVal value As Color)
                Me("URLText") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property 携帯メールText() As Color
            Get
                Return CType(Me("携帯メールText"), Color)
            End Get
            Set(ByVal value As Color)
                Me("携帯メールText") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property 名前Box() As Color
            Get
                Return CType(Me("名前Box"), Color)
            End Get
            Set(ByVal value As Color)
                Me("名前Box") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property カナBox() As Color
            Get
                Return CType(Me("カナBox"), Color)
            End Get
            Set(ByVal value As Color)
                Me("カナBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property 配偶者Box() As Color
            Get
                Return CType(Me("配偶者Box"), Color)
            End Get
            Set(ByVal value As Color)
                Me("配偶者Box") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property 子供1Box() As Color
            Get
                Return CType(Me("子供1Box"), Color)
            End Get
            Set(ByVal value As Color)
                Me("子供1Box") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property 子供2Box() As Color
            Get
                Return CType(Me("子供2Box"), Color)
            End Get
            Set(ByVal value As Color)
                Me("子供2Box") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property 子供3Box() As Color
            Get
                Return CType(Me("子供3Box"), Color)
            End Get
            Set(ByVal value As Color)
                Me("子供3Box") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property 郵便番号1Box() As Color
            Get
                Return CType(Me("郵便番号1Box"), Color)
            End Get
            Set(ByVal value As Color)
                Me("郵便番号1Box") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property 郵便番号2Box() As Color
            Get
                Return CType(Me("郵便番号2Box"), Color)
            End Get
            Set(ByVal value As Color)
                Me("郵便番号2Box") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property 都道府県Box() As Color
            Get
                Return CType(Me("都道府県Box"), Color)
            End Get
            Set(ByVal value As Color)
                Me("都道府県Box") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property 市町村Box() As Color
            Get
                Return CType(Me("市町村Box"), Color)
            End Get
            Set(ByVal value As Color)
                Me("市町村Box") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property 電話番号Box() As Color
            Get
                Return CType(Me("電話番号Box"), Color)
            End Get
            Set(ByVal value As Color)
                Me("電話番号Box") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property 携帯番号Box() As Color
            Get
                Return CType(Me("携帯番号Box"), Color)
            End Get
            Set(ByVal value As Color)
                Me("携帯番号Box") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property FAX番号Box() As Color
            Get
                Return CType(Me("FAX番号Box"), Color)
            End Get
            Set(ByVal value As Color)
                Me("FAX番号Box") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property 備考Box() As Color
            Get
                Return CType(Me("備考Box"), Color)
            End Get
            Set(ByVal value As Color)
                Me("備考Box") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property PCメールBox() As Color
            Get
                Return CType(Me("PCメールBox"), Color)
            End Get
            Set(ByVal value As Color)
                Me("PCメールBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property HPアドレスBox() As Color
            Get
                Return CType(Me("HPアドレスBox"), Color)
            End Get
            Set(ByVal value As Color)
                Me("HPアドレスBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property 携帯メールBox() As Color
            Get
                Return CType(Me("携帯メールBox"), Color)
            End Get
            Set(ByVal value As Color)
                Me("携帯メールBox") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("WhiteSmoke")> _
        Public Property Form() As Color
            Get
                Return CType(Me("Form"), Color)
            End Get
            Set(ByVal value As Color)
                Me("Form") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Gainsboro")> _
        Public Property MenuBar() As Color
            Get
                Return CType(Me("MenuBar"), Color)
            End Get
            Set(ByVal value As Color)
                Me("MenuBar") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Black")> _
        Public Property MenuText() As Color
            Get
                Return CType(Me("MenuText"), Color)
            End Get
            Set(ByVal value As Color)
                Me("MenuText") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property Panel() As Color
            Get
                Return CType(Me("Panel"), Color)
            End Get
            Set(ByVal value As Color)
                Me("Panel") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("DimGray")> _
        Public Property LabelText() As Color
            Get
                Return CType(Me("LabelText"), Color)
            End Get
            Set(ByVal value As Color)
                Me("LabelText") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property リストボックス背景1() As Color
            Get
                Return CType(Me("リストボックス背景1"), Color)
            End Get
            Set(ByVal value As Color)
                Me("リストボックス背景1") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("White")> _
        Public Property 住所録ToolBar上部() As Color
            Get
                Return CType(Me("住所録ToolBar上部"), Color)
            End Get
            Set(ByVal value As Color)
                Me("住所録ToolBar上部") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("LightSteelBlue")> _
        Public Property 住所録ToolBar下部() As Color
            Get
                Return CType(Me("住所録ToolBar下部"), Color)
            End Get
            Set(ByVal value As Color)
                Me("住所録ToolBar下部") = value
            End Set
        End Property

        ''' <summary>
        ''' Mono の Save はこの実行で変えていない設定を空の値で書くので、どの設定も自分自身に書き直してから保存する。
        ''' </summary>
        Public Overrides Sub Save()
            For Each p As SettingsProperty In Me.Properties
                Me(p.Name) = Me(p.Name)
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace

Namespace My
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.住所録.My.MySettings
            Get
                Return Global.住所録.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
