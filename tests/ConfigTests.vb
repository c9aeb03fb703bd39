Public Class ConfigTests

    ''' <summary>
    ''' Ouvre frmConfig dans un dossier de travail neuf (cfg_LaboBeton.ini par défaut, Data et
    ''' Note_de_calcul) ; chaque boîte de message est fermée par un Timer et son titre gardé.
    ''' </summary>
    Private Sub AvecFormulaire(action As Action(Of frmConfig, List(Of String), String))
        Dim dossier = Path.Combine(Path.GetTempPath(), "LaboBetonCfg" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dossier, "Data"))
        Directory.CreateDirectory(Path.Combine(dossier, "Note_de_calcul"))
        Dim depart = Directory.GetCurrentDirectory()
        Dim titres As New List(Of String)
        Dim fermeture As New Timer With {.Interval = 100}
        AddHandler fermeture.Tick, Sub()
                                       For Each m In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                           titres.Add(m.Text) : m.Close()
                                       Next
                                   End Sub
        Try
            Directory.SetCurrentDirectory(dossier)
            General.Initialisation()
            Dim ok = True
            Ecriture_fichier_Cfg_Ini(dossier & "\cfg_LaboBeton.ini", ok)
            fermeture.Start()
            Using f As New frmConfig
                f.Show()
                action(f, titres, dossier & "\cfg_LaboBeton.ini")
            End Using
        Finally
            fermeture.Dispose()
            Directory.SetCurrentDirectory(depart)
            Directory.Delete(dossier, True)
        End Try
    End Sub

    <Fact>
    Public Sub Sauvegarde_UneLectureNeuveDuFichierRendLesValeursSaisies()
        AvecFormulaire(
            Sub(f, titres, ini)
                Assert.Equal("A_definir", f.TxtChantier.Text)
                f.TxtChantier.Text = "Pont de la Roche"
                f.CbType.SelectedIndex = 2          ' CEM III
                f.CbClasse.SelectedIndex = 1        ' B
                f.CbSousClasse.SelectedIndex = 7    ' L
                f.TxtFines.Text = "7.5"
                Appel(f, "BtnSauvegarde_Click")
                ' Seul message : « Fichier de configuration modifié avec succés. »
                Assert.Equal({f.Text}, titres)

                General.Initialisation()
                Dim ok = True
                Lecture_fichier_Ini(ini, ok)
                Assert.True(ok)
                Assert.Equal("Pont de la Roche", Aff.Chantier)
                Assert.Equal(3, Beton.Ciment.Type)
                Assert.Equal(2, Beton.Ciment.Clinker)
                Assert.Equal(8, Beton.Ciment.Constituant)
                Assert.Equal(0.075, Sable(0).TeneurFines, 6)
            End Sub)
    End Sub

    <Fact>
    Public Sub DensiteNonNumerique_RefuseeAvecSonMessageSurEP1()
        AvecFormulaire(
            Sub(f, titres, ini)
                f.TxtDensiteCiment.Text = "trois"
                Appel(f, "BtnOK_Click")
                Assert.Equal({"Module de lecture des données du formulaire Configuration"}, titres)
                Assert.Equal("le champ n'est pas une valeur numérique !!", f.EP1.GetError(f.TxtDensiteCiment))
                Assert.False(f.IsDisposed)
            End Sub)
    End Sub

End Class
