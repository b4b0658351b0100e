' Keeps a shared SearchInfo record in step with a search dialog. On load, the stored options,
' language choice and text history are copied into the controls. On a search click, the controls
' are written back, the entered text is moved to the end of the history, and Valid is set. Control
' captions are refreshed through ml_UpdateControls whenever the runtime raises LanguageChanged.
' The search button stays disabled until the text box holds at least one character.
Imports MlRuntime

Public Class frmSearch

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Uses the same help file as btHelp_Click, so F1 and the Help button open one source.
        HelpProvider1.HelpNamespace = AddInSettings.HelpFileName

        ' Hinzufügen von Initialisierungen nach dem InitializeComponent()-Aufruf.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub frmSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim lang As MyCultureInfo

        ' read information about former searches
        If SearchInfo.SearchHistory Is Nothing Then
            ' Created on demand so that the Count loop below and IndexOf in btSearch_Click never
            ' meet Nothing.
            SearchInfo.SearchHistory = New ArrayList
        End If

        chkCaseSensitive.Checked = SearchInfo.CaseSensitive
        If SearchInfo.Forwards Then
            optDown.Checked = True
        Else
            optUp.Checked = True
        End If
        chkFullString.Checked = SearchInfo.MatchFullString
        chkIgnoreAnd.Checked = SearchInfo.IgnoreAndSigns
        chkSearchHidden.Checked = SearchInfo.SearchHidden
        ' A LanguageMode value matching no case leaves every option as the designer set it.
        Select Case SearchInfo.LanguageMode
            Case enumSearchLanguages.slAllLanguages
                optAllLanguages.Checked = True
            Case enumSearchLanguages.slAllLanguagesAndCurrentText
                optAllLangsAndCurrentText.Checked = True
            Case enumSearchLanguages.slCurrentText
                optCurrentText.Checked = True
            Case enumSearchLanguages.slSelectedLanguage
                optSelectedLanguage.Checked = True
        End Select
        Select Case SearchInfo.SearchMode
            Case enumSearchMode.smControls
                optControls.Checked = True
            Case enumSearchMode.smSourceCode
                optSourceCode.Checked = True
            Case enumSearchMode.smBoth
                optBoth.Checked = True
        End Select

        cboLanguages.Items.Clear()
        For Each lang In CurrentProject.Languages
            cboLanguages.Items.Add(lang)
            ' Languages are matched by LCID, so if two entries share an LCID the later one stays
            ' selected.
            If lang.CultureInfo.LCID = SearchInfo.SearchLangId Then cboLanguages.SelectedItem = lang
        Next
        ' Falls back to the first language when the stored LCID is absent. With no languages the
        ' index stays -1, which btSearch_Click handles by checking SelectedItem for Nothing.
        If cboLanguages.SelectedIndex = -1 Then
            If cboLanguages.Items.Count > 0 Then
                cboLanguages.SelectedIndex = 0
            End If
        End If

        cboSearchText.Items.Clear()
        ' Reads backwards because btSearch_Click appends the newest text at the end. A history of
        ' a, b, c is listed as c, b, a.
        For i = SearchInfo.SearchHistory.Count - 1 To 0 Step -1
            cboSearchText.Items.Add(SearchInfo.SearchHistory(i))
        Next
        ' Starts with an empty box, matching the disabled button set next; typing triggers
        ' cboSearchText_TextChanged.
        cboSearchText.SelectedItem = Nothing

        btSearch.Enabled = False

    End Sub

    Private Sub btSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSearch.Click
        Dim cultureInfo As MyCultureInfo

        SearchInfo.CaseSensitive = chkCaseSensitive.Checked
        SearchInfo.MatchFullString = chkFullString.Checked
        SearchInfo.IgnoreAndSigns = chkIgnoreAnd.Checked
        SearchInfo.SearchHidden = chkSearchHidden.Checked
        ' Forwards is True only when Down is checked; Up stores False.
        SearchInfo.Forwards = optDown.Checked
        If optAllLanguages.Checked Then
            SearchInfo.LanguageMode = enumSearchLanguages.slAllLanguages
        ElseIf optAllLangsAndCurrentText.Checked Then
            SearchInfo.LanguageMode = enumSearchLanguages.slAllLanguagesAndCurrentText
        ElseIf optCurrentText.Checked Then
            SearchInfo.LanguageMode = enumSearchLanguages.slCurrentText
        ElseIf optSelectedLanguage.Checked Then
            SearchInfo.LanguageMode = enumSearchLanguages.slSelectedLanguage
            ' SearchLangId changes only in selected-language mode, otherwise it keeps the last
            ' value, which frmSearch_Load uses for preselection.
            cultureInfo = CType(cboLanguages.SelectedItem, MyCultureInfo)
            If cultureInfo IsNot Nothing Then SearchInfo.SearchLangId = cultureInfo.CultureInfo.LCID
        End If
        If optControls.Checked Then
            SearchInfo.SearchMode = enumSearchMode.smControls
        ElseIf optSourceCode.Checked Then
            SearchInfo.SearchMode = enumSearchMode.smSourceCode
        ElseIf optBoth.Checked Then
            SearchInfo.SearchMode = enumSearchMode.smBoth
        End If
        SearchInfo.SearchText = cboSearchText.Text  'saves the new searchtext for later use
        If SearchInfo.SearchText.Length > 0 Then
            Dim existingIndex As Integer
            ' IndexOf compares string values, so a repeated text is moved rather than duplicated.
            ' For history x, y, searching x again gives y, x.
            existingIndex = SearchInfo.SearchHistory.IndexOf(SearchInfo.SearchText)
            If existingIndex <> -1 Then
                SearchInfo.SearchHistory.RemoveAt(existingIndex)
            End If
            SearchInfo.SearchHistory.Add(New String(SearchInfo.SearchText))
            ' Valid is True only when non-empty text was stored; an empty box sets it False and
            ' leaves the history untouched.
            SearchInfo.Valid = True
        Else
            SearchInfo.Valid = False
        End If
    End Sub

    Private Sub cboSearchText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSearchText.TextChanged
        ' This is the only place that re-enables the search button after frmSearch_Load disables
        ' it.
        btSearch.Enabled = cboSearchText.Text.Length > 0
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Try
            ' Use the Help class to display a file with the compiled (.chm) format
            Help.ShowHelp(Me, AddInSettings.HelpFileName, HelpProvider1.GetHelpKeyword(Me))
        Catch ex As Exception
            ' Failures while opening help are shown in frmError instead of leaving this handler.
            Dim view As New frmError
            view.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    Private Sub ml_UpdateControls()

        ' Each ml_string call takes a numeric text id plus a fallback text; id 169 also serves the
        ' button and the dialog label.
        Me.Text = ml_string(169, "Search")
        btCancel.Text = ml_string(43, "Cancel")
        btHelp.Text = ml_string(44, "Help")
        btSearch.Text = ml_string(169, "Search")
        chkCaseSensitive.Text = ml_string(183, "Case Sensitive")
        chkFullString.Text = ml_string(186, "Full string only")
        ' The doubled ampersand displays a literal & in WinForms instead of marking a mnemonic
        ' key.
        chkIgnoreAnd.Text = ml_string(185, "Ignore && character")
        chkSearchHidden.Text = ml_string(184, "also search in hidden strings")
        frameDirection.Text = ml_string(175, "Search Direction")
        frameLanguage.Text = ml_string(178, "Language to search")
        frameWhere.Text = ml_string(171, "Where to search")
        lblSearchDialog.Text = ml_string(169, "Search")
        lblSearchFor.Text = ml_string(170, "Search for ...")
        optAllLangsAndCurrentText.Text = ml_string(180, "All languages and current text")
        optAllLanguages.Text = ml_string(181, "All languages")
        optBoth.Text = ml_string(172, "in Both")
        optControls.Text = ml_string(174, "in Controls")
        optCurrentText.Text = ml_string(182, "Current text in project")
        optDown.Text = ml_string(177, "Down")
        optSelectedLanguage.Text = ml_string(179, "Selected language")
        optSourceCode.Text = ml_string(173, "in Source Code")
        optUp.Text = ml_string(176, "Up")

    End Sub

End Class
