' Connects the Multi-Language add-in to the development environment and manages its lifetime.
' OnConnection stores the environment and add-in objects and makes sure a named command and a
' Tools menu entry exist. For connect modes other than 5, it then reads settings and license data,
' shows the language selection, and creates the tool window that hosts ctlToolWindow. Exec and
' QueryStatus answer for that one command, and Exec reveals the window made earlier, so they rely
' on OnConnection having run. OnDisconnection logs off, tears the window down and clears the
' shared references.
Imports System
Imports Extensibility
Imports EnvDTE
Imports System.Resources
Imports System.Reflection
Imports System.Runtime.InteropServices

''' <summary>
''' oAddIn.ProgID returns this ProgID at run time, so the command created in OnConnection gets the
''' name MultiLangDotNet.Connect.MultiLang, which is the literal that Exec and QueryStatus compare
''' against.
''' </summary>
<GuidAttribute("BA3CE83A-FD09-48E7-8607-646AC6F9920B"), ProgIdAttribute("MultiLangDotNet.Connect")> _
Public Class Connect
    Implements Extensibility.IDTExtensibility2
    Implements IDTCommandTarget

    Dim oAddIn As EnvDTE.AddIn
    ''' <summary>
    ''' Set only when the tool window is created and cleared in OnDisconnection; Exec uses it
    ''' without a check.
    ''' </summary>
    Dim controlToolWindow As ctlToolWindow

    Sub OnBeginShutdown(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnBeginShutdown
    End Sub

    Sub OnAddInsUpdate(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnAddInsUpdate
    End Sub

    Sub OnStartupComplete(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnStartupComplete
    End Sub

    Sub OnDisconnection(ByVal RemoveMode As Extensibility.ext_DisconnectMode, ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnDisconnection
        Try
            ' All teardown sits in one Try, so a failure while logging off skips closing the
            ' window and is reported through frmError.
            TerminateAndLogOff()
            If Not AddInToolWindow Is Nothing Then
                ' The window closes without saving before the control ends its work and is
                ' disposed; both references are then cleared so the disposed control is not
                ' reused.
                AddInToolWindow.Close(vsSaveChanges.vsSaveChangesNo)
                controlToolWindow.TermAddInWindow()
                controlToolWindow.Dispose()
                AddInToolWindow = Nothing
                controlToolWindow = Nothing
            End If

        Catch ex As Exception
            Dim fErr As frmError = New frmError
            fErr.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    Sub OnConnection(ByVal application As Object, _
                     ByVal connectMode As Extensibility.ext_ConnectMode, _
                     ByVal addInInst As Object, ByRef custom As System.Array _
                     ) Implements Extensibility.IDTExtensibility2.OnConnection
        Try
            'Get Application Object
            oDte = CType(application, EnvDTE.DTE)
            oAddIn = CType(addInInst, EnvDTE.AddIn)
            ' A failure anywhere in command or menu setup is swallowed by the empty Catch below,
            ' so the tool window is still prepared.
            Try
                ' Command names are the add-in ProgID plus the short name, so the loop looks for
                ' an earlier registration before creating a new one.
                Dim sName As String = oAddIn.ProgID + "." + "MultiLang"
                Dim olCommand As EnvDTE.Command
                Dim bFound As Boolean = False
                For Each olCommand In oDte.Commands
                    If olCommand.Name = sName Then
                        bFound = True
                        Exit For
                    End If
                Next

                If Not bFound Then
                    ' This runs only when the command is missing. If the command was found, the
                    ' For Each variable still holds it after Exit For, so olCommand is set on both
                    ' paths.
                    olCommand = oDte.Commands.AddNamedCommand(oAddIn, _
                        "MultiLang", _
                        "Multi-Language Add-In", _
                        ml_string(219, "Activates the Multi-Language Add-In"), _
                        False, _
                        1, _
                        Nothing, _
                        vsCommandStatus.vsCommandStatusSupported + vsCommandStatus.vsCommandStatusEnabled)
                End If

                Dim menuBarCmds As Microsoft.Office.Core.CommandBar
                menuBarCmds = CType(oDte.CommandBars, Microsoft.Office.Core._CommandBars)("Tools")
                Dim olCmdCntrl As Microsoft.Office.Core.CommandBarControl
                Dim bFound2 As Boolean = False
                ' The menu is searched only for an existing command. A freshly created command
                ' leaves bFound2 False, so its control is always added at position 1 of Tools.
                If bFound Then
                    For Each olCmdCntrl In menuBarCmds.Controls
                        If olCmdCntrl.Caption = "Multi-Language Add-In" Then
                            bFound2 = True
                            olCmdCntrl.Visible = True
                            Exit For
                        End If
                    Next
                End If

                If Not bFound2 Then
                    olCommand.AddControl(menuBarCmds, 1)
                End If

            Catch e As System.Exception
            End Try

            ' Only the command and menu setup above run in connect mode 5; no settings are read
            ' and no window is created.
            If Not connectMode = 5 Then
                'Retrieve Version Number of the Assembly
                Dim FileVersion As FileVersionInfo
                FileVersion = FileVersionInfo.GetVersionInfo( _
                    System.Reflection.Assembly.GetExecutingAssembly().Location)
                ' Uses major, two-digit minor and four-digit private parts: version 2.3.x.15 gives
                ' "2.03.0015". The build part is ignored.
                VersionString = String.Format("{0}.{1:00}.{2:0000}", _
                    FileVersion.FileMajorPart, FileVersion.FileMinorPart, _
                    FileVersion.FilePrivatePart)

                ' Read the settings from disk
                AddInSettings = New clsAddInSettings

                mLicensedOwner = AddInSettings.LicenseOwner
                ' A missing key gives a count of 0. Only a positive count marks the add-in
                ' licensed and starts the log-on; otherwise the license editor is shown.
                If AddInSettings.LicenseKey Is Nothing Then
                    mLicenseCount = 0
                Else
                    mLicenseCount = CalcLicenseCount _
                        (mLicensedOwner, UnformatKey(AddInSettings.LicenseKey))
                End If
                If mLicenseCount > 0 Then
                    IsLicensed = True
                    'Init and log on to UDPController application
                    InitializeAndLogOn(1261)
                Else
                    IsLicensed = False
                    Dim fLic As frmLicenseEditor
                    Try
                        fLic = New frmLicenseEditor
                        fLic.ShowLicenseEditor()
                    Finally
                        fLic.Dispose()
                        fLic = Nothing
                    End Try
                End If

                Dim FStartUp As SelectLanguage
                Try
                    FStartUp = New SelectLanguage
                    FStartUp.LoadSettingsAndShow(False)
                Finally
                    FStartUp.Dispose()
                    FStartUp = Nothing
                End Try

                '<Preparing and displaying the Add-In Window>

                Dim UserControlClass As Object
                Dim AssemblyLocation As String

                'Creating Add-In Window
                'and host client
                'and initializing client
                AddInToolWindow = oDte.Windows.CreateToolWindow(oAddIn, _
                           "MultiLang.MLUserControlHostCtl", _
                           "Multi-Language Support", _
                           "{4C86F373-2C66-48b4-92AD-B84CB5E55B98}", UserControlClass)

                If Not AddInToolWindow Is Nothing Then
                    'Displaying Add-In Window
                    AddInToolWindow.Visible = True

                    ' Host member is storing HostCtlClass() object reference
                    Dim HostPart As MLUserControlHostLib.IMLUserControlHostCtl = UserControlClass
                    'Hosting user control
                    With HostPart
                        'HostUserControl() function returns a CtlClient() object reference
                        'in Object type, so you have to convert it to your
                        'control interface type.
                        'This means you can also reach and use defined
                        'public members/properties of the UC object.
                        AssemblyLocation = Assembly.GetExecutingAssembly.Location
                        ' The host loads ctlToolWindow from this add-in's own assembly file, and
                        ' the control then receives the environment object.
                        controlToolWindow = .HostUserControl(AssemblyLocation, "MultiLang.ctlToolWindow")
                        controlToolWindow.InitAddInWindow(oDte)

                    End With

                End If

                '</Preparing and displaying the Add-In Window>
            End If

        Catch e As System.Exception
            Dim fErr As frmError = New frmError
            fErr.ShowError(e, "Unhandled error")
        End Try
    End Sub

    Sub Exec(ByVal cmdName As String, ByVal executeOption As EnvDTE.vsCommandExecOption, ByRef varIn As Object, ByRef varOut As Object, ByRef handled As Boolean) Implements EnvDTE.IDTCommandTarget.Exec
        Try
            ' handled stays False for other options or names, leaving the command unhandled here.
            handled = False
            If executeOption = EnvDTE.vsCommandExecOption.vsCommandExecOptionDoDefault Then
                Dim command As String = cmdName

                Select Case command
                    Case Is = "MultiLangDotNet.Connect.MultiLang"
                        ' Reopens the window if the user closed it. If no window was created, the
                        ' exception is shown in frmError.
                        AddInToolWindow.Visible = True
                        controlToolWindow.SelectedViaAddInMenu()

                        handled = True
                End Select
            End If
        Catch e As System.Exception
            Dim fErr As frmError = New frmError
            fErr.ShowError(e, "Unhandled error")
        End Try
    End Sub

    Sub QueryStatus(ByVal cmdName As String, ByVal neededText As EnvDTE.vsCommandStatusTextWanted, ByRef statusOption As EnvDTE.vsCommandStatus, ByRef commandText As Object) Implements EnvDTE.IDTCommandTarget.QueryStatus
        Try

            ' statusOption is set only when no caption text is requested; other requests leave it
            ' as passed in.
            If neededText = EnvDTE.vsCommandStatusTextWanted.vsCommandStatusTextWantedNone Then
                Dim command As String = cmdName

                Select Case command
                    Case Is = "MultiLangDotNet.Connect.MultiLang"
                        ' Supported and Enabled are separate flag bits, so adding them combines
                        ' them like Or.
                        statusOption = vsCommandStatus.vsCommandStatusSupported + vsCommandStatus.vsCommandStatusEnabled
                    Case Else
                        statusOption = EnvDTE.vsCommandStatus.vsCommandStatusUnsupported
                End Select
            End If

        Catch e As System.Exception
            Dim fErr As frmError = New frmError
            fErr.ShowError(e, "Unhandled error")
        End Try
    End Sub


End Class
