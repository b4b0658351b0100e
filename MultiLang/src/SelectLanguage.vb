''' <summary>
''' A dialog that lets the user pick a UI culture from the subfolders beside the running assembly
''' and choose what happens on startup, persisting both through AddInSettings. LoadSettingsAndShow
''' is the entry point: it reads the settings, shows the form only when forced or when the mode is
''' ShowDialog, saves afterwards, and then puts the culture on the current thread unless the mode is
''' UseDefaultCulture. The Load handler fills and preselects the list, while the radio buttons and
''' OK handler update StartupMode and SelectedCulture in between. ml_UpdateControls relabels the
''' form whenever the runtime raises LanguageChanged.
''' </summary>
Public Class SelectLanguage

    Private StartupMode As clsAddInSettings.enumStartupMode
    Private SelectedCulture As System.Globalization.CultureInfo

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Subscribing at construction lets the captions follow every broadcast language change,
        ' including the one LoadSettingsAndShow sends on a forced show.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub LoadSettings()

        StartupMode = AddInSettings.UiLanguageMode
        SelectedCulture = AddInSettings.UiCulture

    End Sub

    Private Sub SaveSettings()

        AddInSettings.UiLanguageMode = StartupMode
        AddInSettings.UiCulture = SelectedCulture
        AddInSettings.SaveToRegistry()

    End Sub

    Public Sub LoadSettingsAndShow(Optional ByVal ForceShow As Boolean = False)

        LoadSettings()

        If ((ForceShow) OrElse _
            (StartupMode = clsAddInSettings.enumStartupMode.ShowDialog)) Then
            Me.ShowDialog()
            If (Not lstCultures.SelectedItem Is Nothing) Then
                SelectedCulture = CType(lstCultures.SelectedItem, System.Globalization.CultureInfo)
            End If
            ' Saving happens however the dialog was closed, because the radio buttons have already
            ' written StartupMode and the list selection is reread just above.
            SaveSettings()
        End If

        If (StartupMode <> clsAddInSettings.enumStartupMode.UseDefaultCulture) Then
            If (Not SelectedCulture Is Nothing) Then
                System.Threading.Thread.CurrentThread.CurrentUICulture = _
                    SelectedCulture
                ' The broadcast is sent only on a forced show, so open forms relabel themselves;
                ' otherwise only the thread culture changes.
                If ForceShow Then
                    Call MlRuntime.MlRuntime.BroadcastLanguageChanged()
                End If
            End If
        End If

    End Sub

    Private Sub SelectLanguage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim FullName As String
        Dim AddInPath As String
        Dim SubFolders() As String
        Dim SubFolder As String
        Dim CultureName As String
        Dim CultureInfo As CultureListInfo
        ' Match keeps the best score so far; a folder replaces the selection only when it scores
        ' strictly higher, so on a tie the earlier folder stays selected.
        Dim Match As enumCultureMatch = 0
        Dim ThisMatch As enumCultureMatch

        FullName = System.Reflection.Assembly.GetExecutingAssembly.Location
        AddInPath = System.IO.Path.GetDirectoryName(FullName)
        SubFolders = System.IO.Directory.GetDirectories(AddInPath)
        For Each SubFolder In SubFolders
            Try
                CultureName = System.IO.Path.GetFileName(SubFolder)
                ' A folder name that is not a valid culture name throws here and is skipped by the
                ' empty Catch.
                CultureInfo = New CultureListInfo(CultureName)
                lstCultures.Items.Add(CultureInfo)
                ' For a saved culture de-DE, folder de-DE scores Region (3), de scores Neutral (2)
                ' and de-AT scores Language (1), so de-DE wins.
                If (SelectedCulture.Equals(CultureInfo)) Then
                    ThisMatch = enumCultureMatch.Region
                ElseIf (CultureInfo.TwoLetterISOLanguageName = _
                        SelectedCulture.TwoLetterISOLanguageName) Then
                    If (CultureInfo.IsNeutralCulture) Then
                        ThisMatch = enumCultureMatch.Neutral
                    Else
                        ThisMatch = enumCultureMatch.Language
                    End If
                End If
                If (ThisMatch > Match) Then
                    Match = ThisMatch
                    lstCultures.SelectedItem = CultureInfo
                End If
            Catch
            End Try
        Next

        ' Checking a radio button raises CheckedChanged, which writes the same mode back into
        ' StartupMode.
        Select Case StartupMode
            Case clsAddInSettings.enumStartupMode.ShowDialog
                rbShow.Checked = True
            Case clsAddInSettings.enumStartupMode.UseDefaultCulture
                rbDefault.Checked = True
            Case clsAddInSettings.enumStartupMode.UseSavedCulture
                rbSelected.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Double-clicking a list entry confirms it just like the OK button.
    ''' </summary>
    Private Sub btOK_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btOK.Click, lstCultures.DoubleClick

        If Not lstCultures.SelectedItem Is Nothing Then
            SelectedCulture = CType(lstCultures.SelectedItem, System.Globalization.CultureInfo)
            '   thread CultureInfo is now set in LoadSettingsAndShow
            ' after the dialog closes (so the dialog is not somehow
            ' switched to the selected language), so it is not necessary
            ' to set it here.
        End If
        Me.Close()

    End Sub

    Private Sub OnStartup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbShow.CheckedChanged, rbSelected.CheckedChanged, rbDefault.CheckedChanged

        If rbShow.Checked Then
            StartupMode = clsAddInSettings.enumStartupMode.ShowDialog
        ElseIf rbSelected.Checked Then
            StartupMode = clsAddInSettings.enumStartupMode.UseSavedCulture
        ElseIf rbDefault.Checked Then
            StartupMode = clsAddInSettings.enumStartupMode.UseDefaultCulture
        End If

    End Sub
#Region "ML"
    Private Sub ml_UpdateControls()

        'autoxlat dialog caption and controls

        Me.Text = MLString.ml_string(358, "Select Language")
        btOK.Text = MLString.ml_string(40, "OK")
        lblStartup.Text = MLString.ml_string(362, "On startup...")
        rbDefault.Text = MLString.ml_string(359, "Use default language")
        rbSelected.Text = MLString.ml_string(360, "Use selected language")
        rbShow.Text = MLString.ml_string(361, "Show Dialog")

    End Sub
#End Region 'ML

    ''' <summary>
    ''' The values are ordered so a larger number means a closer match to the saved culture.
    ''' </summary>
    Private Enum enumCultureMatch As Integer
        None = 0
        Language = 1
        Neutral = 2
        Region = 3
    End Enum

    Private Class CultureListInfo
        Inherits System.Globalization.CultureInfo

        Public Sub New(ByVal Name As String)

            MyBase.New(Name)

        End Sub

        Public Overrides Function ToString() As String

            ' The list shows each culture in its own language, for example de-DE as its native
            ' name rather than the English one.
            Return NativeName

        End Function

    End Class

End Class
