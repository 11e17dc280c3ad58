Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("648, 484")>  _
        Public Property frmParameterCopy_Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmParameterCopy_Size"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmParameterCopy_Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10, 10")>  _
        Public Property frmParameterCopy_Location() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmParameterCopy_Location"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmParameterCopy_Location") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Normal")>  _
        Public Property frmParameterCopy_WindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("frmParameterCopy_WindowState"),Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("frmParameterCopy_WindowState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property frmParameterCopy_SplitterDistance() As Integer
            Get
                Return CType(Me("frmParameterCopy_SplitterDistance"),Integer)
            End Get
            Set
                Me("frmParameterCopy_SplitterDistance") = value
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
        Friend ReadOnly Property Settings() As Global.Evrilor.LNS.My.MySettings
            Get
                Return Global.Evrilor.LNS.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
