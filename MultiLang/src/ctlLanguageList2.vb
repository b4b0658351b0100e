''' <summary>
''' List of every neutral and specific culture (name and LCID); the selection is by LCID.
''' </summary>
Public Class ctlLanguageList2
    Inherits System.Windows.Forms.UserControl

    Public Shadows Event DoubleClick(ByVal sender As ctlLanguageList2, ByVal e As EventArgs)
    Public Event CultureChanged(ByVal sender As ctlLanguageList2, ByVal e As EventArgs)

    Private WithEvents lvCultures As New ListView

    Public Sub New()
        With lvCultures
            .Dock = DockStyle.Fill
            .View = View.Details
            .FullRowSelect = True
            .HideSelection = False
            .MultiSelect = False
            .Sorting = SortOrder.Ascending
            .Columns.Add("Language", 220, HorizontalAlignment.Left)
            .Columns.Add("LCID", 60, HorizontalAlignment.Right)
            For Each ci As Globalization.CultureInfo In Globalization.CultureInfo.GetCultures(Globalization.CultureTypes.NeutralCultures Or Globalization.CultureTypes.SpecificCultures)
                If ci.LCID <> Globalization.CultureInfo.InvariantCulture.LCID AndAlso ci.LCID <> 4096 Then
                    Dim lvi As New ListViewItem(ci.DisplayName)
                    lvi.SubItems.Add(ci.LCID.ToString)
                    lvi.Tag = ci
                    .Items.Add(lvi)
                End If
            Next
        End With
        Controls.Add(lvCultures)
    End Sub

    Public Property SelectedLcId() As Integer
        Get
            Dim ci As Globalization.CultureInfo = SelectedCulture
            If ci Is Nothing Then Return 0
            Return ci.LCID
        End Get
        Set(ByVal Value As Integer)
            For Each lvi As ListViewItem In lvCultures.Items
                lvi.Selected = (CType(lvi.Tag, Globalization.CultureInfo).LCID = Value)
                If lvi.Selected Then lvi.EnsureVisible()
            Next
        End Set
    End Property

    Public ReadOnly Property SelectedCulture() As Globalization.CultureInfo
        Get
            For Each lvi As ListViewItem In lvCultures.Items
                If lvi.Selected Then Return CType(lvi.Tag, Globalization.CultureInfo)
            Next
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property SelectedMyCulture() As MyCultureInfo
        Get
            Dim ci As Globalization.CultureInfo = SelectedCulture
            If ci Is Nothing Then Return Nothing
            Return New MyCultureInfo(ci)
        End Get
    End Property

    Private Sub lvCultures_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lvCultures.SelectedIndexChanged
        RaiseEvent CultureChanged(Me, e)
    End Sub

    Private Sub ctlLanguageList2_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        SelectedLcId = SelectedLcId ' scrolls a selection made before the list had a window into view
    End Sub

    Private Sub lvCultures_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvCultures.DoubleClick
        If SelectedCulture IsNot Nothing Then RaiseEvent DoubleClick(Me, e)
    End Sub
End Class
