' Lets the user pick a replacement string ID from the GeneralTexts rows of one language, shown in
' a two-column tree of ID and text. SelectDifferentString fills the labels and the tree,
' highlights the current ID, then shows the form modally. While it is open, item clicks record
' SelectedID, header clicks re-sort a column and swap its up/down picture, and item double-clicks
' close the form with OK. The clicked ID comes back through NewStringID, and if no item was
' clicked the result is Cancel.
Option Strict Off
Option Explicit On
Public Class frmSelectDifferentString
	Public Sub New()
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
		HelpProvider1.HelpNamespace = AddInSettings.HelpFileName
		
        ' Re-labels the form through ml_UpdateControls whenever the runtime language changes.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf Me.ml_UpdateControls
    End Sub

	Public Function SelectDifferentString(ByVal IsProperty As Boolean, ByVal CompName As String, ByVal PropertyName As String, ByVal StringID As Integer, ByVal OrigLangId As Integer, ByRef NewStringID As Integer) As System.Windows.Forms.DialogResult
		
		Dim rs As ADODB.Recordset
		Dim i As Integer
		Dim resDiag As System.Windows.Forms.DialogResult
		Dim tree As AxSftTree.AxSftTree
		
		On Error GoTo ErrHandler
		
		' Per-call state is reset here because a double-click only hides the form, so the same
		' instance can be shown again with old values still set.
		LastClickWasOnHeader = False
		SelectedID = - 1
		
		If IsProperty Then
			lblPropertyCaption.Text = MLString.ml_string(191, "Property")
		Else
			lblPropertyCaption.Text = MLString.ml_string(347, "Line/Column")
		End If
		lblComponent.Text = CompName
		lblProperty.Text = PropertyName
		lblStringID.Text = CStr(StringID)
		
		' Only rows of the original language are loaded; the integer ID is concatenated straight
		' into the SQL text.
		rs = CurrentProject.Pdb.Execute("SELECT *  FROM GeneralTexts WHERE LanguageID = " & OrigLangId & " ORDER BY StringID")
		
		tree = Me.stStrings
		' BulkUpdate is on while the tree is filled. ItemData keeps the numeric ID that
		' FindItemData and SelectedID rely on.
		tree.BulkUpdate = True
		tree.Clear()
		Do While Not rs.EOF
			i = tree.AddItem(rs.Fields("StringID").Value)
			tree.ItemData(i) = CInt(rs.Fields("StringID").Value)
			tree.CellText(i, 1) = CStr(rs.Fields("LanguageText").Value)
			rs.MoveNext()
		Loop 
        tree.BulkUpdate = False
        ' The tree starts sorted ascending on column 0, with the up picture on that column and
        ' none on column 1, matching the sortDirection state that header clicks toggle.
        sortDirection = enumUpDownImages.imageUp
		tree.SortDependents(- 1, 0, SftTree.SftTreeSortTypeConstants.SftSortStringNoCaseAscending)
		tree.ColumnPicture(0) = modGlobal.OLECvt.ToOLEPic(ilUpDown.Images(0))
		tree.ColumnPictureH(1) = 0
		' Highlighting the current ID does not set SelectedID; only stStrings_ItemClick assigns
		' it.
		i = tree.FindItemData(0, StringID)
		If i <> - 1 Then
			tree.Selected(i) = True
		End If
		tree = Nothing
		
        resDiag = MyBase.ShowDialog()
		' NewStringID is -1 when no item was clicked, and the result is then forced to Cancel.
		NewStringID = SelectedID
		If SelectedID = - 1 Then
			resDiag = System.Windows.Forms.DialogResult.Cancel
		End If

		SelectDifferentString = resDiag
		
		Exit Function
		
