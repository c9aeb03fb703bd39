''' <summary>
''' Checks frmConfig against the configuration file. Each test gets a new working folder holding a
''' default cfg_LaboBeton.ini and the Data and Note_de_calcul folders, and works on a form that has
''' loaded that file. The saving test types values, saves them, re-initialises the project and reads
''' the file back, expecting the typed values. The refusal test types a non-numeric density and
''' expects the error provider message, one message box and the form left open.
''' </summary>
Public Class ConfigTests

    ''' <summary>
    ''' Ouvre frmConfig dans un dossier de travail neuf (cfg_LaboBeton.ini par défaut, Data et
    ''' Note_de_calcul).
    ''' </summary>
    Private Sub AvecFormulaire(action As Action(Of frmConfig, String))
        DansDossierNeuf(
            Sub(dossier)
                Directory.CreateDirectory(Path.Combine(dossier, "Data"))
                Directory.CreateDirectory(Path.Combine(dossier, "Note_de_calcul"))
                General.Initialisation()
                Dim ok = True
                ' The default file is written from the freshly initialised values before the form
                ' opens, so the form shows those values, such as A_definir for the building site.
                Ecriture_fichier_Cfg_Ini(dossier & "\cfg_LaboBeton.ini", ok)
                Using f As New frmConfig
                    Messages(Sub() f.Show())
                    action(f, dossier & "\cfg_LaboBeton.ini")
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub Sauvegarde_UneLectureNeuveDuFichierRendLesValeursSaisies()
        AvecFormulaire(
            Sub(f, ini)
                Assert.Equal("A_definir", f.TxtChantier.Text)
                f.TxtChantier.Text = "Pont de la Roche"
                f.CbType.SelectedIndex = 2          ' CEM III
                f.CbClasse.SelectedIndex = 1        ' B
                f.CbSousClasse.SelectedIndex = 7    ' L
                f.TxtFines.Text = "7.5"
                Dim titres = Messages(Sub() Appel(f, "BtnSauvegarde_Click"))
                ' Seul message : « Fichier de configuration modifié avec succés. »
                Assert.Equal({f.Text}, titres)

                ' Re-initialising before the read shows the values come from the file, not from
                ' what the form left in memory. Sub-class index 7 reads back as Constituant 8, and
                ' 7.5 % fines reads back as 0.075.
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
            Sub(f, ini)
                f.TxtDensiteCiment.Text = "trois"
                Dim titres = Messages(Sub() Appel(f, "BtnOK_Click"))
                Assert.Equal({"Module de lecture des données du formulaire Configuration"}, titres)
                ' The non-numeric density is reported twice: once as a message box titled with the
                ' reading module, and once as this text on the field's error provider.
                Assert.Equal("le champ n'est pas une valeur numérique !!", f.EP1.GetError(f.TxtDensiteCiment))
                Assert.False(f.IsDisposed)
            End Sub)
    End Sub

End Class
