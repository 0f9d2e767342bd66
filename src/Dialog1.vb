Imports System.Net.Mail
Public Class Dialog1
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        'Envoi du bug
        Dim ContenuMessage As New MailMessage

        Try

            'MAIL VERS L'ADMINISTRATEUR
            ContenuMessage.Subject = "Rapport de Bug de ZENRETIX SM 2 - Version 2.6"
            ' MailAddress lève une exception pour une adresse vide ou mal formée : le Catch
            ' ci-dessous demande alors de vérifier l'adresse.
            ContenuMessage.From = New MailAddress(TextBox1.Text) 'Expéditeur
            ContenuMessage.Body = "Contenu du message: " & RichTextBox1.Text & "    Nom/Prénom: " & TextBox2.Text & "    Envoyé par: [ " & TextBox1.Text & " ]"
            ContenuMessage.To.Add(New MailAddress("support@bugreports.example", "Crashs Analysis Service"))

            'MSN ou Hotmail
            ' Serveur et port: system.net/mailSettings/smtp/network dans App.config.
            Using Msn As New SmtpClient()
                ' SmtpClient passe en STARTTLS sur le port 587.
                Msn.EnableSsl = True
                Msn.Credentials = New System.Net.NetworkCredential("YOUR_SMTP_USER", "YOUR_SMTP_PASSWORD")
                Msn.Send(ContenuMessage)
            End Using
            MsgBox("Votre rapport à bien été envoyé! Nous y répondrons dans un délais de 48h.", MsgBoxStyle.Information, "Confirmation d'envoi")
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()

            ContenuMessage.To.Clear()
            ContenuMessage.Attachments.Clear()

        Catch ex As Exception
            ' Le dialogue reste ouvert pour corriger et réessayer sans perdre le rapport.
            If TypeOf ex Is SmtpException Then
                MsgBox("Impossible d'envoyer votre rapport : " & ex.GetBaseException().Message, MsgBoxStyle.Critical, "Erreur lors de l'envoi")
            Else
                MsgBox("Impossible d'envoyer votre rapport. Vérifiez l'exactitude de l'adresse e-mail, puis réessayez.", MsgBoxStyle.Critical, "Erreur lors de l'envoi")
            End If

            ContenuMessage.To.Clear()
            ContenuMessage.Attachments.Clear()

        End Try
    End Sub

End Class
