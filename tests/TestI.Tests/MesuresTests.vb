' Contre les serveurs de test de stubs/servers.sh (dossier /tmp/testi).
Public Class MesuresTests
    Private Const FichierServi = "/tmp/testi/www/test.tsti"
    Private Const ServeurFtp = "/tmp/testi/ftp/test.tsti"

    Private Function Points(frm As FrmMain) As Integer
        Return frm.Chart1.Series("Series1").Points.Count
    End Function

    <Fact>
    Public Sub LeTelechargementReleveLaVitesseJusquALAnnulation()
        FichierDeTest()
        Using frm = Ouvrir()
            frm.ToolStripButton2.PerformClick()
            Assert.True(Attendre(Function() Points(frm) >= 2, 30), frm.TextBox1.Text)
            Assert.True(CDbl(frm.Label15.Text) > 0, frm.Label15.Text)
            Annuler(frm)
        End Using
    End Sub

    <Fact>
    Public Sub LEnvoiDeposeLeFichierSurLeServeurFtp()
        IO.File.Copy(FichierServi, FichierDeTest(), True)
        IO.File.Delete(ServeurFtp)
        Using frm = Ouvrir()
            frm.ToolStripButton3.PerformClick()
            Assert.True(Attendre(Function() Points(frm) >= 2 AndAlso IO.File.Exists(ServeurFtp), 60), frm.TextBox1.Text)
            Assert.True(CDbl(frm.Label15.Text) > 0, frm.Label15.Text)
            Annuler(frm)
        End Using
    End Sub

    <Fact>
    Public Sub LeDelaiEstReleveEtMoyenne()
        Using frm = Ouvrir()
            frm.Label29.Text = ""
            frm.Label31.Text = ""
            frm.ToolStripButton4.PerformClick()
            Assert.True(Attendre(Function() Points(frm) >= 2, 30), frm.TextBox1.Text)
            Assert.True(IsNumeric(frm.Label29.Text) AndAlso IsNumeric(frm.Label31.Text))
            Annuler(frm)
        End Using
    End Sub

    ''' <summary>
    ''' Le réglage, saisi dans FrmPara, fait échouer la relève du bouton avec ce statut en rouge, et
    ''' rend les boutons de départ.
    ''' </summary>
    Private Sub EchecAvecLeReglage(regler As Action(Of FrmPara), bouton As Func(Of FrmMain, ToolStripButton), statut As String)
        regler(Global.TestI.My.MyProject.Forms.FrmPara)
        Try
            Using frm = Ouvrir()
                bouton(frm).PerformClick()
                Assert.True(Attendre(Function() frm.StatutLabel.Text = "Statut : " & statut, 30), frm.TextBox1.Text)
                Assert.Equal(Color.Red, frm.StatutLabel.ForeColor)
                Assert.True(BoutonsDeDepart(frm))
            End Using
        Finally
            Global.TestI.My.MyProject.Forms.FrmPara = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub LeMotDePasseSaisiDansLesParametresSertALEnvoi()
        IO.File.Copy(FichierServi, FichierDeTest(), True)
        EchecAvecLeReglage(Sub(para) para.TextBox4.Text = "mauvais", Function(frm) frm.ToolStripButton3, "Echec de l'envoie fichier de test")
    End Sub

    <Fact>
    Public Sub UnLienSansFichierArreteLeTelechargementEnErreur()
        EchecAvecLeReglage(Sub(para) para.TextBox1.Text = "http://localhost:8080/absent.tsti", Function(frm) frm.ToolStripButton2, "Erreur de connexion au serveur de test")
    End Sub

    <Fact>
    Public Sub LeChronometrePasseDe59SecondesALaMinuteSuivante()
        Using frm = Ouvrir()
            frm.s.Text = "59"
            frm.m.Text = "00"
            frm.h.Text = "00"
            GetType(FrmMain).GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {frm.Timer1, EventArgs.Empty})
            Assert.Equal("00:01:00", frm.Label18.Text)
        End Using
    End Sub
End Class
