Module Outils
    ''' <summary>FrmMain affichée, comme au démarrage du programme.</summary>
    Function Ouvrir() As FrmMain
        Dim frm As New FrmMain()
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Pompe les messages (les relèves appellent Me.Invoke) jusqu'à la condition, au plus secondes.</summary>
    Function Attendre(condition As Func(Of Boolean), secondes As Integer) As Boolean
        Dim fin = Date.Now.AddSeconds(secondes)
        While Not condition()
            If Date.Now > fin Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        End While
        Return True
    End Function

    Function BoutonsDeDepart(frm As FrmMain) As Boolean
        Return frm.ToolStripButton2.Enabled AndAlso frm.ToolStripButton3.Enabled AndAlso frm.ToolStripButton4.Enabled
    End Function

    ''' <summary>Annule la relève en cours et attend le retour des boutons de départ.</summary>
    Sub Annuler(frm As FrmMain)
        frm.ToolStripButton1.PerformClick()
        Assert.True(Attendre(Function() frm.StatutLabel.Text = "Statut : Relève annulé" AndAlso BoutonsDeDepart(frm), 30), frm.TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Le fichier que FrmMain écrit et envoie (son champ path) : le dossier de l'exécutable, ici le
    ''' lanceur de tests, moins 10 caractères. Le dossier est créé, le nom du lanceur étant plus long.
    ''' </summary>
    Function FichierDeTest() As String
        Dim dossier = Application.ExecutablePath.Remove(Application.ExecutablePath.Length - 10)
        IO.Directory.CreateDirectory(dossier)
        Return dossier & "\Fichier de test.tsti"
    End Function
End Module
