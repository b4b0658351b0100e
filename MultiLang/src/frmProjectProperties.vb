Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Partial Public Class frmProjectProperties

	Public Sub New()
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
		'Localize the forms controls
		'LOCALIZE_THIS_FORM 
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
		
	End Sub

	Public Function ShowProperties() As System.Windows.Forms.DialogResult
		' Loads the project's current values into the control before showing, so the dialog opens
		' on the saved settings.
		PrjProps.Init()

        Dim ret As System.Windows.Forms.DialogResult
		ret = Me.ShowDialog
        ' Only OK saves; Cancel or closing the window leaves the project settings unchanged.
        If ret = System.Windows.Forms.DialogResult.OK Then
            ' Save the new values
            PrjProps.Save()
        End If
		
		ShowProperties = ret
	End Function
	
    Private Sub btHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btHelp.Click
        Try
            ' Opens the form's help topic set in the designer; errors go to the error dialog
            ' instead of escaping the click handler.
            System.Windows.Forms.Help.ShowHelp(Me, AddInSettings.HelpFileName, Me.HelpProvider1.GetHelpKeyword(Me))
        Catch ex As Exception
            Dim w As New frmError
            w.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    Private Sub ml_UpdateControls()
        'LOCALIZE_THIS_FORM
        '
        'Beschreibung der Methode
        '
        ' Alle Controls dieses Forms werden anhand von MLString-Eintraegen in
        ' ihrer Beschriftung uebersetzt.
        '

        Me.Text = MLString.ml_string(387, "Project Properties")
        btCancel.Text = MLString.ml_string(43, "Cancel")
        btHelp.Text = MLString.ml_string(44, "Help")
        btOk.Text = MLString.ml_string(40, "OK")
    End Sub

End Class
