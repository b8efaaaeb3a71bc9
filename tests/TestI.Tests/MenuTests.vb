Public Class MenuTests
    Private Const JournalMsdt = "/tmp/testi/msdt.log"

    <Fact>
    Public Sub EffacerLesDetailsVideLeTexte()
        Using frm = Ouvrir()
            frm.Entrer("Relève des données de vitesse ...")
            frm.ToolStripMenuItem6.PerformClick()
            Assert.Equal("", frm.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EffacerLeGraphiqueVideLesPoints()
        Using frm = Ouvrir()
            frm.Chart1.Series("Series1").Points.AddXY("00:00:01", 250)
            frm.EffacerLeGraphiqueToolStripMenuItem.PerformClick()
            Assert.Equal(0, frm.Chart1.Series("Series1").Points.Count)
        End Using
    End Sub

    <Theory>
    <InlineData("ConnexionInternetToolStripMenuItem", "NetworkDiagnosticsWeb")>
    <InlineData("CarteRéseauToolStripMenuItem", "NetworkDiagnosticsNetworkAdapter")>
    Public Sub AssistanceReseauLanceLeDepanneur(item As String, id As String)
        IO.File.Delete(JournalMsdt)
        Using frm = Ouvrir()
            CType(GetType(FrmMain).GetProperty(item, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), ToolStripMenuItem).PerformClick()
        End Using
        Assert.True(Attendre(Function() IO.File.Exists(JournalMsdt) AndAlso IO.File.ReadAllText(JournalMsdt).Contains("troubleshooter " & id & " "), 10))
    End Sub

    ' Quitter et Redémarrer : TestI.exe dans un processus à part, piloté au clavier par xdotool.
    Private ReadOnly exe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TestI.exe")

    Private Function Commande(programme As String, arguments As String) As String
        Using p = Process.Start(New ProcessStartInfo("timeout", "30 " & programme & " " & arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim sortie = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return sortie.Trim()
        End Using
    End Function

    ''' <summary>Les fenêtres principales de TestI affichées ("" s'il n'y en a pas).</summary>
    Private Function Fenetres() As String
        Return Commande("xdotool", "search --name ^TestI$")
    End Function

    Private Function Lancer() As Process
        Assert.True(Attendre(Function() Fenetres() = "", 10))
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
        Assert.True(Attendre(Function() Fenetres() <> "", 30))
        Return p
    End Function

    ''' <summary>
    ''' Tape les touches dans la fenêtre de TestI, après un clic dans les détails qui lui donne le
    ''' clavier (Xvfb n'a pas de gestionnaire de fenêtres), jusqu'à la fin du processus lancé : juste
    ''' après son affichage, la fenêtre peut encore perdre les premières touches.
    ''' </summary>
    Private Function Touches(p As Process, cles As String) As Boolean
        For essai = 1 To 10
            Commande("xdotool", "search --name ^TestI$ windowfocus --sync mousemove --window %1 200 100 click 1 key " & cles)
            If p.WaitForExit(2000) Then Return True
        Next
        Return False
    End Function

    <Fact>
    Public Sub QuitterFermeLeProgramme()
        Using p = Lancer()
            Assert.True(Touches(p, "ctrl+q"))
        End Using
    End Sub

    <Fact>
    Public Sub RedemarrerLanceUnNouveauProgramme()
        Using p = Lancer()
            Try
                Assert.True(Touches(p, "ctrl+r"))
                Assert.NotEqual("", Commande("pgrep", "-f " & exe))
                Assert.True(Attendre(Function() Fenetres() <> "", 30))
            Finally
                Commande("pkill", "-f " & exe)
            End Try
        End Using
    End Sub
End Class
