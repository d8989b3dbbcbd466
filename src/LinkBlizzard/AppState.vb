''' <summary>
''' Holds program-wide state in public fields that any code can read or write: product constants,
''' registry key paths, the session and login, the current category and dock mode, and references to
''' the main windows and database. Nothing here sets up an order. Each field keeps its default until
''' other code assigns it, so readers must allow for empty strings, Nothing references and zeroed
''' structures. ConnectionSettings reads the settings file's value again on each access instead of
''' caching it. The enums and structures define result codes and record shapes.
''' </summary>
Module AppState
    Public Session As SessionInfo
    Public Login As Credentials
#Region "Product"
    Public Const ProductName As String = "Link Blizzard"
    Public Const ProductVersion As String = "LinkBlizzard"
    Public Const Company As String = "LinkBlizzard"
    Public Const SubCompany As String = "LinkBlizzard"
    ''' <summary>Release date as MM/DD/YYYY; frmAbout reads it by position.</summary>
    Public Const Version As String = "03/15/2012"
    Public Const BuildNumber As String = "2.0.0"
    Public Const CopyrightPeriod As String = "2006-2012"
    Public Const VersionDesc As String = "v2"
    Public ReadOnly ButtonHoverBackColor As Color = Color.LightSteelBlue
    ''' <summary>
    ''' Filled when the module's fields are first initialized: the user name is the running
    ''' account's Windows user name, and the company starts empty.
    ''' </summary>
    Public g_pAppEnvironment As New AppEnvironment With {.RegisteredUserName = Environment.UserName, .RegisteredCompany = String.Empty}
    ''' <summary>The EULA, an RTF file shipped beside the program.</summary>
    Public ReadOnly fnEula As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EULA.rtf")
#End Region
#Region "Paths and keys"
    ''' <summary>Key paths in the current user's registry under which the windows keep their settings.</summary>
    Public Const SoftwareKey As String = "Software"
    Public Const UserAppPath As String = SoftwareKey & "\LinkBlizzardv2"
    ''' <summary>
    ''' The trailing backslash is added so a subkey name can be appended directly; the value is
    ''' "Software\LinkBlizzardv2\".
    ''' </summary>
    Public Const AppCommonSettingsDirectory As String = UserAppPath & "\"
    ''' <summary>The server connection parts, from the program's settings file.</summary>
    Public ReadOnly Property ConnectionSettings As Specialized.StringCollection
        Get
            Return SettingsAccessor.GetSettings().ConnectionSettings
        End Get
    End Property
#End Region
#Region "State"
    ''' <summary>The current category: Quick Add adds to it and the docked bar's menu names it.</summary>
    Public mstrCategory As String = String.Empty
    Public DefaultCategory As String = String.Empty
    Public DockHideMode As DockPosition = DockPosition.DockNone
    Public AutoShowWhenTaskbarClicked As Boolean
    Public HoverTriggered As Boolean
    Public SessionState As SessionDetails
    Public UserProfile As UserProfileDetails
    Public acg As String = String.Empty
    Public DefaultBrowsers As New List(Of Browsers.BrowserEntry)
    ''' <summary>
    ''' Each text ends with a space, so a name appended after it reads as a separate word.
    ''' </summary>
    Public Const strTextCategory As String = "Quick Add to "
    Public Const strTextSearch As String = "Show "
    Public Const strTextHideTaskbar As String = "Hide "
    ''' <summary>The loading window, kept alive after the start for status lines.</summary>
    Friend LoadingWindow As frmLoadingWindow
#End Region
#Region "Windows and database"
    ''' <summary>The main window with the category buttons.</summary>
    Public MainWindow As frmMain
    Public SearchLinksForm As frmSearchLinks
    Public Database As LinkDatabase
#End Region
#Region "Enums"
    Enum DockPosition
        DockNone
        DockLeft
        DockRight
        DockTop
        DockBottom
    End Enum
    ''' <summary>
    ''' Aliases share their target's value: Ok and TrialAndProfessionalHold are both 0, and NotFound
    ''' and NotInProfile are both 1, so a comparison cannot tell them apart. Offline continues from
    ''' the alias as 2.
    ''' </summary>
    Enum LoginResult
        Ok
        TrialAndProfessionalHold = Ok
        NotFound
        NotInProfile = NotFound
        Offline
        QueryFailed
        ServerError
        Cancelled
        ExpiredProbation
        ProfessionalForRental
        ProfessionalRental
    End Enum
    ''' <summary>
    ''' None is 0, so an unassigned InsertResult reads as None. Ok and Success_All_Data are 1, the
    ''' connection pair is 2, and the values then run up to ProfileNameExists at 8.
    ''' </summary>
    Enum InsertResult
        None
        Ok
        Success_All_Data = Ok
        CantConnectToServer
        NoNetworkAccess = CantConnectToServer
        NameKeyExists
        FullNameExists
        UnknownError
        StatusInsertFailed
        Cancelled
        ProfileNameExists
    End Enum
#End Region
#Region "Structs"
    ''' <summary>
    ''' These are structures, so assigning one copies its fields. A changed copy must be written
    ''' back to the module field, or the change is lost.
    ''' </summary>
    Structure Credentials
        Public UserName As String
        Public Password As String
    End Structure
    Structure SessionInfo
        Public Name As String
        Public Url As String
        Public Path As String
        Public CreatedAt As Date
        Public Note As String
        Public ExpiresAt As Date
        Public IsActive As Boolean
    End Structure
    Structure AppEnvironment
        Public RegisteredUserName As String
        Public RegisteredCompany As String
    End Structure
    Structure SessionDetails
        Public FirstName As String
        Public LastName As String
        Public EmailAddress As String
        Public ProfileName As String
        Public UserId As Long
        Public StatusDate As Date
        Public SocialMediaMode As Boolean
    End Structure
    Structure UserProfileDetails
        Public acs As Date
        Public act As String
        Public acu As String
        Public acv As String
        Public acw As String
        Public acx As String
        Public acy As String
    End Structure
#End Region
End Module
