' Shows a modal dialog for choosing a font family and size for one language, with sample text
' previewed in each installed font. SelectFont fills the size list and the font grid, preselects
' the caller's current values, shows the form, and then copies the chosen name and size back
' through its ByRef parameters. While the dialog is open, grid clicks and size changes update the
' two private fields. A size change also re-renders every sample cell. Control captions are
' reapplied whenever the runtime language changes.
Imports System.Runtime.InteropServices
Imports System.Drawing.Text

Public Class frmSelectFont
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column indexes into the stFonts grid: 0 holds the family name and 1 holds the sample text.
    ''' </summary>
    Private Enum colNames
        colFontName
        colSample
    End Enum

    ''' <summary>
    ''' These are working copies of the caller's values that the event handlers update and
    ''' SelectFont returns.
    ''' </summary>
    Private mFontName As String
    Private mFontSize As Integer

    Public Sub New()
        InitializeComponent()
        HelpProvider1.HelpNamespace = AddInSettings.HelpFileName
        ' ml_UpdateControls relabels the form whenever MlRuntime raises LanguageChanged.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Public Function SelectFont(ByVal Language As String, ByRef FontName As String, ByRef FontSize As Integer, ByVal SampleText As String, ByVal SubTitle As String) As DialogResult

        Dim InstalledFonts As New InstalledFontCollection
        mFontName = FontName
        mFontSize = FontSize

        If SampleText.Length = 0 Then SampleText = "Multi-Language"
        lblTitle.Text = ml_string(348, "Select Font for ") & Language
        lblSubtitle.Text = SubTitle

        Dim Index As Integer
        With lbFontSize.Items
            .Clear()
            .Add("6")
            .Add("8")
            .Add("9")
            .Add("10")
            .Add("11")
            .Add("12")
            .Add("14")
            .Add("18")
            ' A size that is not in the preset list, such as 7, is appended and selected, so the
            ' current size is always shown.
            Dim nIndex As Integer = .IndexOf(CStr(mFontSize))
            If nIndex = -1 Then nIndex = .Add(CStr(mFontSize))
            lbFontSize.SelectedIndex = nIndex
        End With

        With stFonts
            .BulkUpdate = True
            ' A family without a regular style still gets a name row, but its sample cell stays
            ' empty with no font set.
            For Each aFont As FontFamily In InstalledFonts.Families
                Index = .AddItem(aFont.Name)
                If aFont.IsStyleAvailable(FontStyle.Regular) Then
                    .CellText(Index, colNames.colSample) = SampleText
                    ' The sample uses the caller's size. The .NET font is disposed once it has
                    ' been converted to the OLE font that the grid cell takes.
                    Dim NewFont As Drawing.Font = New Drawing.Font(aFont, FontSize)
                    Dim newOLEFont As stdole.StdFont = modGlobal.OLECvt.ToOLEFont(NewFont)
                    .CellFont(Index, colNames.colSample) = newOLEFont
                    NewFont.Dispose()
                End If
            Next aFont
            .BulkUpdate = False

            ' The caller's font is selected only if column 0 contains that name. Otherwise
            ' mFontName keeps the value that was passed in.
            Index = .FindString(0, colNames.colFontName, mFontName)
            If Index <> -1 Then
                .Selected(Index) = True
            End If
        End With

        ' Both values are written back whether the user chose OK or Cancel, so callers must check
        ' retVal.
        Dim retVal As DialogResult = Me.ShowDialog
        FontName = mFontName
        FontSize = mFontSize
        Return retVal

    End Function

    ''' <summary>
    ''' A double-click accepts the dialog with OK, using whatever name is held in mFontName.
    ''' </summary>
    Private Sub stFonts_DblClick(ByVal sender As Object, _
            ByVal e As EventArgs) Handles stFonts.DblClick

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub stFonts_ClickEvent(ByVal sender As Object, _
              ByVal e As EventArgs) Handles stFonts.ClickEvent

        Try
            With stFonts
                Dim row As Integer = .ListIndex
                ' A ListIndex of -1 means no row is selected, so the previous name is kept.
                If row <> -1 Then
                    mFontName = .CellText(row, colNames.colFontName)
                End If
            End With
            Exit Sub

        Catch ex As Exception
            Dim ErrDlg As New frmError
            ErrDlg.ShowError(ex, "Unhandled error")
        End Try

    End Sub

    Private Sub btHelp_Click(ByVal sender As Object, _
            ByVal e As EventArgs) Handles btHelp.Click

        Try
            Help.ShowHelp(Me, AddInSettings.HelpFileName, _
                    HelpProvider1.GetHelpKeyword(Me))
            Exit Sub

        Catch ex As Exception
            Dim ErrDlg As New frmError
            ErrDlg.ShowError(ex, "Unhandled error")
        End Try

    End Sub

    Private Sub lbFontSize_SelectedIndexChanged(ByVal sender As Object, _
            ByVal e As EventArgs) Handles lbFontSize.SelectedIndexChanged

        Try
            ' Size items are numeric strings, so CInt turns "12" into 12.
            mFontSize = CInt(lbFontSize.SelectedItem)
            With stFonts
                Dim NewFontName As String
                For RowIndex As Integer = 0 To .ListCount - 1
                    NewFontName = .CellText(RowIndex, colNames.colFontName)
                    ' Each row's family is rebuilt from the name in column 0. Rows without a
                    ' regular style keep their current cell font.
                    Dim aFont As New FontFamily(NewFontName)
                    If aFont.IsStyleAvailable(FontStyle.Regular) Then
                        Dim NewFont As Drawing.Font = New Drawing.Font(aFont, mFontSize)
                        Dim newOLEFont As stdole.StdFont = modGlobal.OLECvt.ToOLEFont(NewFont)
                        .CellFont(RowIndex, colNames.colSample) = newOLEFont
                        NewFont.Dispose()
                    End If
                    aFont.Dispose()
                Next
            End With
            Exit Sub

        Catch ex As Exception
            Dim ErrDlg As New frmError
            ErrDlg.ShowError(ex, "Unhandled error")
        End Try

    End Sub

    Private Sub ml_UpdateControls()

        ' Each ml_string call passes a numeric string id and an English fallback text.
        Me.Text = ml_string(195, "Select Font")
        btCancel.Text = ml_string(43, "Cancel")
        btHelp.Text = ml_string(44, "Help")
        btOK.Text = ml_string(40, "OK")
        lblFontSize.Text = ml_string(391, "Font Size")
        lblTitle.Text = ml_string(195, "Select Font")

    End Sub

End Class
