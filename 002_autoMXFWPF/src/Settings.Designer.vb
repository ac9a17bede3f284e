Option Strict On
Option Explicit On

<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Friend NotInheritable Class Settings
    Inherits Global.System.Configuration.ApplicationSettingsBase
    
    Private Shared defaultInstance As Settings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New Settings()),Settings)
    
    Public Shared ReadOnly Property [Default]() As Settings
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property HelloWorld() As String
        Get
            Return CType(Me("HelloWorld"),String)
        End Get
        Set
            Me("HelloWorld") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property usePreProcessor() As Boolean
        Get
            Return CType(Me("usePreProcessor"),Boolean)
        End Get
        Set
            Me("usePreProcessor") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("XMLTVNZ")>  _
    Public Property ProviderString() As String
        Get
            Return CType(Me("ProviderString"),String)
        End Get
        Set
            Me("ProviderString") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property usePostProcessor() As Boolean
        Get
            Return CType(Me("usePostProcessor"),Boolean)
        End Get
        Set
            Me("usePostProcessor") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("c:\windows\ehome\LoadMXF.exe -i $OUTPUTFILE")>  _
    Public Property postProcessorCommand() As String
        Get
            Return CType(Me("postProcessorCommand"),String)
        End Get
        Set
            Me("postProcessorCommand") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("c:\Guide\xmlTVNZ.exe $INPUTFILE -days 7 -nooffset default_tv1 default_tv2 default_tv3 " & _ 
        "default_c4 default_tvnz6 default_tvnz7 default_tvnzsportextra default_maori")>  _
    Public Property preProcessorCommand() As String
        Get
            Return CType(Me("preProcessorCommand"),String)
        End Get
        Set
            Me("preProcessorCommand") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("c:\Guide\xmltvnz.xml")>  _
    Public Property inputXMLTVfile() As String
        Get
            Return CType(Me("inputXMLTVfile"),String)
        End Get
        Set
            Me("inputXMLTVfile") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("c:\Guide\Guide.MXF")>  _
    Public Property outputMXFfile() As String
        Get
            Return CType(Me("outputMXFfile"),String)
        End Get
        Set
            Me("outputMXFfile") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Channels.xml")>  _
    Public Property ChannelsXML() As String
        Get
            Return CType(Me("ChannelsXML"),String)
        End Get
        Set
            Me("ChannelsXML") = value
        End Set
    End Property
End Class

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Settings
            Get
                Return Global.Settings.Default
            End Get
        End Property
    End Module
End Namespace
