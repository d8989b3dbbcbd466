Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>The parts of the server connection string; the program reads items 1, 4, 5, 7 and 8.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?><ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""><string /><string>Server=localhost;</string><string /><string /><string>User Id=linkblizzard;</string><string>Password=;</string><string /><string>Port=3306;</string><string>Database=linkblizzard;</string></ArrayOfString>")>  _
        Public ReadOnly Property ConnectionSettings() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("ConnectionSettings"),Global.System.Collections.Specialized.StringCollection)
            End Get
        End Property
    End Class
End Namespace
