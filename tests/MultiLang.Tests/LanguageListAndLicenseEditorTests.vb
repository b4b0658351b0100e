''' <summary>The language list control and the licence editor.</summary>
Public Class LanguageListAndLicenseEditorTests
    <Fact>
    Public Sub LanguageList_SelectsByLcid()
        Using list As New ctlLanguageList2
            Dim changed As Integer = 0
            AddHandler list.CultureChanged, Sub(s, e) changed += 1
            Assert.NotEqual(IntPtr.Zero, list.Handle)
            list.SelectedLcId = 1031
            Assert.Equal(1031, list.SelectedLcId)
            Assert.Equal("de-DE", list.SelectedCulture.Name)
            Assert.Equal(1031, list.SelectedMyCulture.CultureInfo.LCID)
            Assert.True(changed > 0)
            list.SelectedLcId = 9
            Assert.Equal("en", list.SelectedCulture.Name)
            list.SelectedLcId = -5
            Assert.Null(list.SelectedCulture)
            Assert.Null(list.SelectedMyCulture)
        End Using
    End Sub

    <Fact>
    Public Sub LicenseEditor_RefusesAKeyThatCalcLicenseCountRefuses()
        AddInSettings = New clsAddInSettings
        Dim key As String = "1-2"
        Assert.Equal(0, CalcLicenseCount("Somebody", UnformatKey(key)))
        Dim before As String = AddInSettings.LicenseKey
        Using ed As New frmLicenseEditor
            AddHandler ed.Shown, Sub()
                                     ed.txtOwner.Text = "Somebody"
                                     ed.txtKey.Text = key
                                     ed.btOk.PerformClick()
                                     ed.txtKey.Text = "not a key"
                                     ed.btOk.PerformClick()
                                     ed.btCancel.PerformClick()
                                 End Sub
            Dim t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub() CloseMessages()
            t.Start()
            Assert.Equal(DialogResult.Cancel, ed.ShowLicenseEditor())
            t.Stop()
        End Using
        Assert.False(IsLicensed)
        Assert.Equal(before, AddInSettings.LicenseKey)
    End Sub

    Private Shared Sub CloseMessages()
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmMessage Then f.Close() : Exit For
        Next
    End Sub
End Class
