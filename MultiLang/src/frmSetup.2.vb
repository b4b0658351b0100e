' Declares more controls of the setup form as assembly-visible WithEvents fields: file-name inputs
' paired with labels, two tab pages and a checkbox. Strict typing is switched on only when the
' compiler version symbol is 14 or higher.
#If VBC_VER >= 14 Then
Option Strict On
#End If
Option Explicit On 

Imports Microsoft.Win32

Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses on these fields attach to each control whenever
    ''' a new instance is assigned.
    ''' </summary>
    Friend WithEvents lblCS2003MlRuntimeProjTemplate As System.Windows.Forms.Label
    Friend WithEvents fnCS2002MlRuntimeProjTemplate As ctlFileName
    Friend WithEvents lblCS2002MlRuntimeProjTemplate As System.Windows.Forms.Label
    Friend WithEvents VBSDTemplates As System.Windows.Forms.TabPage
    Friend WithEvents CSSDTemplates As System.Windows.Forms.TabPage
    Friend WithEvents fnVBSDLangSelectTemplate As ctlFileName
    Friend WithEvents lblVBCSLangSelectTemplate As System.Windows.Forms.Label
    Friend WithEvents fnVBSDMlStringTemplate As ctlFileName
    Friend WithEvents lblVBSDMlStringTemplate As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Typed as a TabControl, unlike the Label fields around it.
    ''' </summary>
    Friend WithEvents lblCSSDLangSelectTemplate As System.Windows.Forms.TabControl
    Friend WithEvents fnCSSDLangSelectTemplate As ctlFileName
    Friend WithEvents fnCSSDMlStringTemplate As ctlFileName
    Friend WithEvents lblCSSDMlStringTemplate As System.Windows.Forms.Label
    Friend WithEvents cbFlatPropertiesList As System.Windows.Forms.CheckBox

End Class