' After the error form is shown, the function returns its default value and NewStringID is left
' unchanged.
ErrHandler: 
		
        Dim frmErr As New frmError
        frmErr.ShowError(Err.GetException(), "Unhandled error")
    End Function

    Private Sub stStrings_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles stStrings.DblClick
        ' A double-click that follows a header click is ignored, so double-clicking a header
        ' re-sorts without closing the dialog.
        If Not LastClickWasOnHeader Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Hide()
        End If
    End Sub

    Dim SelectedID As Integer
    Dim LastClickWasOnHeader As Boolean

    Private Sub stStrings_ItemClick(ByVal sender As System.Object, ByVal e As AxSftTree._DSftTreeEvents_ItemClickEvent) Handles stStrings.ItemClick
        Dim i As Integer
        Dim SortOrder As SftTree.SftTreeSortTypeConstants
        Dim t As AxSftTree.AxSftTree
        Dim CollapseBackup As Integer
        t = Me.stStrings
        If e.areaType = SftTree.SftTreeAreaTypeConstants.SftTreeAreaHeader Then
            LastClickWasOnHeader = True
            ' A single direction is shared by both columns. For example, after an ascending sort
            ' on column 0, clicking the column 1 header sorts column 1 descending.
            If Me.sortDirection = enumUpDownImages.imageUp Then
                Me.sortDirection = enumUpDownImages.imageDown
            Else
                Me.sortDirection = enumUpDownImages.imageUp
            End If

            If Me.sortDirection = enumUpDownImages.imageUp Then
                If e.colNum = 0 Then
                    SortOrder = SftTree.SftTreeSortTypeConstants.SftSortStringNoCaseAscending
                Else
                    SortOrder = SftTree.SftTreeSortTypeConstants.SftSortTextNoCaseAscending
                End If
                t.ColumnPicture(e.colNum) = modGlobal.OLECvt.ToOLEPic(Me.ilUpDown.Images(enumUpDownImages.imageUp))
            Else
                If e.colNum = 0 Then
                    SortOrder = SftTree.SftTreeSortTypeConstants.SftSortStringNoCaseDescending
                Else
                    SortOrder = SftTree.SftTreeSortTypeConstants.SftSortTextNoCaseDescending
                End If
                t.ColumnPicture(e.colNum) = modGlobal.OLECvt.ToOLEPic(Me.ilUpDown.Images(enumUpDownImages.imageDown))
            End If
            ' The ID of the current item is saved before sorting, so the same item can be found
            ' and selected again after the rows move.
            If t.ListIndex = -1 Then
                CollapseBackup = -1
            Else
                CollapseBackup = t.ItemData(t.ListIndex)
            End If


            t.SortDependents(-1, e.colNum, SortOrder)
            ' Clears the picture on the other column, so only the sorted column shows an arrow.
            If e.colNum = 0 Then
                t.ColumnPictureH(1) = 0
            Else
                t.ColumnPictureH(0) = 0
            End If

            If CollapseBackup <> -1 Then
                i = t.FindItemData(0, CollapseBackup)
                If i <> -1 Then
                    t.Selected(i) = True
                End If
            End If
        Else
            LastClickWasOnHeader = False
            ' The clicked row's ID comes from its ItemData, not from its position.
            SelectedID = t.ItemData(e.index)
        End If
        t = Nothing
    End Sub



    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Try
            Help.ShowHelp(Me, AddInSettings.HelpFileName, HelpProvider1.GetHelpKeyword(Me))
        Catch exV As Exception
            Dim frmErr As New frmError
            frmErr.ShowError(exV, "Unhandled error")
        End Try

    End Sub

    Dim sortDirection As enumUpDownImages

    ''' <summary>
    ''' The values double as image indexes into ilUpDown.
    ''' </summary>
    Private Enum enumUpDownImages As Integer
        imageUp = 0
        imageDown = 1
    End Enum

    ''' <summary>
    ''' Each caption is looked up by its numeric ID, with the English text passed as the second
    ''' argument.
    ''' </summary>
    Private Sub ml_UpdateControls()
        ' GENERATED CODE (do not modify!)
        ' Generated via AddInExtensions.GenerateTranslateML at 03/28/06 22:28:04
        Me.Text = MLString.ml_string(189, "Select a different String ID")
        btCancel.Text = MLString.ml_string(43, "Cancel")
        btHelp.Text = MLString.ml_string(44, "Help")
        btOK.Text = MLString.ml_string(40, "OK")
        lblComponentCaption.Text = MLString.ml_string(190, "Component")
        lblPropertyCaption.Text = MLString.ml_string(191, "Property")
        lblSelect.Text = MLString.ml_string(193, "Select a string from the table")
        lblStringIDCaption.Text = MLString.ml_string(192, "Current String ID")
        lblTitle.Text = MLString.ml_string(189, "Select a different String ID")
        ' End of code generated at 03/28/06 22:28:04
    End Sub

End Class
