Option Strict On
Option Explicit On

Imports System

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0")>  _
Friend Module MessageResources
    
    Private resourceMan As Global.System.Resources.ResourceManager
    
    Private resourceCulture As Global.System.Globalization.CultureInfo
    
    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("LinkBlizzard.Messages", GetType(MessageResources).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function
    
    '''<summary>
    '''  Returns the culture used for resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Function GetResourceCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function
    
    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Sub SetResourceCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub
    
    Friend ReadOnly Property ExitProgMsg() As String
        Get
            Return GetResourceManager().GetString("ExitProgMsg", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property CancelCaption() As String
        Get
            Return GetResourceManager().GetString("CancelCaption", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property RegNoFirstName() As String
        Get
            Return GetResourceManager().GetString("RegNoFirstName", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property RegNoLastName() As String
        Get
            Return GetResourceManager().GetString("RegNoLastName", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property RegNoEmail() As String
        Get
            Return GetResourceManager().GetString("RegNoEmail", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property NoPWMsg2() As String
        Get
            Return GetResourceManager().GetString("NoPWMsg2", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property InvalidEmailMsg() As String
        Get
            Return GetResourceManager().GetString("InvalidEmailMsg", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property ProfileError1() As String
        Get
            Return GetResourceManager().GetString("ProfileError1", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property EmailError1() As String
        Get
            Return GetResourceManager().GetString("EmailError1", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property EmailCancelledError() As String
        Get
            Return GetResourceManager().GetString("EmailCancelledError", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property ProfileNameError() As String
        Get
            Return GetResourceManager().GetString("ProfileNameError", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property TrialConfirmA() As String
        Get
            Return GetResourceManager().GetString("TrialConfirmA", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property ConfirmRegisterMsg() As String
        Get
            Return GetResourceManager().GetString("ConfirmRegisterMsg", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property CancelNewUserMsg() As String
        Get
            Return GetResourceManager().GetString("CancelNewUserMsg", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property ContactAdminMsg() As String
        Get
            Return GetResourceManager().GetString("ContactAdminMsg", resourceCulture)
        End Get
    End Property
    
    Friend ReadOnly Property EmailHelpInfoMsg() As String
        Get
            Return GetResourceManager().GetString("EmailHelpInfoMsg", resourceCulture)
        End Get
    End Property
End Module
