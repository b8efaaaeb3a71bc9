' Contre les serveurs de test de stubs/servers.sh (dossier /tmp/testi).
Public Class MesuresTests
    Private Const FichierServi = "/tmp/testi/www/test.tsti"
    Private Const ServeurFtp = "/tmp/testi/ftp/test.tsti"
    Private Const JournalFtp = "/tmp/testi/ftp.log"
    ''' <summary>
    ''' This host is typed into FrmPara's TextBox5 by LeDelaiEstReleveEtMoyenne so that the pings go
    ''' to the delayed responder.
    ''' </summary>
    Private Const HoteDistant = "192.168.254.2"

    ''' <summary>
    ''' The tests wait for at least two points before reading the speed or delay labels.
    ''' </summary>
    Private Function Points(frm As FrmMain) As Integer
        Return frm.Chart1.Series("Series1").Points.Count
    End Function

    <Fact>
    Public Sub LeTelechargementReleveLaVitesseJusquALAnnulation()
        ' This call is made only so that the test file's folder exists, because the download
        ' writes its file there.
        FichierDeTest()
        Using frm = Ouvrir()
            frm.ToolStripButton2.PerformClick()
            Assert.True(Attendre(Function() Points(frm) >= 2, 30), frm.TextBox1.Text)
            ' The speed is read while the download still runs and is given in bytes per second: 3
            ' MiB/s shows as 3 145 728, which lies in the accepted 2 500 000 to 4 000 000 band.
            Dim vitesse = CDbl(frm.Label15.Text)
            Annuler(frm)
            ' nginx envoie à 3 Mio/s (3 145 728 o/s).
            Assert.InRange(vitesse, 2500000, 4000000)
        End Using
    End Sub

    ''' <summary>Les envois que le serveur FTP a reçus en entier : (octets, secondes) de chacun.</summary>
    Private Function EnvoisRecus() As List(Of Double())
        ' Each STOR line with completed=1 becomes a pair of bytes and seconds, so other lines are
        ' skipped. The invariant culture keeps "2.5" parsing the same on any locale.
        Return (From ligne In IO.File.ReadAllLines(JournalFtp)
                Let m = Text.RegularExpressions.Regex.Match(ligne, "STOR .* completed=1 bytes=(\d+) seconds=([\d.]+)")
                Where m.Success
                Select {Double.Parse(m.Groups(1).Value, Globalization.CultureInfo.InvariantCulture), Double.Parse(m.Groups(2).Value, Globalization.CultureInfo.InvariantCulture)}).ToList()
    End Function

    <Fact>
    Public Sub LEnvoiDeposeLeFichierSurLeServeurFtp()
        ' Writing 3 000 000 zero bytes lets the received size be compared exactly with envoi(0).
        IO.File.WriteAllBytes(FichierDeTest(), New Byte(2999999) {})
        IO.File.Delete(ServeurFtp)
        ' Uploads logged before this test are counted, so the entry at index avant of a later list
        ' is the one this test triggers.
        Dim avant = EnvoisRecus().Count
        Using frm = Ouvrir()
            frm.ToolStripButton3.PerformClick()
            Assert.True(Attendre(Function() EnvoisRecus().Count > avant, 60), frm.TextBox1.Text)
            Dim vitesse = CDbl(frm.Label15.Text)
            Annuler(frm)
            Assert.True(Points(frm) >= 2 AndAlso IO.File.Exists(ServeurFtp), frm.TextBox1.Text)
            ' Le fichier arrive une fois, entier, et la vitesse moyenne affichée est celle de l'envoi.
            Dim envoi = EnvoisRecus()(avant)
            Assert.Equal(3000000.0, envoi(0))
            ' The displayed speed must lie between 0.75 and 1.5 times the server's own rate. For
            ' example, 3 000 000 bytes in 2 s gives 1 500 000 bytes/s, so anything from 1 125 000
            ' to 2 250 000 passes.
            Assert.InRange(vitesse, 0.75 * envoi(0) / envoi(1), 1.5 * envoi(0) / envoi(1))
        End Using
    End Sub

    <Fact>
    Public Sub LeDelaiEstReleveEtMoyenne()
        ' L'hôte distant de stubs/servers.sh répond 200 ms après chaque ping.
        Global.TestI.My.MyProject.Forms.FrmPara.TextBox5.Text = HoteDistant
        Try
            Using frm = Ouvrir()
                ' Both labels are blanked so that CDbl fails if the measurement never writes them,
                ' since the wait only checks the point count.
                frm.Label29.Text = ""
                frm.Label31.Text = ""
                frm.ToolStripButton4.PerformClick()
                Assert.True(Attendre(Function() Points(frm) >= 2, 30), frm.TextBox1.Text)
                Assert.InRange(CDbl(frm.Label29.Text), 190, 400)
                Assert.InRange(CDbl(frm.Label31.Text), 190, 400)
                Annuler(frm)
            End Using
        Finally
            ' Setting the default instance to Nothing disposes it, so the next test gets a fresh
            ' FrmPara instead of this host.
            Global.TestI.My.MyProject.Forms.FrmPara = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Le réglage, saisi dans FrmPara, fait échouer la relève du bouton avec ce statut en rouge,
    ''' arrête les minuteries des relèves et rend les boutons de départ.
    ''' </summary>
    Private Sub EchecAvecLeReglage(regler As Action(Of FrmPara), bouton As Func(Of FrmMain, ToolStripButton), statut As String)
        ' The setting goes into the default FrmPara before FrmMain opens, and FrmMain reads it
        ' again at each measurement.
        regler(Global.TestI.My.MyProject.Forms.FrmPara)
        Try
            Using frm = Ouvrir()
                bouton(frm).PerformClick()
                Assert.True(Attendre(Function() frm.StatutLabel.Text = "Statut : " & statut, 30), frm.TextBox1.Text)
                Assert.Equal(Color.Red, frm.StatutLabel.ForeColor)
                ' Both timers must be stopped, not just the one the failing measurement started.
                Assert.False(frm.TimerRelev.Enabled OrElse frm.TimerDelai.Enabled)
                Assert.True(BoutonsDeDepart(frm))
            End Using
        Finally
            ' The failing setting is discarded with its form, so it cannot leak into later tests.
            Global.TestI.My.MyProject.Forms.FrmPara = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub LeMotDePasseSaisiDansLesParametresSertALEnvoi()
        ' A served file is copied in so that the upload has something to send and the failure
        ' comes from the password.
        IO.File.Copy(FichierServi, FichierDeTest(), True)
        EchecAvecLeReglage(Sub(para) para.TextBox4.Text = "mauvais", Function(frm) frm.ToolStripButton3, "Echec de l'envoie fichier de test")
    End Sub

    <Fact>
    Public Sub UnLienSansFichierArreteLeTelechargementEnErreur()
        EchecAvecLeReglage(Sub(para) para.TextBox1.Text = "http://localhost:8080/absent.tsti", Function(frm) frm.ToolStripButton2, "Erreur de connexion au serveur de test")
    End Sub

    <Fact>
    Public Sub UnDossierDeTestAbsentArreteLeTelechargementEnErreur()
        Dim fichier = FichierDeTest()
        ' The action changes no FrmPara field. It deletes the test file's folder, which is
        ' everything before the last backslash, so the download has nowhere to write.
        EchecAvecLeReglage(Sub(para) IO.Directory.Delete(fichier.Remove(fichier.LastIndexOf("\")), True), Function(frm) frm.ToolStripButton2, "Echec du téléchargement du fichier de test")
    End Sub

    <Fact>
    Public Sub UnHoteIntrouvableArreteLeDelaiEnErreur()
        EchecAvecLeReglage(Sub(para) para.TextBox5.Text = "hote.invalid", Function(frm) frm.ToolStripButton4, "Echec de connexion")
    End Sub

    <Fact>
    Public Sub UnServeurFtpQuiTombeArreteLEnvoiEnErreur()
        IO.File.Copy(FichierServi, FichierDeTest(), True)
        Using frm = Ouvrir()
            frm.ToolStripButton3.PerformClick()
            Try
                ' The test waits for TimerRelev so that the FTP server, found by the pid it wrote,
                ' is killed during the measurement.
                Assert.True(Attendre(Function() frm.TimerRelev.Enabled, 60), frm.TextBox1.Text)
                Process.Start("kill", IO.File.ReadAllText("/tmp/testi/ftp.pid")).WaitForExit()
                Assert.True(Attendre(Function() frm.StatutLabel.Text = "Statut : Echec de l'envoie fichier de test", 30), frm.TextBox1.Text)
                Assert.False(frm.TimerRelev.Enabled)
            Finally
                ' Running servers.sh again brings the test servers back for later tests. The
                ' script is found five folders above the test binaries.
                Process.Start("bash", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/servers.sh")).WaitForExit()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub LeChronometrePasseDe59SecondesALaMinuteSuivante()
        Using frm = Ouvrir()
            ' The clock is set to 00:00:59, and one tick is run through reflection because
            ' Timer1_Tick is not public. The seconds must carry over into 00:01:00.
            frm.s.Text = "59"
            frm.m.Text = "00"
            frm.h.Text = "00"
            GetType(FrmMain).GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {frm.Timer1, EventArgs.Empty})
            Assert.Equal("00:01:00", frm.Label18.Text)
        End Using
    End Sub
End Class
