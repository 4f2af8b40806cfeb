Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "既定値を自動保存する My.Settings 自動保存機能"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property COL() As Long
            Get
                Return CType(Me("COL"),Long)
            End Get
            Set
                Me("COL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property ROW() As Long
            Get
                Return CType(Me("ROW"),Long)
            End Get
            Set
                Me("ROW") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("800")>  _
        Public Property WBWIDTH() As Long
            Get
                Return CType(Me("WBWIDTH"),Long)
            End Get
            Set
                Me("WBWIDTH") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("768")>  _
        Public Property WBHEIGHT() As Long
            Get
                Return CType(Me("WBHEIGHT"),Long)
            End Get
            Set
                Me("WBHEIGHT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AUTORESIZE() As Boolean
            Get
                Return CType(Me("AUTORESIZE"),Boolean)
            End Get
            Set
                Me("AUTORESIZE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("400")>  _
        Public Property IMGWIDTH() As Long
            Get
                Return CType(Me("IMGWIDTH"),Long)
            End Get
            Set
                Me("IMGWIDTH") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("384")>  _
        Public Property IMGHEIGHT() As Long
            Get
                Return CType(Me("IMGHEIGHT"),Long)
            End Get
            Set
                Me("IMGHEIGHT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "  <string>http://www.sample-site.example</string>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "  <string>http://www.kantei.go.jp/</string>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "  <string>http://www.msn.co.jp</string>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "  <string>http://www.tocom.or.jp/jp/souba/gold/index.html</string>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "  <string>http://www.yahoo.co.jp/</string>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "  <string>http://www.tse.or.jp/market/REALIDX/def01.html</string>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "  <string>http://buy.livedoor.biz/</string>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "  <string>http://blog.example/sampleuser</string>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "  <string>http://www.nta.go.jp</string>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "  <string>http://yokoku.in/</string>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "  <string>http://www.keishicho.metro.tokyo.jp</string>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "  <string>http://www.sample-site.example/i/</string>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "</ArrayOfString>")>  _
        Public Property URLS() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("URLS"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("URLS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SAVECOMMON() As String
            Get
                Return CType(Me("SAVECOMMON"),String)
            End Get
            Set
                Me("SAVECOMMON") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property MINSAMPLING() As Long
            Get
                Return CType(Me("MINSAMPLING"),Long)
            End Get
            Set
                Me("MINSAMPLING") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PNG")>  _
        Public Property IMGFORMAT() As String
            Get
                Return CType(Me("IMGFORMAT"),String)
            End Get
            Set
                Me("IMGFORMAT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SAVEATTIME() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("SAVEATTIME"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("SAVEATTIME") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DIRS() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("DIRS"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("DIRS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DOCCOMMON() As String
            Get
                Return CType(Me("DOCCOMMON"),String)
            End Get
            Set
                Me("DOCCOMMON") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PCMOBILE() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("PCMOBILE"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("PCMOBILE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAPSIZEWIDTH() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("CAPSIZEWIDTH"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("CAPSIZEWIDTH") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAPSIZEHEIGHT() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("CAPSIZEHEIGHT"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("CAPSIZEHEIGHT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MAILUSE() As Boolean
            Get
                Return CType(Me("MAILUSE"),Boolean)
            End Get
            Set
                Me("MAILUSE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MAILSUBJECT() As String
            Get
                Return CType(Me("MAILSUBJECT"),String)
            End Get
            Set
                Me("MAILSUBJECT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MAILFROM() As String
            Get
                Return CType(Me("MAILFROM"),String)
            End Get
            Set
                Me("MAILFROM") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MAILTO() As String
            Get
                Return CType(Me("MAILTO"),String)
            End Get
            Set
                Me("MAILTO") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MAILCC() As String
            Get
                Return CType(Me("MAILCC"),String)
            End Get
            Set
                Me("MAILCC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MAILBCC() As String
            Get
                Return CType(Me("MAILBCC"),String)
            End Get
            Set
                Me("MAILBCC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MAILSMTP() As String
            Get
                Return CType(Me("MAILSMTP"),String)
            End Get
            Set
                Me("MAILSMTP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FTPUSE() As Boolean
            Get
                Return CType(Me("FTPUSE"),Boolean)
            End Get
            Set
                Me("FTPUSE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FTPUSER() As String
            Get
                Return CType(Me("FTPUSER"),String)
            End Get
            Set
                Me("FTPUSER") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FTPPW() As String
            Get
                Return CType(Me("FTPPW"),String)
            End Get
            Set
                Me("FTPPW") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FTPDIR() As String
            Get
                Return CType(Me("FTPDIR"),String)
            End Get
            Set
                Me("FTPDIR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FTPSERVER() As String
            Get
                Return CType(Me("FTPSERVER"),String)
            End Get
            Set
                Me("FTPSERVER") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IMGSAVE() As Boolean
            Get
                Return CType(Me("IMGSAVE"),Boolean)
            End Get
            Set
                Me("IMGSAVE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FTPPASV() As Boolean
            Get
                Return CType(Me("FTPPASV"),Boolean)
            End Get
            Set
                Me("FTPPASV") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NOIMAGEHEADER() As Boolean
            Get
                Return CType(Me("NOIMAGEHEADER"),Boolean)
            End Get
            Set
                Me("NOIMAGEHEADER") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property LAUNCHER_MODE() As Boolean
            Get
                Return CType(Me("LAUNCHER_MODE"),Boolean)
            End Get
            Set
                Me("LAUNCHER_MODE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FRAME_WIDTH() As Long
            Get
                Return CType(Me("FRAME_WIDTH"),Long)
            End Get
            Set
                Me("FRAME_WIDTH") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FRAME_HEIGHT() As Long
            Get
                Return CType(Me("FRAME_HEIGHT"),Long)
            End Get
            Set
                Me("FRAME_HEIGHT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NODISP_NOTE() As Boolean
            Get
                Return CType(Me("NODISP_NOTE"),Boolean)
            End Get
            Set
                Me("NODISP_NOTE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property FRAME_TOP() As Long
            Get
                Return CType(Me("FRAME_TOP"),Long)
            End Get
            Set
                Me("FRAME_TOP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property FRAME_LEFT() As Long
            Get
                Return CType(Me("FRAME_LEFT"),Long)
            End Get
            Set
                Me("FRAME_LEFT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SAMPLING() As Boolean
            Get
                Return CType(Me("SAMPLING"),Boolean)
            End Get
            Set
                Me("SAMPLING") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SAMPLING_KOKO() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("SAMPLING_KOKO"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("SAMPLING_KOKO") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MINSAMPLING_KOKO() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("MINSAMPLING_KOKO"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("MINSAMPLING_KOKO") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DISPBANNER() As Boolean
            Get
                Return CType(Me("DISPBANNER"),Boolean)
            End Get
            Set
                Me("DISPBANNER") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MAILUSER() As String
            Get
                Return CType(Me("MAILUSER"),String)
            End Get
            Set
                Me("MAILUSER") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MAILPASSWORD() As String
            Get
                Return CType(Me("MAILPASSWORD"),String)
            End Get
            Set
                Me("MAILPASSWORD") = value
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
        Friend ReadOnly Property Settings() As Global.VellaLix.My.MySettings
            Get
                Return Global.VellaLix.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
