' Lance le stand-in stubs/smtp.py (serveur du support) sur le port que donne App.config,
' pour la durée des tests, avec le compte écrit dans Dialog1.vb.
Public Class ServeurSmtp
    Implements System.IDisposable

    ''' <summary>
    ''' Each fixture gets its own randomly named folder under the temp directory, and the script
    ''' receives it as its mail folder.
    ''' </summary>
    Public ReadOnly Maildir As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), System.IO.Path.GetRandomFileName())
    Private ReadOnly Serveur As System.Diagnostics.Process

    Public Sub New()
        ' The path climbs four directories from the test output folder to reach stubs/smtp.py.
        Dim Script = System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "smtp.py")
        ' A default SmtpClient takes its port from the application config, so the script listens
        ' on the port the dialog sends to.
        Dim Infos As New System.Diagnostics.ProcessStartInfo("/usr/bin/python3", String.Format("""{0}"" ""{1}"" YOUR_SMTP_USER YOUR_SMTP_PASSWORD {2}", Script, Maildir, New System.Net.Mail.SmtpClient().Port))
        Infos.UseShellExecute = False
        Infos.RedirectStandardOutput = True
        Serveur = System.Diagnostics.Process.Start(Infos)
        ' ReadLine blocks until the script writes its first line; anything other than "prêt",
        ' including Nothing at end of stream, throws, so no test runs before the server is ready.
        If Serveur.StandardOutput.ReadLine() <> "prêt" Then Throw New System.Exception("stubs/smtp.py n'a pas démarré.")
    End Sub

    Public Function Messages() As String()
        ' Each delivered message is one file in the "new" subfolder, so tests compare the list
        ' from before a send with the list after it.
        Return System.IO.Directory.GetFiles(System.IO.Path.Combine(Maildir, "new"))
    End Function

    Public Sub Dispose() Implements System.IDisposable.Dispose
        Serveur.Kill()
        ' Waiting after Kill means the process has exited before disposal returns.
        Serveur.WaitForExit()
    End Sub
End Class

''' <summary>
''' xUnit builds one ServeurSmtp for all tests in this class, so messages from earlier tests stay in
''' its folder.
''' </summary>
Public Class Dialog1Tests
    Implements IClassFixture(Of ServeurSmtp)

    Private ReadOnly Serveur As ServeurSmtp

    Public Sub New(Serveur As ServeurSmtp)
        Me.Serveur = Serveur
    End Sub

    ' Clique sur le bouton, ferme la boîte de message qu'il ouvre et rend son titre.
    Private Shared Function Cliquer(Bouton As System.Windows.Forms.Button) As String
        ' Titre stays Nothing if no modal form is found before PerformClick returns.
        Dim Titre As String = Nothing
        ' A Windows Forms timer ticks on the UI thread while the dialog shown by the click runs
        ' its own message loop; closing that dialog lets PerformClick return.
        Dim Minuteur As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler Minuteur.Tick,
            Sub()
                For Each Fenetre As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
                    If Fenetre.Modal Then
                        Titre = Fenetre.Text
                        Fenetre.Close()
                        Exit For
                    End If
                Next
            End Sub
        Minuteur.Start()
        Bouton.PerformClick()
        ' The timer is disposed once the click returns, so it stops closing later modal forms.
        Minuteur.Dispose()
        Return Titre
    End Function

    <Fact>
    Public Sub Ouvrir_AfficheLeTexteEtLImageDesRessources()
        Using Dialogue As New AlvoDex.Dialog1
            Dialogue.Show()
            Assert.True(Dialogue.Visible)
            Assert.Contains("Envoyer le rapport", Dialogue.Label1.Text)
            Assert.Equal(New System.Drawing.Size(16, 20), Dialogue.PictureBox1.Image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub Annuler_FermeAvecCancel()
        Dim Dialogue As New AlvoDex.Dialog1
        Dialogue.Show()
        Dialogue.Cancel_Button.PerformClick()
        Assert.Equal(System.Windows.Forms.DialogResult.Cancel, Dialogue.DialogResult)
        ' A form opened with Show is disposed when it closes, so this checks that Cancel really
        ' closed it.
        Assert.True(Dialogue.IsDisposed)
    End Sub

    <Fact>
    Public Sub Envoyer_LeRapportArriveAuServeurEtFermeAvecOK()
        ' The snapshot lets the test isolate its own message from messages sent by other tests.
        Dim Avant = Serveur.Messages()
        Dim Dialogue As New AlvoDex.Dialog1
        Dialogue.Show()
        Dialogue.TextBox1.Text = "jean.dupont@exemple.fr"
        Dialogue.TextBox2.Text = "Dupont Jean"
        Dialogue.RichTextBox1.Text = "Plantage au démarrage sous Windows 10"

        Assert.Equal("Confirmation d'envoi", Cliquer(Dialogue.OK_Button))
        Assert.Equal(System.Windows.Forms.DialogResult.OK, Dialogue.DialogResult)
        Assert.True(Dialogue.IsDisposed)
        Dim Nouveau = Assert.Single(Serveur.Messages().Except(Avant))
        ' The limit of 2 splits at the first blank line only, so blank lines inside the body stay
        ' in Parties(1).
        Dim Parties = System.IO.File.ReadAllText(Nouveau).Split(New String() {vbLf & vbLf}, 2, System.StringSplitOptions.None)
        Assert.Matches("(?m)^To: .*<support@bugreports\.example>$", Parties(0))
        Assert.Matches("(?m)^From: jean\.dupont@exemple\.fr$", Parties(0))
        Assert.Matches("(?m)^Subject: Rapport de Bug ", Parties(0))
        ' The body is expected to be Base64-encoded UTF-8 text.
        Dim Corps = System.Text.Encoding.UTF8.GetString(System.Convert.FromBase64String(Parties(1)))
        Assert.Contains("Plantage au démarrage sous Windows 10", Corps)
        Assert.Contains("Dupont Jean", Corps)
        Assert.Contains("[ jean.dupont@exemple.fr ]", Corps)
    End Sub

    <Fact>
    Public Sub AdresseVide_AfficheLErreurEtNEnvoieRien()
        Dim Avant = Serveur.Messages().Length
        Using Dialogue As New AlvoDex.Dialog1
            Dialogue.Show()
            Dialogue.RichTextBox1.Text = "Plantage"

            ' TextBox1 is never filled, so the click is expected to show an error box instead of
            ' sending.
            Assert.Equal("Erreur lors de l'envoi", Cliquer(Dialogue.OK_Button))
            ' Le dialogue reste ouvert avec le rapport tapé, pour réessayer.
            Assert.True(Dialogue.Visible)
            Assert.Equal("Plantage", Dialogue.RichTextBox1.Text)
            Assert.Equal(Avant, Serveur.Messages().Length)
        End Using
    End Sub
End Class
