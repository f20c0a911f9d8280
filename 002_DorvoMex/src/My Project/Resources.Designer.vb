Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("DorvoMex.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property abc() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("abc", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property account_details1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("account_details1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addroute() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addroute", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_circle_135_left() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_circle_135_left", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property banner1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("banner1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property banner_long() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("banner_long", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bbciplayer() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bbciplayer", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn_connect() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn_connect", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn_connecting() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn_connecting", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn_saveandclose() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn_saveandclose", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calendar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("calendar", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property connect() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("connect", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property connecting() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("connecting", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property connection_details() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("connection_details", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property disconnect() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("disconnect", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property download() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("download", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property error_bg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("error_bg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property error_ok() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("error_ok", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exit1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exit1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property external() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("external", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property footer_back() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("footer_back", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property footer_exit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("footer_exit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property footer_grey_exit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("footer_grey_exit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property footer_grey_log() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("footer_grey_log", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property footer_grey_settings() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("footer_grey_settings", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property footer_grey_support() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("footer_grey_support", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property footer_grey_test() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("footer_grey_test", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property footer_log() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("footer_log", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property footer_log1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("footer_log1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property footer_settings() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("footer_settings", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property footer_support1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("footer_support1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property footer_test() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("footer_test", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property form_bg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("form_bg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hulu() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hulu", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property internal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("internal", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property loading() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("loading", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property log_heading() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("log_heading", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property login_labels() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("login_labels", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property minimize() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("minimize", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property netflix() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("netflix", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pandora() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pandora", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property quicklaunch() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("quicklaunch", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property routeinfo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("routeinfo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property routes() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("routes", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Routes_description() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Routes_description", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Routes_title() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Routes_title", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property server() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("server", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Settings_title_account() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Settings_title_account", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Settings_title_notif() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Settings_title_notif", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Settings_title_server() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Settings_title_server", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Settings_title_settings() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Settings_title_settings", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property startup_bg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("startup_bg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property textbox_bg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("textbox_bg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property user() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("user", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vpnsec_notconnected() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("vpnsec_notconnected", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_banner() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_banner", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_bg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_bg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_cross() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_cross", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_step1_connect() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_step1_connect", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_step1_login() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_step1_login", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_step1_loginbtn() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_step1_loginbtn", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_step1_signup() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_step1_signup", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_step1_title() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_step1_title", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_step2_title() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_step2_title", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_step2_tryagain() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_step2_tryagain", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_step3_keypass() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_step3_keypass", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_step3_title() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_step3_title", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_step3_verify() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_step3_verify", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_step4_finish() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_step4_finish", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_step4_title() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_step4_title", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wizard_tick() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wizard_tick", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
