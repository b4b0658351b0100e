Imports System.Net.Sockets
Imports System.Net
Imports System.Text

Module modUDP

    ''' <summary>
    ''' Shared by the sender and the listener thread; TerminateAndLogOff closes it and sets it to
    ''' Nothing.
    ''' </summary>
    Private m_Client As UdpClient
    Private m_Port As Integer
    Private m_MyLogonDate As String
    Private m_MyLogonTime As String
    Private m_Timer As System.Threading.Timer
    Private m_szHostName As String

    Private m_GroupAddress As IPAddress
    Private m_LocalHost As IPHostEntry
    Private m_RemoteEP As IPEndPoint

    ''' <summary>
    ''' Peers seen on the multicast group, one entry per IP address string; filled by the listener
    ''' thread and counted by TimerMethod.
    ''' </summary>
    Public LoggedOnUsers As ArrayList

    ''' <summary>
    ''' Packets are ASCII text: command|date|time|license key|host name, in enumParts order.
    ''' </summary>
    Private Const aclPDU_PARAM_SEPARATOR As Char = "|"c
    Private Const aclPDU_COMMAND_REQUEST_LOGOFF As String = "LOGOFF"
    Private Const aclPDU_COMMAND_REQUEST_UPDATE As String = "REQUEST_UPDATE"
    Private Const aclPDU_COMMAND_REPLY_UPDATE As String = "REPLY_UPDATE"

    Private Delimiters As Char() = {aclPDU_PARAM_SEPARATOR}

    Private Enum enumParts
        epCOMMAND
        epLOGON_DATE
        epLOGON_TIME
        epLICENSE_KEY
        epHOST_NAME
    End Enum

    Public Sub InitializeAndLogOn(Optional ByVal Port As Integer = 1261)

        m_Port = Port
        m_MyLogonDate = Now().ToShortDateString
        m_MyLogonTime = Now().ToShortTimeString
        m_szHostName = Dns.GetHostName
        m_LocalHost = Dns.GetHostByName(m_szHostName)

        Try
            If m_Client Is Nothing Then
                m_Client = New UdpClient(Port)
                m_GroupAddress = IPAddress.Parse("224.0.0.1")
                m_Client.JoinMulticastGroup(m_GroupAddress)
                m_RemoteEP = New IPEndPoint(m_GroupAddress, m_Port)

                Dim m_Thread As New System.Threading.Thread(AddressOf ListenerThreadMain)
                m_Thread.Start()
            End If

            LoggedOnUsers = New ArrayList

            Dim strParts() As String

            ReDim strParts(4)
            strParts(enumParts.epCOMMAND) = aclPDU_COMMAND_REQUEST_UPDATE
            strParts(enumParts.epLOGON_DATE) = m_MyLogonDate
            strParts(enumParts.epLOGON_TIME) = m_MyLogonTime
            strParts(enumParts.epLICENSE_KEY) = AddInSettings.LicenseKey
            strParts(enumParts.epHOST_NAME) = m_LocalHost.HostName

            SendData(strParts)

            ' Due time 5000 ms and period -1 make TimerMethod run once, so only replies arriving
            ' within those five seconds are counted.
            m_Timer = New System.Threading.Timer(AddressOf TimerMethod, Nothing, 5000, -1)

        Catch exxx As Exception
        End Try

    End Sub

    Public Sub TerminateAndLogOff()
        ' Closing the client makes the listener thread's blocking Receive throw, which ends its
        ' loop through the Catch.
        If Not (m_Client Is Nothing) Then
            m_Client.Close()
            m_Client = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Bytes is Cmd.Length + 1 long because VB array bounds are inclusive; ASCII encodes one byte
    ''' per character (non-ASCII ones become ?), so Len equals Cmd.Length and only those bytes are
    ''' sent to the group.
    ''' </summary>
    Private Sub SendData(ByVal ParamArray strParts() As String)
        Dim Cmd As String = String.Join(aclPDU_PARAM_SEPARATOR, strParts)
        Dim Bytes(Cmd.Length) As Byte

        Dim Encoder As Encoding
        Encoder = Encoding.ASCII

        Dim Len As Integer
        Len = Encoder.GetBytes(Cmd.ToCharArray(), 0, Cmd.Length, Bytes, 0)

        Dim Sent As Integer = m_Client.Send(Bytes, Len, m_RemoteEP)

    End Sub

    ''' <summary>
    ''' Loops until Receive throws. A packet needs at least four fields and our own license key,
    ''' otherwise it is ignored. LOGOFF removes the sender's IP; REPLY_UPDATE adds or updates it;
    ''' REQUEST_UPDATE does the same and answers with REPLY_UPDATE.
    ''' </summary>
    Private Sub ListenerThreadMain()
        Dim CmdString As String
        Dim Remote As IPEndPoint
        Dim Bytes As Byte()

        Try

            Dim Encoder As Encoding
            Encoder = Encoding.ASCII

            While (True)
                Bytes = m_Client.Receive(Remote)
                CmdString = Encoder.GetString(Bytes)

                Dim Parts As String() = CmdString.Split(Delimiters)
                ' Length > 3 guarantees date, time and key are present; the host name is optional
                ' and checked separately.
                If Parts.Length > enumParts.epLICENSE_KEY Then
                    If Parts(enumParts.epLICENSE_KEY) = AddInSettings.LicenseKey Then
                        Select Case Parts(enumParts.epCOMMAND)
                        Case aclPDU_COMMAND_REQUEST_LOGOFF
                            RemoveUser(Remote.Address.ToString)
                        Case aclPDU_COMMAND_REPLY_UPDATE
                            Dim oUser As clsLoggedOnUser
                            oUser = AddUser(Remote.Address.ToString)
                            oUser.LogOnDate = Parts(enumParts.epLOGON_DATE)
                            oUser.LogOnTime = Parts(enumParts.epLOGON_TIME)
                            If Parts.Length > enumParts.epHOST_NAME Then oUser.HostName = Parts(enumParts.epHOST_NAME)
                        Case aclPDU_COMMAND_REQUEST_UPDATE
                            Dim oUser As clsLoggedOnUser

                            oUser = AddUser(Remote.Address.ToString)
                            oUser.LogOnDate = Parts(enumParts.epLOGON_DATE)
                            oUser.LogOnTime = Parts(enumParts.epLOGON_TIME)
                            If Parts.Length > enumParts.epHOST_NAME Then oUser.HostName = Parts(enumParts.epHOST_NAME)

                            ' The sender is recorded even when it is this machine; only the reply
                            ' is skipped when its address is one of the local host's addresses, so
                            ' a machine does not answer itself.
                            Dim bIsMe As Boolean = False
                            Dim oIP As IPAddress

                            For Each oIP In m_LocalHost.AddressList
                                If oIP.Equals(Remote.Address) Then
                                    bIsMe = True
                                    Exit For
                                End If
                            Next

                            If bIsMe = False Then

                                Dim strParts() As String

                                ReDim strParts(4)
                                strParts(enumParts.epCOMMAND) = aclPDU_COMMAND_REPLY_UPDATE
                                strParts(enumParts.epLOGON_DATE) = m_MyLogonDate
                                strParts(enumParts.epLOGON_TIME) = m_MyLogonTime
                                strParts(enumParts.epLICENSE_KEY) = AddInSettings.LicenseKey
                                strParts(enumParts.epHOST_NAME) = m_LocalHost.HostName

                                SendData(strParts)

                            End If
                        End Select
                    End If
                End If
            End While

        Catch exThreadMain As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs once on a timer thread. More users than mLicenseCount shows a warning and clears
    ''' IsLicensed; with the default texts, count 2 and 3 users reads "You have 2 licenses ... 3
    ''' concurrent users have been detected." Errors are shown in the error form.
    ''' </summary>
    Private Sub TimerMethod(ByVal state As Object)
        Try
            If LoggedOnUsers.Count > mLicenseCount Then
                clsMessage.ShowMessage(MLString.ml_string(349, "You have ") & CStr(mLicenseCount) & MLString.ml_string(298, " license") & IIf(mLicenseCount > 1, MLString.ml_string(299, "s"), "") & MLString.ml_string(350, " for the Multi-Language Add-In.") & vbCrLf & _
                                       LoggedOnUsers.Count & MLString.ml_string(351, " concurrent user") & IIf(LoggedOnUsers.Count > 1, MLString.ml_string(299, "s"), "") & MLString.ml_string(352, " have been detected."), _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                IsLicensed = False
            End If
        Catch exxx As Exception
            Dim oErrorForm As New frmError
            oErrorForm.ShowError(exxx, "Unhandled error")
        End Try
    End Sub

    ''' <summary>
    ''' Linear search comparing IP address strings; returns Nothing when absent.
    ''' </summary>
    Private Function FindUser(ByVal strIPAddr As String) As clsLoggedOnUser
        Dim oUser As clsLoggedOnUser

        For Each oUser In LoggedOnUsers
            If oUser.IpAddress.Equals(strIPAddr) Then
                Return oUser
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Find-or-create, so repeated packets from one address keep a single entry.
    ''' </summary>
    Private Function AddUser(ByVal strIPAddr As String) As clsLoggedOnUser
        Dim oUser As clsLoggedOnUser
        oUser = FindUser(strIPAddr)
        If oUser Is Nothing Then
            oUser = New clsLoggedOnUser
            oUser.IpAddress = strIPAddr
            LoggedOnUsers.Add(oUser)
        End If

        Return oUser
    End Function

    ''' <summary>
    ''' Unknown addresses are ignored.
    ''' </summary>
    Private Sub RemoveUser(ByVal strIPAddr As String)
        Dim oUser As clsLoggedOnUser

        oUser = FindUser(strIPAddr)
        If Not (oUser Is Nothing) Then
            LoggedOnUsers.Remove(oUser)
        End If
    End Sub

End Module

''' <summary>
''' One peer as reported in its packets; every field keeps the received text.
''' </summary>
Class clsLoggedOnUser
    Public IpAddress As String
    Public LogOnDate As String
    Public LogOnTime As String
    Public HostName As String
End Class
