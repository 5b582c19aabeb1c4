Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports Applicazione_Magna
Imports NUnit.Framework

' Runs under the stand-in mail server (stubs/smtp_server.py), which sets SMTP_HOST, SMTP_PORT and SMTP_OUTBOX.
Public Class Form2Tests
    ''' <summary>
    ''' Directory where the mail server writes each received message as a file; the tests read every
    ''' file in it.
    ''' </summary>
    Private ReadOnly Outbox As String = Environment.GetEnvironmentVariable("SMTP_OUTBOX")

    Private Function ShowForm(name As String) As Form2
        Dim form As New Form2
        form.Show()
        form.Controls("TextBox1").Text = name
        form.Controls("TextBox2").Text = "anna@mail.example"
        form.Controls("TextBox3").Text = "C-42"
        ' The line feed and the "<" let the test check that the body turns line breaks into <br>
        ' and escapes markup.
        form.Controls("RichTextBox1").Text = "Quando aprite?" & vbLf & "E se x<y?"
        Return form
    End Function

    ' Clicks send and returns how many message boxes it showed: the box's modal loop keeps
    ' this timer running, and each tick closes those that are open.
    Private Function ClickSend(form As Form2) As Integer
        Dim boxes = 0
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick, Sub()
                                   ' ToList copies the modal forms first, because closing one
                                   ' changes Application.OpenForms during the loop.
                                   For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                       boxes += 1
                                       box.Close()
                                   Next
                               End Sub
        timer.Start()
        CType(form.Controls("Button1"), Button).PerformClick()
        timer.Dispose()
        Return boxes
    End Function

    <Test>
    Public Sub SendsTheQuestionToTheOutbox()
        ' A GUID in the name makes the message unique, so Single finds this test's mail among
        ' files left by earlier runs.
        Dim name = "Anna " & Guid.NewGuid().ToString("N")
        Dim form = ShowForm(name)

        Assert.AreEqual(1, ClickSend(form))

        Dim mail = Directory.GetFiles(Outbox).Select(AddressOf File.ReadAllText).Single(Function(m) m.Contains(name))
        StringAssert.Contains("Subject: Domanda di" & name & " - anna@mail.example", mail)
        StringAssert.Contains("Content-Type: text/html", mail)
        ' The vbLf becomes "<br>" and "x<y" becomes "x&lt;y".
        StringAssert.Contains("Domanda di:" & name & "<br>e-mail:anna@mail.example<br>codice cliccatore:C-42<br>messaggio:<br>Quando aprite?<br>E se x&lt;y?</body></html>", mail)
        form.Close()
    End Sub

    <Test>
    Public Sub AFailedSendShowsTheErrorAndKeepsTheFormOpen()
        ' Port 0 lets the system choose a free port; once the listener stops, nothing listens
        ' there and a connection to it fails.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Dim smtpPort = Environment.GetEnvironmentVariable("SMTP_PORT")
        Dim form = ShowForm("Bruno")
        ' CreateDirectory makes sure the outbox exists, so the count taken before the click is
        ' valid.
        Dim sent = Directory.CreateDirectory(Outbox).GetFiles().Length
        Try
            Environment.SetEnvironmentVariable("SMTP_PORT", port.ToString())
            Assert.AreEqual(1, ClickSend(form))
        Finally
            ' Restored in Finally so later tests reach the mail server even if the assertion
            ' fails.
            Environment.SetEnvironmentVariable("SMTP_PORT", smtpPort)
        End Try

        ' The single message box was the error, and no file was added.
        Assert.AreEqual(sent, Directory.GetFiles(Outbox).Length)
        Assert.IsTrue(form.Visible)
        form.Close()
    End Sub
End Class
