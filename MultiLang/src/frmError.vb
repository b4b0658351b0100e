' Shows an exception's type, message and stack trace with the version string in a modal dialog,
' and lets the user close it, save a plain-text report to a file, mail the report over SMTP, or
' open help. ShowError stores the exception and the extra text in fields, and ReportString and
' ml_UpdateControls read them later, so ShowError has to run before either report button is used.
' ml_UpdateControls relabels the controls whenever the runtime's language changes. Each caption is
' fetched by number, with an English fallback.
Option Strict On
Option Explicit On

Imports System.Text
Imports MlRuntime
Imports System.Web.Mail

Partial Public Class frmError

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.HelpProvider1.HelpNamespace = AddInSettings.HelpFileName
        ' The form subscribes here so that captions follow language changes even before ShowError
        ' is called.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private mExc As Exception
    Private mInfo As String

    Overloads Sub ShowError(ByVal Exc As Exception, ByVal AdditionalInfo As String)
        ' Kept for ReportString, which builds the saved or mailed text on demand.
        mExc = Exc
        mInfo = AdditionalInfo

        lblVersion.Text = VersionString
        lblDescription.Text = Exc.Message
        txtStackTrace.Text = Exc.StackTrace
        lblException.Text = Exc.GetType().ToString

        ' Removing first leaves exactly one subscription, since the constructor already added one;
        ' removing a handler that is not attached does nothing.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        ' Blocks until the user closes the dialog, so the handler stays attached only while it is
        ' visible.
        Me.ShowDialog()
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Function ReportString() As String
        Dim sb As New StringBuilder

        ' Layout: a heading, then date, version and exception lines, then Description, Additional
        ' Info and Stack Trace sections, each a caption, a blank line, the body and a blank line.
        sb.Append("Error in Multi-Language Add-In for VS.NET" & vbNewLine)
        sb.Append("Date:        " & Now() & vbCrLf)
        sb.Append("Version:     " & VersionString & vbCrLf)
        sb.Append("Exception:   " & mExc.GetType().ToString() & vbCrLf)
        sb.Append(vbCrLf)
        sb.Append("Description:" & vbCrLf)
        sb.Append(vbCrLf)
        sb.Append(mExc.Message & vbCrLf)
        sb.Append(vbCrLf)
        sb.Append("Additional Info:" & vbCrLf)
        sb.Append(vbCrLf)
        sb.Append(mInfo & vbCrLf)
        sb.Append(vbCrLf)
        sb.Append("Stack Trace:" & vbCrLf)
        sb.Append(vbCrLf)
        sb.Append(mExc.StackTrace & vbCrLf)

        ReportString = sb.ToString()
    End Function

    Private Sub btContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btContinue.Click
        Me.Close()
    End Sub

    Private Sub btReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btReport.Click
        Dim sfd As SaveFileDialog
        Dim fs As System.IO.FileStream

        sfd = New SaveFileDialog()
        ' The filter is fetched by number too; FilterIndex 1 preselects its first pair, the text
        ' files.
        sfd.Filter = MLString.ml_string(317, "txt files (*.txt)|*.txt|All files (*.*)|*.*")
        sfd.FilterIndex = 1
        sfd.RestoreDirectory = True
        sfd.FileName = "MlError.txt"
        Try

            If sfd.ShowDialog() = DialogResult.OK Then
                fs = CType(sfd.OpenFile, System.IO.FileStream)
                Dim sw As New System.IO.StreamWriter(fs)
                ' The Finally closes the writer and file even if Write throws, and the outer Catch
                ' then reports that failure.
                Try
                    sw.Write(ReportString())
                Finally
                    sw.Close()
                    fs.Close()
                End Try
            End If
        Catch ex As Exception
            ' Also catches errors from showing the dialog or opening the chosen file.
            clsMessage.ShowMessage(MLString.ml_string(318, "Error saving report.") & vbNewLine & _
             ex.Message, MessageBoxButtons.OK, MessageBoxIcon.None)
        End Try
    End Sub

    Private Sub btEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEmail.Click
        Dim m As MailMessage
        Try
            m = New MailMessage()
            m.To = "errors@addin-support.example"
            ' Sender and recipient are set to the same mailbox.
            m.From = m.To
            m.Subject = "Error in Multi-Language Add-In for Visual Studio.NET"
            m.Body = ReportString()
            SmtpMail.Send(m)
            clsMessage.ShowMessage(MLString.ml_string(320, "Email report sent"), MessageBoxButtons.OK, MessageBoxIcon.None)
        Catch ex As Exception
            ' If sending fails, the user is asked to save a report file and mail it by hand.
            clsMessage.ShowMessage(MLString.ml_string(321, "Error sending email.") & vbNewLine & _
             ex.Message & vbNewLine & vbNewLine & _
             MLString.ml_string(322, "Please save the information to a report file and ") & vbNewLine & _
             MLString.ml_string(323, "send it via email to errors@addin-support.example"), MessageBoxButtons.OK, MessageBoxIcon.None)
        End Try
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Try
            System.Windows.Forms.Help.ShowHelp(Me, AddInSettings.HelpFileName, Me.HelpProvider1.GetHelpKeyword(Me))
        Catch ex As Exception
            ' A failure to open help is shown in a second, nested error dialog.
            Dim f As New frmError
            f.ShowError(ex, "Unhandled error")
        End Try
    End Sub

    Private Sub txtStackTrace_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStackTrace.TextChanged

    End Sub

    Private Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(94, "Multi-Language Add-In for Visual Studio.NET")
        btContinue.Text = MLString.ml_string(101, "Continue")
        btEmail.Text = MLString.ml_string(103, "Email Report")
        btHelp.Text = MLString.ml_string(44, "Help")
        btReport.Text = MLString.ml_string(102, "Save Report")
        lblDescriptionCaption.Text = MLString.ml_string(100, "Description")
        lblEceptionCaption.Text = MLString.ml_string(104, "Exception")
        lblProgramError.Text = MLString.ml_string(95, "Program Error")
        lblStackCaption.Text = MLString.ml_string(98, "Stack Trace")
        lblVersion.Text = VersionString
        lblVersionCaption.Text = MLString.ml_string(96, "Version")

        ' mExc is Nothing until ShowError runs, so the stack trace is only restored once an
        ' exception is set.
        If mExc IsNot Nothing Then txtStackTrace.Text = mExc.StackTrace

    End Sub

End Class
