Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Resources
Imports System.IO

''' <summary>
''' Add-in options and code templates, stored under HKEY_CURRENT_USER. They are loaded on
''' construction, and property changes persist only after SaveToRegistry.
''' </summary>
Friend Class clsAddInSettings

    ''' <summary>
    ''' Changing this path leaves every user's existing settings behind under the old key.
    ''' </summary>
    Const RegKeySettings As String = "Software\Solritec\MultiLang.Net"

    Private mHelpFileName As String
    ''' <summary>
    ''' The string fields from here to mCS2003MLRuntimeTemplate hold template text and license data.
    ''' LoadFromRegistry gives each a default when its registry value is absent, so after
    ''' construction none of them is Nothing unless a setter assigns Nothing.
    ''' </summary>
    Private mPdbTemplate As String
    Private mVBMlStringTemplate As String
    Private mVBLangSelectTemplate As String
    Private mCSMlStringTemplate As String
    Private mCSLangSelectTemplate As String
    Private mSD_VBMlStringTemplate As String
    Private mSD_VBLangSelectTemplate As String
    Private mSD_CSMlStringTemplate As String
    Private mSD_CSLangSelectTemplate As String
    Private mCPPMlStringTemplate_cpp As String
    Private mCPPMlStringTemplate_h As String
    Private mCPPLangSelectTemplate_cpp As String
    Private mCPPLangSelectTemplate_h As String
    Private mCPPLangSelectTemplate_resx As String
    Private mVB2002MLRuntimeTemplate As String
    Private mCS2002MLRuntimeTemplate As String
    Private mVB2003MLRuntimeTemplate As String
    Private mCS2003MLRuntimeTemplate As String
    ''' <summary>
    ''' License data is kept and saved as plain strings. Nothing in this class checks or interprets
    ''' them.
    ''' </summary>
    Private mLicenseKey As String
    Private mLicenseOwner As String
    ''' <summary>
    ''' The nine Boolean flags from here to mPropertiesDglForNewProjects are each saved as a DWORD.
    ''' When nothing is stored, the first four load as True and the other five as False.
    ''' </summary>
    Private mShowSelectDialog As Boolean
    Private mShowRescanDialog As Boolean
    Private mShowIdsInControlsTab As Boolean
    Private mShowCheckBoxesInControlsTab As Boolean
    Private mShowDetailedProgress As Boolean
    Private mShowDebugMessages As Boolean
    Private mFlatPropertiesList As Boolean
    Private mLeaveDesignerWindowsOpen As Boolean
    Private mPropertiesDglForNewProjects As Boolean

    ''' <summary>
    ''' Set on every load, either from the stored name or from the thread's current UI culture.
    ''' SaveToRegistry reads its Name, so it must not be Nothing when saving.
    ''' </summary>
    Private mUiCulture As CultureInfo
    ''' <summary>
    ''' Loaded from a stored integer and defaults to ShowDialog. It is separate from mUiCulture,
    ''' which is saved and loaded whatever the mode is.
    ''' </summary>
    Private mUiLanguageMode As enumStartupMode

    ''' <summary>
    ''' Each new instance reads the registry now, so it does not see unsaved changes held by another
    ''' instance.
    ''' </summary>
    Public Sub New()
        ' If the stored UiLanguage name is not a recognised culture, the exception from
        ' LoadFromRegistry passes out of the constructor and no instance is returned.
        Me.LoadFromRegistry()
    End Sub

    ''' <summary>
    ''' Setters here and below only assign the field. No value is checked, and nothing reaches the
    ''' registry until SaveToRegistry runs.
    ''' </summary>
    Public Property LicenseOwner() As String
        Get
            Return mLicenseOwner
        End Get
        Set(ByVal Value As String)
            mLicenseOwner = Value
        End Set
    End Property
    Public Property LicenseKey() As String
        Get
            Return mLicenseKey
        End Get
        Set(ByVal Value As String)
            mLicenseKey = Value
        End Set
    End Property
    Public Property HelpFileName() As String
        Get
            Return mHelpFileName
        End Get
        Set(ByVal Value As String)
            mHelpFileName = Value
        End Set
    End Property
    Public Property PdbTemplate() As String
        Get
            ' mPDBTemplate and mPdbTemplate are the same field, because Visual Basic identifiers
            ' ignore case.
            Return mPDBTemplate
        End Get
        Set(ByVal Value As String)
            mPDBTemplate = Value
        End Set
    End Property
    Public Property VBMlStringTemplate() As String
        Get
            Return mVBMlStringTemplate
        End Get
        Set(ByVal Value As String)
            mVBMlStringTemplate = Value
        End Set
    End Property
    Public Property VBLangSelectTemplate() As String
        Get
            Return mVBLangSelectTemplate
        End Get
        Set(ByVal Value As String)
            mVBLangSelectTemplate = Value
        End Set
    End Property
    Public Property CSMlStringTemplate() As String
        Get
            Return mCSMlStringTemplate
        End Get
        Set(ByVal Value As String)
            mCSMlStringTemplate = Value
        End Set
    End Property
    Public Property CSLangSelectTemplate() As String
        Get
            Return mCSLangSelectTemplate
        End Get
        Set(ByVal Value As String)
            mCSLangSelectTemplate = Value
        End Set
    End Property
    ''' <summary>
    ''' The C++ templates are split into separate strings by suffix (_cpp, _h and, for the language
    ''' selector, _resx), and each is saved under its own value name.
    ''' </summary>
    Public Property CPPMlStringTemplate_cpp() As String
        Get
            Return mCPPMlStringTemplate_cpp
        End Get
        Set(ByVal Value As String)
            mCPPMlStringTemplate_cpp = Value
        End Set
    End Property
    Public Property CPPMlStringTemplate_h() As String
        Get
            Return mCPPMlStringTemplate_h
        End Get
        Set(ByVal Value As String)
            mCPPMlStringTemplate_h = Value
        End Set
    End Property
    Public Property CPPLangSelectTemplate_cpp() As String
        Get
            Return mCPPLangSelectTemplate_cpp
        End Get
        Set(ByVal Value As String)
            mCPPLangSelectTemplate_cpp = Value
        End Set
    End Property
    Public Property CPPLangSelectTemplate_h() As String
        Get
            Return mCPPLangSelectTemplate_h
        End Get
        Set(ByVal Value As String)
            mCPPLangSelectTemplate_h = Value
        End Set
    End Property
    Public Property CPPLangSelectTemplate_resx() As String
        Get
            Return mCPPLangSelectTemplate_resx
        End Get
        Set(ByVal Value As String)
            mCPPLangSelectTemplate_resx = Value
        End Set
    End Property


    ''' <summary>
    ''' The SD_ properties are saved with the language prefix first. For example,
    ''' SD_CSLangSelectTemplate is written to "CS_SD_LangSelectTemplate".
    ''' </summary>
    Public Property SD_VBMlStringTemplate() As String
        Get
            Return mSD_VBMlStringTemplate
        End Get
        Set(ByVal Value As String)
            mSD_VBMlStringTemplate = Value
        End Set
    End Property
    Public Property SD_VBLangSelectTemplate() As String
        Get
            Return mSD_VBLangSelectTemplate
        End Get
        Set(ByVal Value As String)
            mSD_VBLangSelectTemplate = Value
        End Set
    End Property
    Public Property SD_CSMlStringTemplate() As String
        Get
            Return mSD_CSMlStringTemplate
        End Get
        Set(ByVal Value As String)
            mSD_CSMlStringTemplate = Value
        End Set
    End Property
    Public Property SD_CSLangSelectTemplate() As String
        Get
            Return mSD_CSLangSelectTemplate
        End Get
        Set(ByVal Value As String)
            mSD_CSLangSelectTemplate = Value
        End Set
    End Property
    Public Property ShowSelectDialog() As Boolean
        Get
            Return mShowSelectDialog
        End Get
        Set(ByVal Value As Boolean)
            mShowSelectDialog = Value
        End Set
    End Property
    Public Property ShowRescanDialog() As Boolean
        Get
            Return mShowRescanDialog
        End Get
        Set(ByVal Value As Boolean)
            mShowRescanDialog = Value
        End Set
    End Property
    Public Property ShowIdsInControlsTab() As Boolean
        Get
            Return mShowIdsInControlsTab
        End Get
        Set(ByVal Value As Boolean)
            mShowIdsInControlsTab = Value
        End Set
    End Property
    Public Property ShowCheckBoxesInControlsTab() As Boolean
        Get
            Return mShowCheckBoxesInControlsTab
        End Get
        Set(ByVal Value As Boolean)
            mShowCheckBoxesInControlsTab = Value
        End Set
    End Property
    Public Property ShowDetailedProgress() As Boolean
        Get
            Return mShowDetailedProgress
        End Get
        Set(ByVal Value As Boolean)
            mShowDetailedProgress = Value
        End Set
    End Property
    Public Property ShowDebugMessages() As Boolean
        Get
            Return mShowDebugMessages
        End Get
        Set(ByVal Value As Boolean)
            mShowDebugMessages = Value
        End Set
    End Property

    Public Property FlatPropertiesList() As Boolean
        Get
            Return mFlatPropertiesList
        End Get
        Set(ByVal Value As Boolean)
            mFlatPropertiesList = Value
        End Set
    End Property

    Public Property LeaveDesignerWindowsOpen() As Boolean
        Get
            Return mLeaveDesignerWindowsOpen
        End Get
        Set(ByVal Value As Boolean)
            mLeaveDesignerWindowsOpen = Value
        End Set
    End Property

    Public Property PropertiesDglForNewProjects() As Boolean
        Get
            Return mPropertiesDglForNewProjects
        End Get
        Set(ByVal Value As Boolean)
            mPropertiesDglForNewProjects = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning Nothing here makes the next SaveToRegistry fail when it reads the culture's Name.
    ''' </summary>
    Public Property UiCulture() As CultureInfo
        Get
            Return mUiCulture
        End Get
        Set(ByVal Value As CultureInfo)
            mUiCulture = Value
        End Set
    End Property
    ''' <summary>
    ''' Saved as CInt of the value. A mode cast from an integer outside 0 to 2 is saved and reloaded
    ''' as that same integer.
    ''' </summary>
    Public Property UiLanguageMode() As enumStartupMode
        Get
            Return mUiLanguageMode
        End Get
        Set(ByVal Value As enumStartupMode)
            mUiLanguageMode = Value
        End Set
    End Property
    ''' <summary>
    ''' Saved as its integer value (UseDefaultCulture 0, UseSavedCulture 1, ShowDialog 2).
    ''' Reordering the members changes the meaning of stored settings.
    ''' </summary>
    Public Enum enumStartupMode
        UseDefaultCulture
        UseSavedCulture
        ShowDialog
    End Enum

    ''' <summary>
    ''' The runtime templates are kept per language and per 2002 or 2003 variant. Each is stored
    ''' under a name with the language and number first, such as "VB_2002_MLRuntimeTemplate".
    ''' </summary>
    Public Property VB2002MLRuntimeTemplate() As String
        Get
            Return mVB2002MLRuntimeTemplate
        End Get
        Set(ByVal Value As String)
            mVB2002MLRuntimeTemplate = Value
        End Set
    End Property
    Public Property CS2002MLRuntimeTemplate() As String
        Get
            Return mCS2002MLRuntimeTemplate
        End Get
        Set(ByVal Value As String)
            mCS2002MLRuntimeTemplate = Value
        End Set
    End Property
    Public Property VB2003MLRuntimeTemplate() As String
        Get
            Return mVB2003MLRuntimeTemplate
        End Get
        Set(ByVal Value As String)
            mVB2003MLRuntimeTemplate = Value
        End Set
    End Property
    Public Property CS2003MLRuntimeTemplate() As String
        Get
            Return mCS2003MLRuntimeTemplate
        End Get
        Set(ByVal Value As String)
            mCS2003MLRuntimeTemplate = Value
        End Set
    End Property
    ''' <summary>
    ''' Writes every field in one pass and overwrites whatever the key held, using the same
    ''' RegKeySettings path that LoadFromRegistry reads. If a SetValue throws, the method stops, and
    ''' the values written before it stay in the registry.
    ''' </summary>
    Public Sub SaveToRegistry()
        ' CreateSubKey opens the key, or creates it on the first save. The value names here differ
        ' from the property names, e.g. "VB_SD_MlStringTemplate" for SD_VBMlStringTemplate. They
        ' must stay identical to those read in LoadFromRegistry.
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(RegKeySettings)
        ' RegistryKey.SetValue rejects Nothing, so every string written here needs a value.
        ' Loading sets missing entries to "", not Nothing.
        key.SetValue("LicenseKey", mLicenseKey)
        key.SetValue("LicenseOwner", mLicenseOwner)
        key.SetValue("HelpFileName", mHelpFileName)
        ' Unlike the language templates, this value name matches the property name.
        key.SetValue("PdbTemplate", mPdbTemplate)
        key.SetValue("VB_MlStringTemplate", mVBMlStringTemplate)
        key.SetValue("VB_LangSelectTemplate", mVBLangSelectTemplate)
        key.SetValue("CS_MlStringTemplate", mCSMlStringTemplate)
        key.SetValue("CS_LangSelectTemplate", mCSLangSelectTemplate)

        key.SetValue("VB_SD_MlStringTemplate", mSD_VBMlStringTemplate)
        key.SetValue("VB_SD_LangSelectTemplate", mSD_VBLangSelectTemplate)
        key.SetValue("CS_SD_MlStringTemplate", mSD_CSMlStringTemplate)
        key.SetValue("CS_SD_LangSelectTemplate", mSD_CSLangSelectTemplate)

        key.SetValue("CPP_MlStringTemplate_cpp", mCPPMlStringTemplate_cpp)
        key.SetValue("CPP_MlStringTemplate_h", mCPPMlStringTemplate_h)
        key.SetValue("CPP_LangSelectTemplate_cpp", mCPPLangSelectTemplate_cpp)
        key.SetValue("CPP_LangSelectTemplate_h", mCPPLangSelectTemplate_h)
        key.SetValue("CPP_LangSelectTemplate_resx", mCPPLangSelectTemplate_resx)

        key.SetValue("VB_2002_MLRuntimeTemplate", mVB2002MLRuntimeTemplate)
        key.SetValue("CS_2002_MLRuntimeTemplate", mCS2002MLRuntimeTemplate)
        key.SetValue("VB_2003_MLRuntimeTemplate", mVB2003MLRuntimeTemplate)
        key.SetValue("CS_2003_MLRuntimeTemplate", mCS2003MLRuntimeTemplate)

        ' Booleans are stored as DWORD 1 or 0. On load, the implicit conversion turns 1 into True
        ' and 0 into False.
        key.SetValue("ShowSelectDialog", IIf(mShowSelectDialog, 1, 0))
        key.SetValue("ShowRescanDialog", IIf(mShowRescanDialog, 1, 0))
        key.SetValue("ShowIdsInControlsTab", IIf(mShowIdsInControlsTab, 1, 0))
        key.SetValue("ShowCheckBoxesInControlsTab", IIf(mShowCheckBoxesInControlsTab, 1, 0))
        key.SetValue("ShowDetailedProgress", IIf(mShowDetailedProgress, 1, 0))
        key.SetValue("ShowDebugMessages", IIf(mShowDebugMessages, 1, 0))
        key.SetValue("FlatPropertiesList", IIf(mFlatPropertiesList, 1, 0))
        key.SetValue("LeaveDesignerWindowsOpen", IIf(mLeaveDesignerWindowsOpen, 1, 0))
        key.SetValue("PropertiesDglForNewProjects", IIf(mPropertiesDglForNewProjects, 1, 0))
        ' The culture is stored by name, e.g. "de-DE". The invariant culture has an empty name, so
        ' on the next load it falls back to the thread's current UI culture.
        key.SetValue("UiLanguage", mUiCulture.Name)
        ' CInt is needed so that SetValue gets an Int32 and stores a DWORD; for example,
        ' UseSavedCulture writes 1. A boxed enum would instead be written as a string from its
        ' member name, and LoadFromRegistry could not convert that back to the enum.
        key.SetValue("UiLanguageMode", CInt(mUiLanguageMode))
        key.Close()

    End Sub
    ''' <summary>
    ''' Overwrites every field from the registry, so calling it again discards any unsaved property
    ''' changes. Present values are converted implicitly from the Object that GetValue returns,
    ''' which relies on Option Strict being Off.
    ''' </summary>
    Public Sub LoadFromRegistry()
        ' The help file defaults to the folder of the add-in assembly, e.g. "C:\AddIns\MLNET.chm"
        ' for an assembly in C:\AddIns. A stored HelpFileName value overrides it.
        Dim s As String = Assembly.GetExecutingAssembly.Location
        Dim d As String = Path.GetDirectoryName(s)
        ' The default is assigned before the key is opened so that it can be passed to GetValue
        ' below as the fallback for HelpFileName.
        mHelpFileName = d & "\MLNET.chm"
        ' CreateSubKey instead of OpenSubKey, so a missing key on first run yields an empty key
        ' and all defaults rather than Nothing.
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(RegKeySettings)
        ' A value stored as another kind, such as a DWORD, is converted to its text form rather
        ' than rejected. For example, a DWORD 5 loads as "5".
        mLicenseKey = key.GetValue("LicenseKey", "")
        mLicenseOwner = key.GetValue("LicenseOwner", "")

        mHelpFileName = key.GetValue("HelpFileName", mHelpFileName)
        mPdbTemplate = key.GetValue("PdbTemplate", "")

        mVBMlStringTemplate = key.GetValue("VB_MlStringTemplate", "")
        mVBLangSelectTemplate = key.GetValue("VB_LangSelectTemplate", "")
        mCSMlStringTemplate = key.GetValue("CS_MlStringTemplate", "")
        mCSLangSelectTemplate = key.GetValue("CS_LangSelectTemplate", "")

        mSD_VBMlStringTemplate = key.GetValue("VB_SD_MlStringTemplate", "")
        mSD_VBLangSelectTemplate = key.GetValue("VB_SD_LangSelectTemplate", "")
        mSD_CSMlStringTemplate = key.GetValue("CS_SD_MlStringTemplate", "")
        mSD_CSLangSelectTemplate = key.GetValue("CS_SD_LangSelectTemplate", "")

        mCPPMlStringTemplate_cpp = key.GetValue("CPP_MlStringTemplate_cpp", "")
        mCPPMlStringTemplate_h = key.GetValue("CPP_MlStringTemplate_h", "")
        mCPPLangSelectTemplate_cpp = key.GetValue("CPP_LangSelectTemplate_cpp", "")
        mCPPLangSelectTemplate_h = key.GetValue("CPP_LangSelectTemplate_h", "")
        mCPPLangSelectTemplate_resx = key.GetValue("CPP_LangSelectTemplate_resx", "")

        mVB2002MLRuntimeTemplate = key.GetValue("VB_2002_MLRuntimeTemplate", "")
        mCS2002MLRuntimeTemplate = key.GetValue("CS_2002_MLRuntimeTemplate", "")
        mVB2003MLRuntimeTemplate = key.GetValue("VB_2003_MLRuntimeTemplate", "")
        mCS2003MLRuntimeTemplate = key.GetValue("CS_2003_MLRuntimeTemplate", "")

        ' A missing value gives the default shown. A stored DWORD is converted to Boolean by
        ' implicit late-bound conversion.
        mShowSelectDialog = key.GetValue("ShowSelectDialog", True)
        mShowRescanDialog = key.GetValue("ShowRescanDialog", True)
        mShowIdsInControlsTab = key.GetValue("ShowIdsInControlsTab", True)
        mShowCheckBoxesInControlsTab = key.GetValue("ShowCheckBoxesInControlsTab", True)
        ' From here on the flags default to False, so they stay off until a save writes 1 for
        ' them.
        mShowDetailedProgress = key.GetValue("ShowDetailedProgress", False)
        mShowDebugMessages = key.GetValue("ShowDebugMessages", False)
        mFlatPropertiesList = key.GetValue("FlatPropertiesList", False)
        mLeaveDesignerWindowsOpen = key.GetValue("LeaveDesignerWindowsOpen", False)
        mPropertiesDglForNewProjects = key.GetValue("PropertiesDglForNewProjects", False)
        ' Holds the saved culture name, or an empty string when none is stored.
        Dim uiCultureTmp As String = key.GetValue("UiLanguage", "")
        ' A missing mode means ShowDialog.
        mUiLanguageMode = key.GetValue("UiLanguageMode", enumStartupMode.ShowDialog)
        ' An empty name uses the thread's current UI culture. Any other name goes to the
        ' CultureInfo constructor, which throws for a name it does not recognise.
        If uiCultureTmp.Length = 0 Then
            mUiCulture = Thread.CurrentThread.CurrentUICulture
        Else
            ' For example, a stored "fr-FR" yields the French (France) culture. If the constructor
            ' throws here, every field assigned above keeps its newly loaded value.
            mUiCulture = New CultureInfo(uiCultureTmp)
        End If
        key.Close()

    End Sub
End Class
