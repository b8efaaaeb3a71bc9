' Measures the network in three ways: download speed over HTTP, upload speed over FTP, and ping
' round-trip time to a host. Each test runs on its own BackgroundWorker, started from a toolbar
' button and stopped by the shared cancel button. Workers make every UI change through Me.Invoke
' and share form fields with the WebClient event handlers and the UI timers: bytesIn for
' downloads, byteTransfer for uploads and miliSeconds for pings. Timer1 drives an hh:mm:ss clock
' whose text, temps, labels each chart point. A failure goes through erreur, which restores the
' buttons; a cancelled worker restores them in its RunWorkerCompleted handler.
Imports System.Threading
Public Class FrmMain
#Region "Variables"
    ''' <summary>
    ''' moy is the running sum of download speed samples in bytes per second and nbeMoy is their
    ''' count. The average shown is moy / nbeMoy.
    ''' </summary>
    Dim moy = 0
    Dim nbeMoy = 0
    ''' <summary>
    ''' Read once when the form is built. Each worker reads it again on the UI thread before it
    ''' starts. Only BWDelai uses it, as the Thread.Sleep pause in milliseconds between pings.
    ''' </summary>
    Dim delai = FrmPara.NumericUpDown1.Value
    ''' <summary>
    ''' The same WebClient instance carries every restart of the download. Its progress and
    ''' completion events arrive in client_ProgressChanged and client_DownloadCompleted.
    ''' </summary>
    Private WithEvents wc As New System.Net.WebClient()
    ''' <summary>
    ''' bytesIn is written by client_ProgressChanged and read twice per sample by the download
    ''' worker. totalBytes holds the size reported by the same event.
    ''' </summary>
    Dim bytesIn As Double
    Dim totalBytes As Double
    ''' <summary>
    ''' Set to 1 by client_DownloadCompleted when a download ends normally. The worker restarts the
    ''' download and clears it back to 0.
    ''' </summary>
    Dim telecharger = 0
    ''' <summary>
    ''' The error of a download that failed, set by client_DownloadCompleted. The download worker
    ''' ends in erreur on it.
    ''' </summary>
    Dim erreurTelechargement As Exception = Nothing
    ''' <summary>
    ''' GO stays at 1 until the first download sample starts Timer1, so the clock counts from the
    ''' first measurement and not from the button click.
    ''' </summary>
    Dim GO = 1
    ''' <summary>
    ''' One-shot flags, each switched to 0 after acting once. t1 shows the restart status once per
    ''' completed download. t2 at 0 hides the progress status during the countdown. t3 and t4 switch
    ''' the icon once per pass and are re-armed by the completion handler.
    ''' </summary>
    Dim t1 = 1
    Dim t2 = 1
    Dim t3 = 1
    Dim t4 = 1
    ''' <summary>
    ''' RV1 and RV2 are the two reads of bytesIn taken 500 ms apart. SizeE is the speed derived from
    ''' them.
    ''' </summary>
    Dim RV1 As Double = 0
    Dim RV2 As Double = 0
    Dim SizeE As Double = 0
    ''' <summary>
    ''' Removes the last 10 characters of the executable path and appends the test file name. The
    ''' download writes this file and the upload test reads it back, so an upload needs the file to
    ''' exist already; otherwise ReadAllBytes throws and the pass ends in erreur.
    ''' </summary>
    Dim path As String = Application.ExecutablePath.Remove(Application.ExecutablePath.Length - 10) & "\Fichier de test.tsti"
    ''' <summary>
    ''' lien, lien2 and lienD are the download, upload and ping targets. Each is read here when the
    ''' form is built and read again by its worker.
    ''' </summary>
    Dim lien As String = FrmPara.TextBox1.Text
    Dim lien2 As String = FrmPara.TextBox2.Text
    ''' <summary>
    ''' Holds the last clock text written by Timer1_Tick. All three tests use it as the X label of
    ''' chart points.
    ''' </summary>
    Dim temps = "00:00:00"
    ''' <summary>
    ''' Counted up by TimerDelai during a ping, then overwritten with the Stopwatch result once the
    ''' ping ends.
    ''' </summary>
    Dim miliSeconds As Integer = 0
    Dim lienD = FrmPara.TextBox5.Text
    ''' <summary>
    ''' Alternates between 0 and 1 in TimerRelev_Tick, so a speed sample is completed on every
    ''' second tick.
    ''' </summary>
    Dim tick = 0
    ''' <summary>
    ''' Offset of the last 1024-byte chunk written by the upload loop. TimerRelev_Tick reads it to
    ''' compute upload speed.
    ''' </summary>
    Dim byteTransfer As Double

    ''' <summary>
    ''' Second set of counters, used by the upload test. BWDelai reuses moy2 and nbeMoy2 as the sum
    ''' and count of ping times in milliseconds.
    ''' </summary>
    Dim moy2 = 0
    Dim nbeMoy2 = 0
    Dim bytesIn2 As Double
    Dim totalBytes2 As Double
    Dim telecharger2 = 0
    Dim GO2 = 1
    Dim tI = 1
    Dim tII = 1
    ''' <summary>
    ''' tIII and tIV are the upload loop's one-shot flags, re-armed to 1 after each full pass over
    ''' the file.
    ''' </summary>
    Dim tIII = 1
    Dim tIV = 1
    Dim RVI As Double = 0
    Dim RVII As Double = 0
    Dim SizeE2 As Double = 0
#End Region

#Region "Form"
    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
#End Region

