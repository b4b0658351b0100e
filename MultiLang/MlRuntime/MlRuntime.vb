''' <summary>
''' Tells every form and control that the UI language has changed (after
''' Thread.CurrentUICulture was set), so each re-reads its texts in ml_UpdateControls.
''' </summary>
Public Class MlRuntime
    Public Delegate Sub LanguageChangedEventHandler()
    Public Shared Event LanguageChanged As LanguageChangedEventHandler

    Public Shared Sub BroadcastLanguageChanged()
        RaiseEvent LanguageChanged()
    End Sub
End Class
