Public Class ProjetTests

    ''' <summary>
    ''' Lance l'action dans un dossier de travail neuf, qui tient Aide.zip comme le dossier du programme.
    ''' </summary>
    Private Sub DansDossierNeuf(action As Action(Of String))
        Dim courant = Directory.GetCurrentDirectory()
        Dim dossier = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dossier)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Aide.zip"), Path.Combine(dossier, "Aide.zip"))
        Try
            Directory.SetCurrentDirectory(dossier)
            action(dossier)
        Finally
            Directory.SetCurrentDirectory(courant)
            Directory.Delete(dossier, True)
        End Try
    End Sub

    <Fact>
    Public Sub Demarrage_CreeLesDossiersEtEcritUneConfigurationRelisible()
        DansDossierNeuf(
            Sub(dossier)
                Using f As New frmLaboBeton
                    Assert.Empty(Messages(Sub() f.Show()))
                    Assert.Equal("Laboratoire béton  :  [ aucun fichier chargé ]", f.Text)
                    Assert.False(f.MnuFormulation.Enabled)
                End Using
                Assert.True(Directory.Exists(Path.Combine(dossier, "Data")))
                Assert.True(Directory.Exists(Path.Combine(dossier, "Note_de_calcul")))
                Assert.True(File.Exists(Path.Combine(dossier, "Aide", "NoAide.mht")))
                Dim ok = True
                Lecture_fichier_Ini(Path.Combine(dossier, "cfg_LaboBeton.ini"), ok)
                Assert.True(ok)
            End Sub)
    End Sub

    ''' <summary>
    ''' Enregistre un projet (exigences, un sable, un gravillon) dans Data comme le premier
    ''' Enregistrer, puis le rouvre comme Ouvrir avec le chemin que rend le dialogue (des "/").
    ''' </summary>
    <Fact>
    Public Sub EnregistrerPuisOuvrir_RendLeMemeProjet_UnFichierManquantEstRefuse()
        DansDossierNeuf(
            Sub(dossier)
                General.Initialisation()
                Aff.msgData = Path.Combine(dossier, "Data")
                Directory.CreateDirectory(Aff.msgData)
                Aff.FileName = Aff.msgData & "\" & "Essai 1" & ".txt"
                Beton.Formulation = 2 : Beton.Fck = 30
                Sable(0).NomSable = "Sable de Loire" : Sable(0).Val_Tamisat_Refus = New List(Of Double) From {1, 2, 3}
                Gravillon(0).NomGravillon = "Gravillon 4/20" : Gravillon(0).Densite = 2.65
                SerializeData()

                General.Initialisation()
                Dim index = Aff.msgData.Replace("\", "/") & "/Essai 1.txt"
                ' Comme OuvrirFichierExistant : Lecture_chaine donne le dossier, puis DeSerializeData.
                Dim chaine As Object() = {index, "", True}
                Using f As New frmLaboBeton
                    Appel(f, "Lecture_chaine", chaine)
                End Using
                Assert.Equal({"/Essai 1.txt", Aff.msgData.Replace("\", "/"), True}, chaine)
                Dim ok = True
                DeSerializeData(index, chaine(1), ok)
                Assert.True(ok)
                Assert.Equal(2, Beton.Formulation)
                Assert.Equal(30, Beton.Fck)
                Assert.Equal("Sable de Loire", Sable(0).NomSable)
                Assert.Equal({1.0, 2.0, 3.0}, Sable(0).Val_Tamisat_Refus)
                Assert.Equal("Gravillon 4/20", Gravillon(0).NomGravillon)
                Assert.Equal(2.65, Gravillon(0).Densite)

                Dim lignes = File.ReadAllLines(index)
                lignes(3) = "Fichier_Sable_absent"
                File.WriteAllLines(index, lignes)
                Assert.Throws(Of FileNotFoundException)(Sub() DeSerializeData(index, Path.GetDirectoryName(index), ok))
            End Sub)
    End Sub

End Class