#Region "Général"
    ''' <summary>
    ''' Appends one line to the log and scrolls so the newest entry stays visible. It touches
    ''' TextBox1, so workers call it through Me.Invoke.
    ''' </summary>
    Public Sub Entrer(txt As String)
        TextBox1.AppendText(txt & Environment.NewLine)
        TextBox1.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Workers call this through Me.Invoke, so it runs on the UI thread and its own Me.Invoke calls
    ''' run directly. An empty statut leaves the status label unchanged. It stops the clock and the
    ''' upload and delay timers, re-enables the three start buttons and disables cancel, since a
    ''' worker that exits here does not report Cancelled.
    ''' </summary>
    Public Sub erreur(exeption As String, statut As String)
        Timer1.Stop()
        TimerRelev.Stop()
        TimerDelai.Stop()
        TextBox1.AppendText("[Erreur] : " & exeption)
        TextBox1.ScrollToCaret()
        If statut = "" Then
        Else
            StatutLabel.Text = "Statut : " & statut
            StatutLabel.ForeColor = Color.Red
        End If

        Me.Invoke(Sub() Me.ToolStripButton2.Enabled = True)
        Me.Invoke(Sub() Me.ToolStripButton3.Enabled = True)
        Me.Invoke(Sub() Me.ToolStripButton4.Enabled = True)
        Me.Invoke(Sub() Me.ToolStripProgressBar1.Visible = False)
        Me.Invoke(Sub() Me.ToolStripButton1.Enabled = False)
        Me.Invoke(Sub() Me.PictureBox1.Image = My.Resources.erreurICO)
    End Sub
#End Region

