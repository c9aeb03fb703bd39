''' <summary>
''' Drives frmLaboBeton and the project save and load routines inside a fresh temporary working
''' directory given by DansDossierNeuf, so whatever start-up creates lands there and is deleted
''' afterwards. Messages wraps each step that may open a message box, closes the boxes and returns
''' their titles, so an empty result means no box appeared. The round-trip test resets global state
''' with General.Initialisation and fills Beton, Sable and Gravillon. It writes them with
''' SerializeData, resets again, then reads them back through the form's private Lecture_chaine and
''' DeSerializeData.
''' </summary>
Public Class ProjetTests

    <Fact>
    Public Sub Demarrage_CreeLesDossiersEtEcritUneConfigurationRelisible()
        DansDossierNeuf(
            Sub(dossier)
                Using f As New frmLaboBeton
                    ' Start-up must raise no message box, and the caption must say that no file is
                    ' loaded.
                    Assert.Empty(Messages(Sub() f.Show()))
                    Assert.Equal("Laboratoire béton  :  [ aucun fichier chargé ]", f.Text)
                    Assert.False(f.MnuFormulation.Enabled)
                End Using
                Assert.True(Directory.Exists(Path.Combine(dossier, "Data")))
                Assert.True(Directory.Exists(Path.Combine(dossier, "Note_de_calcul")))
                Assert.True(File.Exists(Path.Combine(dossier, "Aide", "NoAide.mht")))
                Dim ok = True
                ' The ini file written at start-up must read back without error, leaving ok True.
                Lecture_fichier_Ini(Path.Combine(dossier, "cfg_LaboBeton.ini"), ok)
                Assert.True(ok)
            End Sub)
    End Sub

    <Fact>
    Public Sub ChaqueMenu_OuvreSonFormulaireDansLaFenetrePrincipale()
        DansDossierNeuf(
            Sub(dossier)
                Using f As New frmLaboBeton
                    Messages(Sub() f.Show())
                    For Each menu In {f.MnuExigence, f.MnuSable, f.MnuGravillon, f.MnuCiment, f.MnuAdjuvant, f.MnuEnvironnement, f.MnuConfiguration, f.MnuApropos}
                        Dim avant = f.MdiChildren.Length
                        ' Each click must add exactly one MDI child and open no message box.
                        Assert.Empty(Messages(Sub() menu.PerformClick()))
                        Assert.Equal(avant + 1, f.MdiChildren.Length)
                    Next
                    ' The children are compared in click order, which ties each menu to the form
                    ' type it opens.
                    Assert.Equal({"frmExigence", "frmSable", "frmGrav", "frmCiment_Fines", "frmAdjuvant", "frmEnrobage", "frmConfig", "frmSplash"},
                                 f.MdiChildren.Select(Function(c) c.GetType().Name))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub EnregistrerApresNouveau_RangeLIndexDansData()
        DansDossierNeuf(
            Sub(dossier)
                Using f As New frmLaboBeton
                    Messages(Sub() f.Show())
                    Aff.msgData = Path.Combine(dossier, "Data")
                    Aff.FileName = "Essai 3"                ' le nom que Nouveau a donné
                    ' Saving shows exactly one box, titled with the main window's caption, and
                    ' writes the index as Data\Essai 3.txt.
                    Assert.Equal({f.Text}, Messages(Sub() f.MnuEnregistrer.PerformClick()))
                End Using
                Assert.True(File.Exists(Path.Combine(dossier, "Data", "Essai 3.txt")))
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
                ' FileName holds the full index path under Data, as the first Enregistrer leaves
                ' it.
                Aff.FileName = Aff.msgData & "\" & "Essai 1" & ".txt"
                Beton.Formulation = 2 : Beton.Fck = 30
                Sable(0).NomSable = "Sable de Loire" : Sable(0).Val_Tamisat_Refus = New List(Of Double) From {1, 2, 3}
                Gravillon(0).NomGravillon = "Gravillon 4/20" : Gravillon(0).Densite = 2.65
                SerializeData()

                ' Resetting before the read ensures the values checked below come from the file
                ' and not from memory.
                General.Initialisation()
                ' The path is rebuilt with forward slashes, as the open dialog returns it.
                Dim index = Aff.msgData.Replace("\", "/") & "/Essai 1.txt"
                ' Comme OuvrirFichierExistant : Lecture_chaine donne le dossier, puis DeSerializeData.
                Dim chaine As Object() = {index, "", True}
                Using f As New frmLaboBeton
                    ' Lecture_chaine is private, so it is invoked by reflection with chaine itself
                    ' as the argument array; values written back by the call show up in chaine.
                    Messages(Sub() Appel(f, "Lecture_chaine", chaine))
                End Using
                ' The index path is split: element 0 becomes the file part, element 1 the folder
                ' with forward slashes, and the flag stays True.
                Assert.Equal({"/Essai 1.txt", Aff.msgData.Replace("\", "/"), True}, chaine)
                Dim ok = True
                ' The folder found by Lecture_chaine is passed to DeSerializeData along with the
                ' index path.
                DeSerializeData(index, chaine(1), ok)
                Assert.True(ok)
                Assert.Equal(2, Beton.Formulation)
                Assert.Equal(30, Beton.Fck)
                Assert.Equal("Sable de Loire", Sable(0).NomSable)
                Assert.Equal({1.0, 2.0, 3.0}, Sable(0).Val_Tamisat_Refus)
                Assert.Equal("Gravillon 4/20", Gravillon(0).NomGravillon)
                Assert.Equal(2.65, Gravillon(0).Densite)

                Dim lignes = File.ReadAllLines(index)
                ' Pointing the fourth index line at a file that does not exist makes loading throw
                ' FileNotFoundException.
                lignes(3) = "Fichier_Sable_absent"
                File.WriteAllLines(index, lignes)
                Assert.Throws(Of FileNotFoundException)(Sub() DeSerializeData(index, Path.GetDirectoryName(index), ok))

                File.WriteAllLines(index, {lignes(0)})          ' un index réduit à son titre
                ok = True
                ' With only the title line left, loading shows one box titled Lecture des données
                ' and sets ok to False instead of throwing.
                Assert.Equal({"Lecture des données"}, Messages(Sub() DeSerializeData(index, Path.GetDirectoryName(index), ok)))
                Assert.False(ok)
            End Sub)
    End Sub

End Class
