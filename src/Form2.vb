' Builds an HTML e-mail from the form's name, e-mail, code and message fields and sends it over
' SMTP when Button1 is clicked. The form closes only after the send succeeds.
Imports System.Net.Mail

Public Class Form2
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim server = New SmtpClient
            Dim message = New MailMessage
            server.UseDefaultCredentials = False
            server.Credentials = New System.Net.NetworkCredential("SMTP_USERNAME", "SMTP_PASSWORD")
            ' SMTP_PORT and SMTP_HOST replace port 587 and the default host only when the variable
            ' is set, because an unset variable returns Nothing and the fallback applies.
            server.Port = If(Environment.GetEnvironmentVariable("SMTP_PORT"), 587)
            server.EnableSsl = True
            server.Host = If(Environment.GetEnvironmentVariable("SMTP_HOST"), "smtp.gmail.com")

            message.From = New MailAddress("mittente@posta.example")
            message.To.Add("supporto@domande.example")
            message.Subject = "Domanda di" + TextBox1.Text + " - " + TextBox2.Text
            message.IsBodyHtml = True
            ' Each field is HTML-encoded before vbLf is replaced, so the added br tags are not
            ' escaped. For example, "a<b" + vbLf + "c" becomes "a&lt;b<br>c".
            message.Body = "<html><body>Domanda di:" + System.Net.WebUtility.HtmlEncode(TextBox1.Text) + "<br>e-mail:" + System.Net.WebUtility.HtmlEncode(TextBox2.Text) + "<br>codice cliccatore:" + System.Net.WebUtility.HtmlEncode(TextBox3.Text) + "<br>messaggio:<br>" + System.Net.WebUtility.HtmlEncode(RichTextBox1.Text).Replace(vbLf, "<br>") + "</body></html>"
            server.Send(message)
            MsgBox("Grazie oer averci inviato la domanda ti risponderemo il prima possibile.")
            Me.Close()

        Catch ex As Exception
            ' Any failure, from connecting to authenticating, shows the full exception text and
            ' leaves the form open with the input intact.
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged

    End Sub
End Class