#Region "Relève de la vitesse (Download)"
    ''' <summary>
    ''' Runs the download test on the worker thread. It checks the network, probes the URL for a
    ''' size, starts the asynchronous download and then loops. Each loop pass either restarts a
    ''' finished download or takes one speed sample over about one second. The loop ends only on
    ''' cancellation, a download error or an exception.
    ''' </summary>
    Private Sub BWDownload_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWDownload.DoWork
        'Préparations diverses 
        Me.Invoke(Sub() PictureBox1.Image = My.Resources.fichier)
        Me.Invoke(Sub() StatutLabel.Text = "Statut : Préparation ...")
        Me.Invoke(Sub() StatutLabel.ForeColor = Color.Black)
        Me.Invoke(Sub() Entrer("Préparation pour la relève de vitesse ..."))
        Me.Invoke(Sub() ToolStripProgressBar1.Visible = False)
        ' Read on the UI thread so that FrmPara is the instance the user edited, as for the
        ' credentials in the upload loop.
        Me.Invoke(Sub() lien = FrmPara.TextBox1.Text)
        Me.Invoke(Sub() delai = FrmPara.NumericUpDown1.Value)
        ' Every counter and flag is reset, so a new run does not average with the samples of a
        ' previous one.
        moy = 0
        nbeMoy = 0
        ' Timer1_Tick counts on from these digits, so the clock restarts at 00:00:00.
        Me.Invoke(Sub() s.Text = "00")
        Me.Invoke(Sub() m.Text = "00")
        Me.Invoke(Sub() h.Text = "00")
        bytesIn = 0
        totalBytes = 0
        telecharger = 0
        erreurTelechargement = Nothing
        GO = 1
        t1 = 1
        t2 = 1
        t3 = 1
        t4 = 1
        RV1 = 0
        RV2 = 0
        SizeE = 0
        Me.Invoke(Sub() ToolStripProgressBar1.Value = 0)
        Me.Invoke(Sub() Chart1.Series("Series1").Points.Clear())
        Me.Invoke(Sub() Entrer("Préparation pour la relève de vitesse [Terminé]"))

        'Lancement des testes
        Me.Invoke(Sub() ToolStripProgressBar1.Visible = False)
        Me.Invoke(Sub() StatutLabel.Text = "Statut : Connexion ...")
        Me.Invoke(Sub() StatutLabel.ForeColor = Color.Black)
        Me.Invoke(Sub() Entrer("Vérification de la possibilité de connexion à Internet ..."))
        ' IsAvailable only reports whether a network connection is up. Leaving through erreur,
        ' without setting e.Cancel, means RunWorkerCompleted does nothing and erreur restores the
        ' buttons.
        If My.Computer.Network.IsAvailable Then
            'Test de la possibilité de connexion(Ordinateur avec réseau défini)
        Else
            Me.Invoke(Sub() erreur("Aucune possibilité de connexion détécté.", ""))
            Exit Sub
        End If
        Me.Invoke(Sub() Entrer("Vérification de la possibilité de connexion à Internet [Terminé]"))
        Me.Invoke(Sub() Entrer("Vérification de l'état de la connexion à Internet ..."))
        Try
            'Test de la connexion Internet (Ordinateur connecté à l'équipement réseau et l'a connexion Internet)
            If My.Computer.Network.Ping(ConfigurationManager.AppSettings("HoteConnexionInternet")) Then
                'Connexion fonctionnelle
            End If
        Catch ex As Exception
            Me.Invoke(Sub() erreur(ex.Message, "Echec de connexion"))
            Exit Sub
        End Try
        Me.Invoke(Sub() Entrer("Vérification de l'état de la connexion à Internet [Terminé]"))

        Me.Invoke(Sub() Entrer("Connexion au serveur de test (" & lien & ") ..."))
        Dim request As System.Net.HttpWebRequest
        Dim response As System.Net.HttpWebResponse = Nothing
        Dim _FileStatus As String = ""
        Dim _URLType As String = ""
        Dim _TotalBytes As Double = 0
        Try
            ' This request is used only to read the response headers; the response is closed at
            ' once. GetResponse throws a WebException for error statuses, which is caught below.
            request = System.Net.HttpWebRequest.Create(lien)
            response = request.GetResponse()
            _URLType = response.ContentType
            _FileStatus = response.StatusDescription
            _TotalBytes = response.ContentLength
            response.Close()

            'Test de validité du lien
            If _TotalBytes = -1 Then
                'Lien non valide
                Me.Invoke(Sub() erreur("L'adresse du serveur '" & lien & "' ne contient pas de fichier de test.", "Adresse du serveur de test non conforme"))
                Exit Sub
            End If
        Catch ex As Exception
            'Lien non valide
            Me.Invoke(Sub() erreur(ex.Message, "Erreur de connexion au serveur de test"))
            Exit Sub
        End Try
        Me.Invoke(Sub() Entrer("Connexion au serveur de test (" & lien & ") [Terminé]"))

        'Lancement du téléchargement
        Me.Invoke(Sub() Entrer("Lancement du téléchargement du fichier de test (" & lien & ") ..."))
        Try
            ' DownloadFileAsync returns at once and overwrites the file at path. Only errors
            ' raised while starting are caught here; transfer errors arrive later through
            ' erreurTelechargement.
            wc.DownloadFileAsync(New Uri(lien), path)
        Catch ex As Exception
            Me.Invoke(Sub() erreur(ex.Message, "Echec du téléchargement du fichier de test"))
            Exit Sub
        End Try
        t2 = 0

        Me.Invoke(Sub() Entrer("Lancement du téléchargement du fichier de test (" & lien & ") [Terminé]"))
        Me.Invoke(Sub() Entrer("Initialisation de la relève de données ..."))
        Me.Invoke(Sub() PictureBox1.Image = My.Resources.fichier)
        Me.Invoke(Sub() StatutLabel.Text = "Statut : Démarrage de la relève des données de vitesse (3s) ...")
        ' The download keeps running during this three-second countdown, so sampling begins about
        ' 3 s into the transfer.
        Thread.Sleep(1000)
        Me.Invoke(Sub() StatutLabel.Text = "Statut : Démarrage de la relève des données de vitesse (2s) ...")
        Thread.Sleep(1000)
        Me.Invoke(Sub() StatutLabel.Text = "Statut : Démarrage de la relève des données de vitesse (1s) ...")
        Thread.Sleep(1000)
        Me.Invoke(Sub() Entrer("Initialisation de la relève de données [Terminé]"))
        Me.Invoke(Sub() PictureBox1.Image = My.Resources.telechar)
        telecharger = 0
        t2 = 1

        ' The loop ends only through Exit While. Until the completion handler sets telecharger,
        ' passes with progress above 99 take no sample.
        While (True)
            Try
                'Exclue l'erreur pour impossibilité de mise à jour de composant TOOL_STRIP
                'Dès l'annulation de relever, le BackgroundWorker est verrouillé dans la boucle While(True)
                If BWDownload.CancellationPending Then
                    e.Cancel = True
                    Exit While
                End If
                ' Written by client_DownloadCompleted and read here, so a failed transfer ends the
                ' worker through erreur.
                If erreurTelechargement IsNot Nothing Then
                    Me.Invoke(Sub() erreur(erreurTelechargement.Message, "Echec du téléchargement du fichier de test"))
                    Exit While
                End If
                ' client_DownloadCompleted sets telecharger to 1 whenever a download ends without
                ' cancellation or error. The same file is then downloaded again, so the measurement
                ' keeps running over repeated downloads.
                If telecharger = 1 Then
                    Me.Invoke(Sub() Entrer("Redémarrage du téléchargement du fichier de test (" & lien & ") ..."))

                    Try
                        ' Each restart downloads the same URL into the same file, using the same
                        ' WebClient.
                        wc.DownloadFileAsync(New Uri(lien), path)
                    Catch ex As Exception
                        Me.Invoke(Sub() erreur(ex.Message, "Echec du téléchargement du fichier de test"))
                        Exit While
                    End Try
                    t2 = 0
                    Me.Invoke(Sub() Entrer("Redémarrage du téléchargement du fichier de test (" & lien & ") [Terminé]"))

                    Me.Invoke(Sub() Entrer("Initialisation de la relève de données ..."))
                    Me.Invoke(Sub() PictureBox1.Image = My.Resources.fichier)
                    Me.Invoke(Sub() StatutLabel.Text = "Statut : Démarrage de la relève des données de vitesse (3s) ...")
                    Thread.Sleep(1000)
                    Me.Invoke(Sub() StatutLabel.Text = "Statut : Démarrage de la relève des données de vitesse (2s) ...")
                    Thread.Sleep(1000)
                    Me.Invoke(Sub() StatutLabel.Text = "Statut : Démarrage de la relève des données de vitesse (1s) ...")
                    Thread.Sleep(1000)
                    Me.Invoke(Sub() StatutLabel.Text = "Statut : Démarrage de la relève des données de vitesse (0s) ...")
                    Me.Invoke(Sub() Entrer("Initialisation de la relève de données [Terminé]"))
                    Me.Invoke(Sub() PictureBox1.Image = My.Resources.telechar)
                    t2 = 1
                    telecharger = 0
                End If
                ' Above 99 the file is complete and waits for a restart, so no sample is taken.
                ' The icon switches once, guarded by t3.
                If ToolStripProgressBar1.Value > 99 Then
                    If t3 = 1 Then
                        Me.Invoke(Sub() PictureBox1.Image = My.Resources.fichier)
                        t3 = 0
                    End If
                Else
                    If t4 = 1 Then
                        Me.Invoke(Sub() PictureBox1.Image = My.Resources.telechar)
                        t4 = 0
                    End If
                    ' Each sample spans about one second: two 500 ms sleeps with a read of bytesIn
                    ' between them.
                    Me.Invoke(Sub() Entrer("Relève des données de vitesse ..."))
                    Thread.Sleep(500)
                    ' SizeE is the speed in bytes per second: twice the number of bytes received
                    ' between two reads of bytesIn, 500 ms apart. For example, reads of 1 250 000
                    ' and 1 500 000 give 500 000.
                    RV1 = bytesIn
                    Thread.Sleep(500)
                    If BWDownload.CancellationPending Then
                        e.Cancel = True
                        Exit While
                    End If
                    RV2 = bytesIn
                    SizeE = (RV2 - RV1) * 2
                    ' When a restart resets BytesReceived between the two reads, RV2 is below RV1.
                    ' For example, RV1 = 4 000 000 and RV2 = 200 000 give a negative difference,
                    ' which is clamped to 0 and still counts in the average.
                    If (SizeE < 0) Then
                        SizeE = 0
                    End If
                    If GO = 1 Then
                        Me.Invoke(Sub() Timer1.Start())

                        GO = 0
                    End If
                    ' The average includes zero samples. For example, samples of 500 000, 0 and 1
                    ' 000 000 give moy = 1 500 000 and nbeMoy = 3, so 500 000 B/s, 500.00 Ko/s and
                    ' 0.50 Mo/s, using decimal units of 1000.
                    moy += SizeE
                    nbeMoy += 1
                    Dim AverageBytesPerSec As Double = moy / nbeMoy
                    Dim AverageKbPerSec = AverageBytesPerSec / 1000
                    Dim AverageMbPerSec = AverageBytesPerSec / 1000000
                    Dim CurrentKbPerSec = SizeE / 1000
                    Dim CurrentMbPerSec = SizeE / 1000000
                    ' Label15 to Label17 show the average and Label2, Label4 and Label6 show the
                    ' latest sample, each in bytes, Ko and Mo per second.
                    Me.Invoke(Sub() Label15.Text = AverageBytesPerSec.ToString("N2"))
                    Me.Invoke(Sub() Label16.Text = AverageKbPerSec.ToString("N2"))
                    Me.Invoke(Sub() Label17.Text = AverageMbPerSec.ToString("N2"))
                    Me.Invoke(Sub() Label2.Text = SizeE.ToString("N2"))
                    Me.Invoke(Sub() Label4.Text = CurrentKbPerSec.ToString("N2"))
                    Me.Invoke(Sub() Label6.Text = CurrentMbPerSec.ToString("N2"))
                    ' The X value is the elapsed-time text, not a number. The series has
                    ' IsXAxisQuantitative=False, so points are placed in arrival order and two
                    ' points can share the same label. The value is plotted in Ko, matching the
                    ' chart caption.
                    Me.Invoke(Sub() Chart1.Series("Series1").Points.AddXY(temps, SizeE / 1000))
                    ' Checked again after the UI updates, so a cancel during the second sleep or
                    ' the updates ends the loop before the next pass.
                    If BWDownload.CancellationPending Then
                        e.Cancel = True
                        Exit While
                    End If
                    Me.Invoke(Sub() Entrer("Relève des données de vitesse [Terminer]"))
                End If
            Catch ex As Exception
                ' Any exception in a pass, including one raised by an Invoke call, ends the test
                ' through erreur.
                Me.Invoke(Sub() erreur(ex.Message, "Echec de la relève des données de vitesse"))
                Exit While
            End Try

        End While
    End Sub

    ''' <summary>
    ''' The download is started from the worker thread, so these events are not raised on the UI
    ''' thread and every control change goes through Me.Invoke.
    ''' </summary>
    Private Sub client_ProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles wc.DownloadProgressChanged
        'Calcule du pourcentage de téléchargement
        bytesIn = e.BytesReceived
        totalBytes = e.TotalBytesToReceive
        ' For example, 750 000 of 3 000 000 bytes gives 25, so the bar shows 25. Truncating means
        ' the bar reaches 100 only once every byte has arrived.
        Dim ProgressPercent As Double = bytesIn / totalBytes * 100
        Me.Invoke(Sub() ToolStripProgressBar1.Value = CInt(Math.Truncate(ProgressPercent)))
        If ToolStripProgressBar1.Value > 99 Then
            ' The restart status appears once per completion, and only after at least two samples
            ' have been taken.
            If (t1 = 1 And nbeMoy > 1) Then
                Me.Invoke(Sub() StatutLabel.Text = "Statut : Redémarrage du téléchargement ...")
                Me.Invoke(Sub() ToolStripProgressBar1.Visible = False)
                t1 = 0
            End If
        Else
            ' Re-arms t1 while the download is below 100 %, so the next completion shows the
            ' restart status again.
            t1 = 1
            If t2 = 1 Then
                Me.Invoke(Sub() ToolStripProgressBar1.Visible = True)
                Me.Invoke(Sub() StatutLabel.Text = "Statut : Relève des données de vitesse et téléchargement du fichier de test : " & ToolStripProgressBar1.Value.ToString & " %")
            End If
        End If
    End Sub

    ''' <summary>
    ''' A download that ends with an error is not restarted: the worker reports it through erreur.
    ''' </summary>
    Private Sub client_DownloadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles wc.DownloadFileCompleted
        'Arrêt du téléchargement
        If e.Cancelled Then
            ' Reached after wc.CancelAsync from the cancel button. Only the download button is
            ' re-enabled here; BWDownload_RunWorkerCompleted re-enables all three start buttons
            ' when the worker itself saw the cancellation.
            Me.Invoke(Sub() StatutLabel.Text = "Statut : Relève annulé")
            Me.Invoke(Sub() TextBox1.AppendText("[Info] Relève annulé" & Environment.NewLine))
            Me.Invoke(Sub() TextBox1.ScrollToCaret())
            Me.Invoke(Sub() ToolStripButton2.Enabled = True)
            Me.Invoke(Sub() PictureBox1.Image = My.Resources.sucess)
        ElseIf e.Error IsNot Nothing Then
            erreurTelechargement = e.Error
        Else
            ' Signals the worker loop to restart the download, and re-arms t3 and t4 so the icon
            ' switches again on the next pass.
            telecharger = 1
            t3 = 1
            t4 = 1
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread and acts only when the worker set e.Cancel. A run that ends through
    ''' erreur has already restored the buttons.
    ''' </summary>
    Private Sub BWDownload_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWDownload.RunWorkerCompleted
        'Tache terminer
        If e.Cancelled Then
            StatutLabel.Text = "Statut : Relève annulé"
            TextBox1.AppendText("[Info] Relève annulé" & Environment.NewLine)
            TextBox1.ScrollToCaret()
            ToolStripButton2.Enabled = True
            ToolStripButton3.Enabled = True
            ToolStripButton4.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' All start buttons are disabled and cancel is enabled, so only one test runs at a time and
    ''' RunWorkerAsync is not called on a busy worker.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        TextBox1.Clear()
        'Lancement du test
        BWDownload.RunWorkerAsync()
        ToolStripButton2.Enabled = False
        ToolStripButton3.Enabled = False
        ToolStripButton1.Enabled = True
        ToolStripButton4.Enabled = False
    End Sub

    ''' <summary>
    ''' The cancel button does not track which test is running, so it asks all three workers.
    ''' wc.CancelAsync makes a running download complete as cancelled.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        'Annuler la relève de donnée
        BWDownload.CancelAsync()
        BWDelai.CancelAsync()
        BWUpload.CancelAsync()
        ' The timers are stopped here so that no upload sample, ping tick or clock second is added
        ' after cancelling, even before a worker notices.
        TimerDelai.Stop()
        wc.CancelAsync()
        StatutLabel.Text = "Statut : Annulation de la relève ..."
        StatutLabel.ForeColor = Color.Black
        TextBox1.AppendText("[Info] Annulation de la relève ..." & Environment.NewLine)
        PictureBox1.Image = My.Resources.fichier
        Timer1.Stop()
        ToolStripProgressBar1.Visible = False
        Label2.Text = "-"
        Label4.Text = "-"
        Label6.Text = "-"
        TextBox1.ScrollToCaret()
        ' Every button stays disabled until the cancelled worker's RunWorkerCompleted re-enables
        ' the start buttons.
        ToolStripButton2.Enabled = False
        ToolStripButton4.Enabled = False
        ToolStripButton3.Enabled = False
        ToolStripButton1.Enabled = False
        TimerRelev.Stop()
    End Sub

    ''' <summary>
    ''' Each tick adds one second to the clock. The text is compared as a number: "07" gives "08",
    ''' "09" gives 10, and "59" gives "00" and carries one minute, with the same steps for minutes
    ''' into hours.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'Comptage du temps
        If s.Text < 9 Then
            s.Text = "0" & (s.Text + 1)
        Else
            If s.Text = "59" Then
                s.Text = "00"
                If m.Text < 9 Then
                    m.Text = "0" & (m.Text + 1)
                Else
                    If m.Text = "59" Then
                        m.Text = "00"
                        If h.Text < 9 Then
                            h.Text = "0" & (h.Text + 1)

                        Else

                        End If
                    Else
                        m.Text = m.Text + 1
                    End If

                End If

            Else
                s.Text = s.Text + 1
            End If

        End If
        ' Written here on the UI thread and read by the workers as the X label of new chart
        ' points.
        temps = h.Text & ":" & m.Text & ":" & s.Text
        Label18.Text = temps
        Label34.Text = temps
    End Sub
#End Region

#Region "Menu"
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        'Effacer les détails
        TextBox1.Clear()
    End Sub

    Private Sub EffacerLeGraphiqueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EffacerLeGraphiqueToolStripMenuItem.Click
        Chart1.Series("Series1").Points.Clear()
    End Sub

    Private Sub RedémarrerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RedémarrerToolStripMenuItem.Click
        Application.Restart()
    End Sub

    Private Sub QuitterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitterToolStripMenuItem.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Modal on the UI thread. Settings are read when a test starts, so changes apply to the next
    ''' run.
    ''' </summary>
    Private Sub ParametresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParametresToolStripMenuItem.Click
        FrmPara.ShowDialog()
    End Sub

#End Region

#Region "Relève de la vitesse (Upload)"
    ''' <summary>
    ''' Same button rule as the download button: one test at a time, with only cancel enabled.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        TextBox1.Clear()
        'Lancement du test
        BWUpload.RunWorkerAsync()
        ToolStripButton2.Enabled = False
        ToolStripButton1.Enabled = True
        ToolStripButton3.Enabled = False
        ToolStripButton4.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs the upload test. It checks the network, probes the FTP address, then uploads the local
    ''' test file again and again over a new FtpWebRequest each pass. TimerRelev samples progress on
    ''' the UI thread. It stops on cancellation or through erreur on any exception.
    ''' </summary>
    Private Sub BWUpload_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWUpload.DoWork
        e.Cancel = False
        'Préparations diverses 
        Me.Invoke(Sub() PictureBox1.Image = My.Resources.fichier)
        Me.Invoke(Sub() StatutLabel.Text = "Statut : Préparation ...")
        Me.Invoke(Sub() StatutLabel.ForeColor = Color.Black)
        Me.Invoke(Sub() Entrer("Préparation pour la relève de vitesse ..."))
        Me.Invoke(Sub() ToolStripProgressBar1.Visible = False)
        ' Read on the UI thread for the same reason as the download URL.
        Me.Invoke(Sub() lien2 = FrmPara.TextBox2.Text)
        Me.Invoke(Sub() delai = FrmPara.NumericUpDown1.Value)
        Me.Invoke(Sub() s.Text = "00")
        Me.Invoke(Sub() m.Text = "00")
        Me.Invoke(Sub() h.Text = "00")
        ' The upload counters are reset, so averages and flags start fresh for this run.
        moy2 = 0
        nbeMoy2 = 0
        bytesIn2 = 0
        totalBytes2 = 0
        telecharger2 = 0
        GO2 = 1
        tI = 1
        tII = 1
        tIII = 1
        tIV = 1
        RVI = 0
        RVII = 0
        SizeE2 = 0
        Me.Invoke(Sub() ToolStripProgressBar1.Value = 0)
        Me.Invoke(Sub() Chart1.Series("Series1").Points.Clear())
        Me.Invoke(Sub() Entrer("Préparation pour la relève de vitesse [Terminé]"))

        'Lancement des testes
        Me.Invoke(Sub() ToolStripProgressBar1.Visible = False)
        Me.Invoke(Sub() StatutLabel.Text = "Statut : Connexion ...")
        Me.Invoke(Sub() StatutLabel.ForeColor = Color.Black)
        Me.Invoke(Sub() Entrer("Vérification de la possibilité de connexion à Internet ..."))
        If My.Computer.Network.IsAvailable Then
            'Test de la possibilité de connexion(Ordinateur avec réseau défini)
        Else
            Me.Invoke(Sub() erreur("Aucune possibilité de connexion détécté.", ""))
            Exit Sub
        End If
        Me.Invoke(Sub() Entrer("Vérification de la possibilité de connexion à Internet [Terminé]"))
        Me.Invoke(Sub() Entrer("Vérification de l'état de la connexion à Internet ..."))

        Try
            'Test de la connexion Internet (Ordinateur connecté à l'équipement réseau et l'a connexion Internet)
            If My.Computer.Network.Ping(ConfigurationManager.AppSettings("HoteConnexionInternet")) Then
                'Connexion fonctionnelle
            End If
        Catch ex As Exception
            Me.Invoke(Sub() erreur(ex.Message, "Echec de connexion"))
            Exit Sub
        End Try
        Me.Invoke(Sub() Entrer("Vérification de l'état de la connexion à Internet [Terminé]"))

        Me.Invoke(Sub() Entrer("Connexion au serveur de test (" & lien2 & ") ..."))
        Dim _FileStatus As String = ""
        Dim _URLType As String = ""
        Dim _TotalBytes As Double = 0
        Try
            Dim request As System.Net.FtpWebRequest
            Dim response As System.Net.FtpWebResponse = Nothing
            ' The probe uses the request's default method and no credentials. The real credentials
            ' are set only in the upload loop.
            request = System.Net.WebRequest.Create(lien2)
            response = request.GetResponse()
            _URLType = response.ContentType
            _FileStatus = response.StatusDescription
            _TotalBytes = response.ContentLength
            response.Close()

            'Test de validité du lien
            If _TotalBytes = -1 Then
                'Lien non valide
                Me.Invoke(Sub() erreur("L'adresse du serveur '" & lien2 & "' est invalide pour ce test.", "Adresse du serveur de test non conforme"))
                Exit Sub
            End If
        Catch ex As Exception
            ' The 530 reply is recognised by its status code, whatever the language of the message.
            If TryCast(TryCast(ex, System.Net.WebException)?.Response, System.Net.FtpWebResponse)?.StatusCode = System.Net.FtpStatusCode.NotLoggedIn Then
                'Do Nothing
            Else
                'Lien non valide
                Me.Invoke(Sub() erreur(ex.Message, "Erreur de connexion au serveur de test"))
                Exit Sub
            End If
        End Try
        Me.Invoke(Sub() Entrer("Connexion au serveur de test (" & lien2 & ") [Terminé]"))

        Me.Invoke(Sub() Entrer("Lancement de l'envoie du fichier de test (" & path & ") ..."))

        Me.Invoke(Sub() Entrer("Lancement de l'envoie du fichier de test (" & path & ") [Terminé]"))
        Me.Invoke(Sub() StatutLabel.Text = "Statut : Démarrage du de l'envoie ...")
        ' Each pass sends the whole file once and then starts over, until cancellation or an
        ' error.
        While (True)
            Try
                'Exclue l'erreur pour impossibilité de mise à jour de composant TOOL_STRIP
                'Dès l'annulation de relever, le BackgroundWorker est verrouillé dans la boucle While(True)
                If BWUpload.CancellationPending Then
                    e.Cancel = True
                    Exit While
                End If
                Me.Invoke(Sub() Entrer("Redémarrage de l'envoie fichier de test (" & path & ") ..."))
                Try
                    Dim request As System.Net.FtpWebRequest
                    request = System.Net.WebRequest.Create(lien2)
                    ' The user name and password come from the settings dialog each time a pass
                    ' starts, read on the UI thread, whose FrmPara holds what the user typed.
                    Me.Invoke(Sub() request.Credentials = New System.Net.NetworkCredential(FrmPara.TextBox3.Text, FrmPara.TextBox4.Text))
                    request.Method = System.Net.WebRequestMethods.Ftp.UploadFile
                    Dim Data() As Byte
                    ' The whole file is read into memory on every pass.
                    Data = IO.File.ReadAllBytes(path)
                    ' The FTP login and data connection happen here, so wrong credentials or an
                    ' unreachable server throw and end the test through erreur.
                    Dim request_stream As IO.Stream = request.GetRequestStream

                    Dim BytesSent As Double = 0
                    ' The file goes out in chunks of at most 1024 bytes. For a 3000-byte file, the
                    ' writes are 1024, 1024 and 952 bytes, then BytesSent becomes 3072 and the
                    ' loop ends.
                    While (BytesSent <= Data.Length)
                        'Permet de verifier si la barre de progression du téléchargement n'est pas definie et tente de la redéfinir
                        If ToolStripProgressBar1.Value > 95 Or ToolStripProgressBar1.Value < 6 Then
                            If tIII = 1 Then
                                Me.Invoke(Sub() StatutLabel.Text = "Statut : Préparation de la relève des données de vitesse ...")
                                Me.Invoke(Sub() ToolStripProgressBar1.Visible = False)
                                Me.Invoke(Sub() TimerRelev.Start())
                                Me.Invoke(Sub() PictureBox1.Image = My.Resources.fichier)
                                tIII = 0
                            End If
                            Me.Invoke(Sub() TimerRelev.Stop())
                        Else
                            Me.Invoke(Sub() StatutLabel.Text = "Statut : Relève des données de vitesse et envoie du fichier de test : " & ToolStripProgressBar1.Value.ToString & " %")
                            ' In the middle of the transfer, TimerRelev is started once per pass,
                            ' guarded by tIV, and samples byteTransfer from the UI thread.
                            If tIV = 1 Then
                                Me.Invoke(Sub() PictureBox1.Image = My.Resources.telechar)
                                Me.Invoke(Sub() ToolStripProgressBar1.Visible = True)
                                Me.Invoke(Sub() TimerRelev.Start())
                                tIV = 0
                            End If
                            If BWUpload.CancellationPending Then
                                e.Cancel = True
                                ' Abort drops the transfer in progress. Exit Sub with e.Cancel set
                                ' makes BWUpload_RunWorkerCompleted see a cancelled run.
                                request.Abort()
                                Exit Sub
                            End If
                        End If
                        ' Progress is taken before the write. For example, with a Maximum of 100,
                        ' 1024 bytes sent of 3000 gives CInt(34.13) = 34.
                        Me.Invoke(Sub() ToolStripProgressBar1.Value = CInt(BytesSent * ToolStripProgressBar1.Maximum / Data.Length))
                        Dim msize As Double = Data.Length - BytesSent
                        ' When the length is an exact multiple of 1024, the last pass writes 0
                        ' bytes. For 2048 bytes the writes are 1024, 1024 and 0, then BytesSent
                        ' becomes 3072.
                        If msize > 1024 Then
                            msize = 1024
                        End If
                        If msize < 0 Then
                            msize = 0
                        End If
                        request_stream.Write(Data, BytesSent, msize)
                        ' Holds the offset of the chunk just written, so after the last chunk of a
                        ' 3000-byte file it is 2048.
                        byteTransfer = BytesSent
                        BytesSent = BytesSent + 1024
                    End While
                    ' Re-armed after each full pass, so the next pass switches the status, icon
                    ' and TimerRelev again.
                    tIII = 1
                    tIV = 1
                    Me.Invoke(Sub() Entrer("Redémarrage de l'envoie du fichier de test (" & path & ") [Terminé]"))
                    ' Closing the request stream ends the upload of this pass before the next
                    ' request is created.
                    request_stream.Close()
                    request_stream.Dispose()
                Catch ex As Exception
                    Me.Invoke(Sub() erreur(ex.Message, "Echec de l'envoie fichier de test"))
                    Exit While
                End Try
                Me.Invoke(Sub() PictureBox1.Image = My.Resources.telechar)
                telecharger2 = 0
            Catch ex As Exception
                Me.Invoke(Sub() erreur(ex.Message, "Echec de la relève des données de vitesse"))
                Exit While
            End Try

        End While
    End Sub

    ''' <summary>
    ''' With a 500 ms interval, ticks alternate. The first tick records byteTransfer, and the second
    ''' computes the difference, so one sample per second covers the bytes written in 500 ms, doubled
    ''' into bytes per second.
    ''' </summary>
    Private Sub TimerRelev_Tick(sender As Object, e As EventArgs) Handles TimerRelev.Tick
        If tick = 0 Then
            RVI = byteTransfer
            tick = 1
        Else
            If tick = 1 Then
                RVII = byteTransfer
                ' byteTransfer starts again near 0 on each new pass, so a negative difference is
                ' clamped to 0. For example, RVI = 102 400 and RVII = 153 600 give 51 200 × 2 =
                ' 102 400 B/s.
                SizeE2 = (RVII - RVI) * 2
                If (SizeE2 < 0) Then
                    SizeE2 = 0
                End If
                If GO2 = 1 Then
                    Me.Invoke(Sub() Timer1.Start())

                    GO2 = 0
                End If
                moy2 += SizeE2
                nbeMoy2 += 1
                Dim AverageBytesPerSec As Double = moy2 / nbeMoy2
                Dim AverageKbPerSec = AverageBytesPerSec / 1000
                Dim AverageMbPerSec = AverageBytesPerSec / 1000000
                Dim CurrentKbPerSec = SizeE2 / 1000
                Dim CurrentMbPerSec = SizeE2 / 1000000
                ' The timer ticks on the UI thread, so the labels and chart are set directly. The
                ' first Me.Invoke above also runs directly.
                Label15.Text = AverageBytesPerSec.ToString("N2")
                Label16.Text = AverageKbPerSec.ToString("N2")
                Label17.Text = AverageMbPerSec.ToString("N2")
                Label2.Text = SizeE2.ToString("N2")
                Label4.Text = CurrentKbPerSec.ToString("N2")
                Label6.Text = CurrentMbPerSec.ToString("N2")
                Chart1.Series("Series1").Points.AddXY(temps, SizeE2 / 1000)
                tick = 0

            Else

            End If

        End If

    End Sub

    Private Sub BWUpload_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWUpload.RunWorkerCompleted
        'Tache terminer
        If e.Cancelled Then
            StatutLabel.Text = "Statut : Relève annulé"
            TextBox1.AppendText("[Info] Relève annulé" & Environment.NewLine)
            TextBox1.ScrollToCaret()
            ToolStripButton2.Enabled = True
            ToolStripButton3.Enabled = True
            ToolStripButton4.Enabled = True
            Me.Invoke(Sub() PictureBox1.Image = My.Resources.sucess)
        End If
    End Sub
#End Region

#Region "Relève du delai de connexion au serveur de test"
    ''' <summary>
    ''' Runs the ping test. After one pause of delai milliseconds, it times a ping to lienD with a
    ''' Stopwatch, shows the latest and average delay, and plots each value, pausing delai
    ''' milliseconds between pings. It ends on cancellation or on a ping exception.
    ''' </summary>
    Private Sub BWDelai_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWDelai.DoWork
        e.Cancel = False
        'Préparations diverses 
        Me.Invoke(Sub() PictureBox1.Image = My.Resources.fichier)
        Me.Invoke(Sub() StatutLabel.Text = "Statut : Préparation ...")
        Me.Invoke(Sub() StatutLabel.ForeColor = Color.Black)
        Me.Invoke(Sub() Entrer("Préparation pour la relève de delai ..."))
        Me.Invoke(Sub() ToolStripProgressBar1.Visible = False)
        Me.Invoke(Sub() lienD = FrmPara.TextBox5.Text)
        Me.Invoke(Sub() delai = FrmPara.NumericUpDown1.Value)
        Me.Invoke(Sub() s.Text = "00")
        Me.Invoke(Sub() m.Text = "00")
        Me.Invoke(Sub() h.Text = "00")
        ' moy2 and nbeMoy2 are reused here as the sum and count of ping times in milliseconds.
        moy2 = 0
        nbeMoy2 = 0
        bytesIn2 = 0
        totalBytes2 = 0
        telecharger2 = 0
        GO2 = 1
        tI = 1
        tII = 1
        tIII = 1
        tIV = 1
        RVI = 0
        RVII = 0
        SizeE2 = 0
        Me.Invoke(Sub() ToolStripProgressBar1.Value = 0)
        Me.Invoke(Sub() Chart1.Series("Series1").Points.Clear())
        Me.Invoke(Sub() Entrer("Préparation pour la relève de delai [Terminé]"))

        'Lancement des testes
        Me.Invoke(Sub() ToolStripProgressBar1.Visible = False)
        Me.Invoke(Sub() StatutLabel.Text = "Statut : Connexion ...")
        Me.Invoke(Sub() StatutLabel.ForeColor = Color.Black)
        Me.Invoke(Sub() Entrer("Vérification de la possibilité de connexion à Internet ..."))
        If My.Computer.Network.IsAvailable Then
            'Test de la possibilité de connexion(Ordinateur avec réseau défini)
        Else
            Me.Invoke(Sub() erreur("Aucune possibilité de connexion détécté.", ""))
            Exit Sub
        End If
        Me.Invoke(Sub() Entrer("Vérification de la possibilité de connexion à Internet [Terminé]"))
        Me.Invoke(Sub() Entrer("Vérification de l'état de la connexion à Internet ..."))

        Try
            'Test de la connexion Internet (Ordinateur connecté à l'équipement réseau et l'a connexion Internet)
            If My.Computer.Network.Ping(ConfigurationManager.AppSettings("HoteConnexionInternet")) Then
                'Connexion fonctionnelle
            End If
        Catch ex As Exception
            Me.Invoke(Sub() erreur(ex.Message, "Echec de connexion"))
            Exit Sub
        End Try
        Me.Invoke(Sub() Entrer("Vérification de l'état de la connexion à Internet [Terminé]"))
        Me.Invoke(Sub() StatutLabel.Text = "Statut : Relève du delai ...")
        ' delai comes from the numeric field, so its value is the pause in milliseconds before the
        ' first ping.
        Thread.Sleep(delai)

        ' Started once for the whole run, so points are labelled with the time since the first
        ' ping began.
        Me.Invoke(Sub() Timer1.Start())
        While (True)
            Me.Invoke(Sub() Entrer("Attente de réponse du serveur (" & lienD & ") ..."))

            ' TimerDelai ticks on the UI thread while Ping blocks this worker, but its ticks are far
            ' coarser than its 1 ms interval: miliSeconds is set from chrono once the ping is over.
            Me.Invoke(Sub() TimerDelai.Start())
            Dim chrono = Stopwatch.StartNew()
            Try
                ' A False reply still records its elapsed time; only an exception stops the test.
                If My.Computer.Network.Ping(lienD) Then
                End If
            Catch ex As Exception
                Me.Invoke(Sub() erreur(ex.Message, "Echec de connexion"))
                Exit While
            End Try
            chrono.Stop()
            Me.Invoke(Sub() TimerDelai.Stop())
            ' Stopwatch gives the time, so the value does not depend on how often TimerDelai
            ' ticked.
            miliSeconds = chrono.ElapsedMilliseconds
            Me.Invoke(Sub() Label29.Text = miliSeconds.ToString())

            nbeMoy2 += 1
            ' The average is the plain mean. For example, pings of 20, 30 and 25 ms give 75 / 3 =
            ' 25.00.
            moy2 += miliSeconds
            Dim AverageDelayMs As Double = moy2 / nbeMoy2
            Me.Invoke(Sub() Label31.Text = AverageDelayMs.ToString("N2"))
            ' Unlike the speed tests, this chart value is in milliseconds.
            Me.Invoke(Sub() Chart1.Series("Series1").Points.AddXY(temps, miliSeconds))
            ' TimerDelai's ticks count from 0 again during the next ping.
            miliSeconds = 0
            ' Cancellation is checked once per ping, so stopping can wait for up to one pause of
            ' delai plus one ping.
            If BWDelai.CancellationPending Then
                e.Cancel = True
                Exit While
            End If
            Me.Invoke(Sub() Entrer("Attente de réponse du serveur (" & lienD & ") [Terminé]"))
            Thread.Sleep(delai)
        End While

    End Sub

    ''' <summary>
    ''' Runs on the UI thread while a ping is pending; its count is replaced by the Stopwatch value
    ''' afterwards.
    ''' </summary>
    Private Sub TimerDelai_Tick(sender As Object, e As EventArgs) Handles TimerDelai.Tick
        miliSeconds += 1
    End Sub

    ''' <summary>
    ''' Same button rule as the other tests: one test at a time, with only cancel enabled.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        'Lancement du test
        BWDelai.RunWorkerAsync()
        ToolStripButton4.Enabled = False
        ToolStripButton2.Enabled = False
        ToolStripButton3.Enabled = False
        ToolStripButton1.Enabled = True
    End Sub

    ''' <summary>
    ''' Acts only on a cancelled run. A run that ends through erreur has already restored the
    ''' buttons.
    ''' </summary>
    Private Sub BWDelai_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWDelai.RunWorkerCompleted
        'Tache terminer
        If e.Cancelled Then
            StatutLabel.Text = "Statut : Relève annulé"
            TextBox1.AppendText("[Info] Relève annulé" & Environment.NewLine)
            TextBox1.ScrollToCaret()
            ToolStripButton2.Enabled = True
            ToolStripButton3.Enabled = True
            ToolStripButton4.Enabled = True
            Me.Invoke(Sub() PictureBox1.Image = My.Resources.sucess)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Opens the Windows network troubleshooter through msdt.exe at a fixed system path, for the
    ''' Internet connection diagnostic.
    ''' </summary>
    Private Sub ConnexionInternetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConnexionInternetToolStripMenuItem.Click
        Dim myProcess As New Process
        myProcess.StartInfo.FileName = "C:\WINDOWS\system32\msdt.exe"
        myProcess.StartInfo.Arguments = "-ep SystemSettings_Troubleshoot_L2 -skip TRUE -id NetworkDiagnosticsWeb"
        myProcess.Start()
    End Sub

    ''' <summary>
    ''' Opens the same troubleshooter, this time for the network adapter diagnostic.
    ''' </summary>
    Private Sub CarteRéseauToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CarteRéseauToolStripMenuItem.Click
        Dim myProcess As New Process
        myProcess.StartInfo.FileName = "C:\WINDOWS\system32\msdt.exe"
        myProcess.StartInfo.Arguments = "-ep SystemSettings_Troubleshoot_L2 -skip TRUE -id NetworkDiagnosticsNetworkAdapter"
        myProcess.Start()
    End Sub
End Class
