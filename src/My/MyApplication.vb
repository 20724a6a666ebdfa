' Handles any exception that escapes the application by offering to mail an error report built
' from that exception. It then asks whether the program should keep running. The second prompt
' always appears, whether or not a report was sent.
Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_UnhandledException(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' Choosing OK builds and sends the report; Cancel skips straight to the continue
            ' prompt below.
            If MessageBox.Show("An internal error has occured within the program. Do you want to send the developer an error report?", "Error", MessageBoxButtons.OKCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.OK Then
                Dim SendMessage As New System.Net.Mail.MailMessage()
                Dim Client As New System.Net.Mail.SmtpClient("smtp.gmail.com")
                Dim EmailAddress As String
                EmailAddress = "developer@mail.example"
                Client.Credentials = New System.Net.NetworkCredential("developer@mail.example", "YOUR_SMTP_PASSWORD")
                SendMessage.From = New System.Net.Mail.MailAddress(EmailAddress, "Boot Animation Factory Error Report")
                SendMessage.To.Add(EmailAddress)
                ' Chr(13) & Chr(10) puts each field on its own line. The inner-exception slot
                ' stays empty when there is no inner exception, so its message is never read from
                ' Nothing.
                SendMessage.Body = String.Format("Exception message: {0}" & Chr(13) & Chr(10) & "Inner exception: {1}" & Chr(13) & Chr(10) & "Source: {2}" & Chr(13) & Chr(10) & "Stack trace: {3}" & Chr(13) & Chr(10) & "Target site: {4}", e.Exception.Message, If(e.Exception.InnerException IsNot Nothing, e.Exception.InnerException.Message, String.Empty), e.Exception.Source, e.Exception.StackTrace, e.Exception.TargetSite)
                Client.EnableSsl = True
                ' Port 587 with EnableSsl set upgrades the plain SMTP connection to TLS before
                ' sending.
                Client.Port = 587
                Client.Send(SendMessage)
            End If
            ' Button2 is the default, so pressing Enter picks No and ends the program.
            If MessageBox.Show("Do you want Boot Animation Factory to continue with execution?", "Boot Animation Factory", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                e.ExitApplication = False
            Else
                e.ExitApplication = True
                ' Mono's Visual Basic runtime goes on after ExitApplication, so the program is ended here.
                End
            End If
        End Sub

    End Class
End Namespace
