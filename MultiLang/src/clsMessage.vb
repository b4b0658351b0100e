' Shows text through a new frmMessage per call, returning its DialogResult after disposing the
' form.
Imports System.Windows.Forms
Public Class clsMessage

    Public Shared Function ShowMessage(ByVal Text As String, Optional ByVal Buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal Icon As MessageBoxIcon = MessageBoxIcon.None) As DialogResult
        Dim oFrm As New frmMessage
        Dim lRet As DialogResult
        lRet = oFrm.ShowMessage(Text, Buttons, Icon)
        ' The result is already stored in lRet, so disposing here loses nothing.
        oFrm.Dispose()
        oFrm = Nothing
        Return lRet
    End Function

End Class
