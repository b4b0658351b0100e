Option Strict On
Option Explicit On 

Imports System.IO

Public Class frmImportFromResX
    Inherits System.Windows.Forms.Form

    Private BasePathSolnExpl As String
    Private uihSolutionExplorer As EnvDTE.UIHierarchy
    Private OldShowAll As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        'Add any initialization after the InitializeComponent() call
        HelpProvider1.HelpNamespace = AddInSettings.HelpFileName
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Public Function ImportResx( _
        ByRef SelectedLanguages As System.Windows.Forms.CheckedListBox.CheckedItemCollection) _
        As System.Windows.Forms.DialogResult

        Dim BinPath As String
        Dim ProjectName As String
        Dim SolutionName As String = Path.GetFileNameWithoutExtension(oDte.Solution.FullName)
        ProjectName = CurrentProject.Project.Name
        ' Solution Explorer path of the project node, e.g. "MySoln\App\" for solution MySoln and
        ' project App.
        BasePathSolnExpl = SolutionName & "\" & ProjectName & "\"
        uihSolutionExplorer = _
            CType(oDte.Windows.Item(EnvDTE.Constants.vsext_wk_SProjectWindow).Object, EnvDTE.UIHierarchy)
        BinPath = SolutionName & "\" & ProjectName & "\bin"

        ' GetItem throws when the bin folder is not in the tree, which happens when Show All Files
        ' is off or the project has not been built. The setting is then toggled, and the item
        ' counts before and after tell whether it was on, so the search sees all files.
        Try
            Dim FirstItem As EnvDTE.UIHierarchyItem
            FirstItem = uihSolutionExplorer.GetItem(BinPath)
            OldShowAll = True
        Catch
            Dim CountBefore As Integer = CountItemsRecursive(uihSolutionExplorer.GetItem(BasePathSolnExpl).UIHierarchyItems)
            oDte.ExecuteCommand("Project.ShowAllFiles")
            ' Fewer items after the toggle means Show All Files was on and is now off.
            OldShowAll = CountItemsRecursive(uihSolutionExplorer.GetItem(BasePathSolnExpl).UIHierarchyItems) < CountBefore
            If OldShowAll Then
                oDte.ExecuteCommand("Project.ShowAllFiles")
            End If
        End Try

        Dim ResourceCultures As New MyCultureInfoCollection
        ' The greedy .* makes the group the last dotted part before .resx: "Form1.de-DE.resx"
        ' gives "de-DE". A name with a single dot, like "Form1.resx", does not match, and neither
        ' does a culture name containing digits.
        Dim RegExResFile As Text.RegularExpressions.Regex = _
            New Text.RegularExpressions.Regex(".*\.([a-z\-]*)\.resx", _
                                              Global.System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Dim FirstNode As EnvDTE.UIHierarchyItem = uihSolutionExplorer.GetItem(BasePathSolnExpl)
        FindResXFilesRecursive(FirstNode.UIHierarchyItems, ResourceCultures, RegExResFile)



        With clbLanguages.Items
            .Clear()
            Dim Culture As MyCultureInfo
            For Each Culture In ResourceCultures
                .Add(Culture)
            Next
        End With ' clbLanguages.Items

        ' Project.ShowAllFiles toggles, so running it again restores the user's setting. It runs
        ' only when this method left the setting toggled, and only after the search, which needs
        ' the full tree.
        If Not OldShowAll Then
            oDte.ExecuteCommand("Project.ShowAllFiles")
        End If

        ' Every language found starts checked.
        SelectDeselectAll(True)

        ' Import returns OK and Cancel returns Cancel through the DialogResult set on those
        ' buttons.
        ImportResx = ShowDialog()
        ' Read after ShowDialog returns, so it holds the user's final choice, also on Cancel.
        SelectedLanguages = clbLanguages.CheckedItems

    End Function

    ''' <summary>
    ''' Recursiv search for resx files.
    ''' </summary>
    ''' <param name="Items"></param>
    ''' <param name="ResourceCultures"></param>
    ''' <param name="RegExResFile"></param>
    ''' <remarks></remarks>
    Private Sub FindResXFilesRecursive( _
        ByVal Items As EnvDTE.UIHierarchyItems, _
        ByVal ResourceCultures As MyCultureInfoCollection, _
        ByVal RegExResFile As System.Text.RegularExpressions.Regex)

        Dim CurrentItem As EnvDTE.UIHierarchyItem
        Dim MyMatch As Text.RegularExpressions.Match
        Dim SpecialCultureName As String

        'Only subfolders or files below base path.
        For Each CurrentItem In Items
            MyMatch = RegExResFile.Match(CurrentItem.Name)
            If MyMatch.Success Then
                ' Read group from MyMatch.Groups(1), not (0).
                SpecialCultureName = MyMatch.Groups(1).ToString
                ResourceCultures.AddRfc1766Name(SpecialCultureName)
            End If
        Next ' CurrentItem

        'subfolders
        For Each CurrentItem In Items
            ' Items without children end the recursion. A form file with nested resx files is
            ' searched like a folder.
            If Not CurrentItem.UIHierarchyItems Is Nothing AndAlso _
                CurrentItem.UIHierarchyItems.Count > 0 Then
                FindResXFilesRecursive(CurrentItem.UIHierarchyItems, ResourceCultures, RegExResFile)
            End If
        Next ' CurrentItem

    End Sub

    Private Function CountItemsRecursive(ByVal Items As EnvDTE.UIHierarchyItems) As Integer
        Dim CurrentItem As EnvDTE.UIHierarchyItem
        Dim Count As Integer = 0
        For Each CurrentItem In Items
            Count += 1
            If Not CurrentItem.UIHierarchyItems Is Nothing Then
                Count += CountItemsRecursive(CurrentItem.UIHierarchyItems)
            End If
        Next ' CurrentItem
        Return Count
    End Function

    Private Sub SelectDeselectAll(ByVal Value As Boolean)
        Dim I As Integer

        Try
            With clbLanguages
                For I = 0 To .Items.Count - 1
                    .SetItemChecked(I, Value)
                Next I
            End With ' clbLanguages
        Catch ex As Exception
            Dim MyErr As New frmError
            MyErr.ShowError(ex, "Unhandled error")
            Exit Sub
        End Try
    End Sub

    Private Sub btAll_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
    Handles btAll.Click
        SelectDeselectAll(True)
    End Sub

    Private Sub btNone_Click( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) _
        Handles btNone.Click
        SelectDeselectAll(False)
    End Sub

    Private Sub btInvert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btInvert.Click
        Dim I As Integer

        Try
            With clbLanguages
                For I = 0 To .Items.Count - 1
                    .SetItemChecked(I, Not .GetItemChecked(I))
                Next I
            End With
        Catch ex As Exception
            Dim MyErr As New frmError
            MyErr.ShowError(ex, "Unhandled error")
            Exit Sub
        End Try
    End Sub

    'Help button.
    Private Sub btHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Try
            ' Opens the topic set as the form's help keyword.
            Help.ShowHelp(Me, AddInSettings.HelpFileName, HelpProvider1.GetHelpKeyword(Me))
        Catch ex As Exception
            Dim MyErr As New frmError
            MyErr.ShowError(ex, "Unhandled error")
            Exit Sub
        End Try
    End Sub

    Private Sub ml_UpdateControls()
        '!!! ML_START !!!
        With Me
            .Text = ml_string(127, "Import from ResX files")

            .btAll.Text = ml_string(123, "All")
            .btCancel.Text = ml_string(43, "Cancel")
            .btHelp.Text = ml_string(44, "Help")
            .btImport.Text = ml_string(109, "Import")
            .btInvert.Text = ml_string(125, "Invert")
            .btNone.Text = ml_string(124, "None")

            .Label1.Text = ml_string(128, "Select languages to import")
        End With ' Me
        '!!! ML_END !!!
    End Sub
End Class
