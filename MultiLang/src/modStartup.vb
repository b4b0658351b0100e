' Defines the shared enumerations and structures the program passes around: how far a copy reaches
' and what it copies, how a string used in several places is handled, search options, tree node
' kinds, grid column indexes, and the kinds of queued actions. Most enums use implicit values that
' count up from 0. The column enums deliberately give several names the same number.
Option Strict Off
Option Explicit On
Public Enum enumCopyScope
    csSingleText
    csComponent
    csProject
End Enum

Public Enum enumCopySelect
    ctCurrentText
    ctSelectedLang
    ctResources
    ctAllLanguages
End Enum

Public Enum enumMultipleUsage
    muSingleUse
    muEverywhere
    muHereOnly
    muCancel
End Enum

Public Enum enumProgrammingLanguage
    clVisualBasic
    clCSharp
    clCpp
End Enum

Public Enum enumStringType
    stOriginalString
    stMlString
End Enum

Public Enum enumTabNumbers
    tnControls
    tnCode
End Enum

Public Enum enumFormOrControl
    Form
    Control
    Neither 'Used by IsFormOrControl
End Enum

Public Enum enumSearchLanguages
    slCurrentText
    slSelectedLanguage
    slAllLanguages
    slAllLanguagesAndCurrentText
End Enum

Public Enum enumSearchMode
    smControls
    smSourceCode
    smBoth
End Enum

Public Enum enumNodeType
    ntComponent
    ntControl
    ntChildObject
    ntSimpleProperty
    ntStringArrayObject
    ntStringArrayElement
    ntSourceCodeStringEnabled
    ntSourceCodeStringDisabled
    ntSimplePropertyDisabled
    ntStringArrayElementDisabled
    ntRootComponent
    ntDummyParentOfHiddenItem
    ntSourceCodeString
End Enum

Public Enum enumControlsColumns
    ccName
    ccClassName
    ccId
    ccText
End Enum

Public Enum enumSourceColumns
    scLocation
    scId
    scText
End Enum

''' <summary>
''' colControl and colUseString are both 0, so either name reaches the first column of the controls
''' grid; the rest continue to 3.
''' </summary>
Public Enum eColumnsControls
    colControl = 0
    colUseString = 0
    colControlType = 1
    colStringID = 2
    colCurrentText = 3
End Enum

''' <summary>
''' Here too colSource and colUseString share column 0, and coColFirstLang at 3 is the first index
''' after the ID and text columns.
''' </summary>
Public Enum eColumnsSource
    colSource = 0
    colUseString = 0
    colStringID = 1
    colCurrentText = 2
    coColFirstLang = 3
End Enum

''' <summary>
''' Values repeat across grids: 2 matches colCurrentText in eColumnsSource and colStringID in
''' eColumnsControls, and 3 matches colCurrentText in eColumnsControls.
''' </summary>
Public Enum enumOtherColumns
    ocSourceCurrentValue = 2
    ocControlsId = 2
    ocControlsCurrentValue = 3
End Enum

Public Enum enumSftTreeLevels
    stLevelAllDependents = 1
End Enum

''' <summary>
''' Each side of a copy has a selection kind plus a culture, alongside the string, tab, row index,
''' component and two scopes.
''' </summary>
Public Structure typeCopyInfo
    Dim SourceSelect As enumCopySelect
    Dim SourceLang As MyCultureInfo
    Dim DestSelect As enumCopySelect
    Dim DestLang As MyCultureInfo
    Dim StringID As Integer
    Dim CurrentTab As enumTabNumbers
    Dim CurrentIndex As Integer
    Dim ComponentName As String
    Dim Scope1 As enumCopyScope
    Dim Scope2 As enumSearchMode
End Structure

Public Structure typeMultipleUsageInfo
    Dim Action As enumMultipleUsage
    Dim StoredAction As enumMultipleUsage
    Dim ApplyToAll As Boolean
    Dim UsageCount As Integer
End Structure

Public Structure typeSearchInfo
    Dim Valid As Boolean
    Dim SearchMode As enumSearchMode
    Dim CaseSensitive As Boolean
    Dim Forwards As Boolean
    Dim MatchFullString As Boolean
    Dim IgnoreAndSigns As Boolean
    Dim SearchHidden As Boolean
    Dim SearchText As String
    Dim LanguageMode As enumSearchLanguages
    Dim SearchLangId As Integer
    Dim SearchHistory As ArrayList
End Structure

''' <summary>
''' Values are implicit from 0, so inserting a member shifts every later value.
''' </summary>
Public Enum enumActionType
    atOpenDesignerForPit
    atSetDesignerLanguage
    atExportProperties
    atCompareProperties
    atImportProperties
    atCloseConditional
    atSelectControl
    atStartEdit
    atIncrementProgress
    atCheckComponentCount
    atDelay50ms
    atReOpenDesigner
    atPreScanControls
    atScanControlsSingleComponent
    atPostScanControls
    atLoadControlsCountTable
    atSaveControlsCountTable
    atScanSourceCode
    atFromDbSourceCode
    atHookFilterService
    atUnhookFilterService
    atQuickExportProperties
    atSetLocalizableTrue
    atActivateDesignerForPit
End Enum
