''' <summary>
''' Holds one queued step: its action type, project item and language.
''' </summary>
Public Class clsAction
    Public ActionType As enumActionType
    Public Pit As EnvDTE.ProjectItem
    Public Language As MyCultureInfo


End Class
