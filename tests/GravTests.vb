Imports System.Globalization
Imports System.Threading

''' <summary>
''' Drives frmGrav directly: it opens a new one-gravel project, ticks sieves, types refusals and
''' calls the form's handlers, then reads what reached Gravillon(0).
''' </summary>
Public Class GravTests

    ' Projet neuf à un gravillon ; le formulaire s'ouvre sur l'onglet des tamis
    Private Shared Function Ouverture() As frmGrav
        ' The invariant culture makes entries such as 2.65 and 12.5 parse with a point decimal.
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        General.Initialisation()
        Dim f As New frmGrav
        f.Show()
        Return f
    End Function

    ' Saisit la valeur du tamis choisi dans CbTamis, comme l'utilisateur qui quitte la zone
    Private Shared Sub Saisie_Tamis(f As frmGrav, Tamis As String, Valeur As String)
        f.CbTamis.Text = Tamis
        f.TextRefus.Text = Valeur
        ' The refusal is stored when the field loses focus, so that handler is called directly
        ' once both the sieve and the value are set.
        Appel(f, "TextRefus_LostFocus")
    End Sub

    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    Public Sub OK_RangeLeGravillonSaisiDansGeneral(NbGravillon As Integer)
        Dim f = Ouverture()
        ' NbGravillon is set after the form has opened. With 2, the second gravel does not exist
        ' yet, and OK still stores into Gravillon(0).
        Beton.NbGravillon = NbGravillon                         ' 2 : le second gravillon n'est pas encore créé
        Assert.True(f.ChkbMod32.Checked)                        ' 1,25 mm, tamis par défaut, montré dès l'ouverture
        f.ChkbMod32.Checked = False
        f.ChkbMod42.Checked = True                              ' 12,5 mm
        ' The sieve tab is read when it is left, so it is selected here, after the ticks are set.
        f.TC1.SelectedIndex = 1                                 ' l'onglet des tamis est lu en le quittant
        f.TextNom.Text = "Gravillon 6/14"
        f.Textd.Text = "6"
        f.TextDm.Text = "14"
        f.TextMt.Text = "1000"
        f.TxtDensiteSeche.Text = "2.65"
        Saisie_Tamis(f, "12.5", "300")
        Appel(f, "BtnOK_Click")

        Dim g = Gravillon(0)
        Assert.True(f.IsDisposed)
        Assert.Equal("Gravillon 6/14", g.NomGravillon)
        Assert.Equal(2.65, g.Densite, 6)
        Assert.Equal(6.0, g.dg)
        Assert.Equal(14.0, g.Dmg)
        Assert.Equal(1000.0, g.Mg)
        Assert.True(g.Disponibilite_Tamis(12.5))
        Assert.False(g.Disponibilite_Tamis(1.25))
        ' Disponibilite_Tamis_Bool holds the dictionary's values in the same order.
        Assert.Equal(g.Disponibilite_Tamis.Values, g.Disponibilite_Tamis_Bool)
        Assert.Equal(20, g.Val_Tamisat_Refus.Count)
        ' Index 11 is the twelfth of the 20 sieves, 12.5 mm, where 300 was typed.
        Assert.Equal(300.0, g.Val_Tamisat_Refus(11))           ' 12,5 mm est le 12e tamis
    End Sub

    <Fact>
    Public Sub Granulo_EnregistreeEtRelue_EstLaMeme()
        Dim f = Ouverture()
        f.ChkbMod42.Checked = True
        f.TC1.SelectedIndex = 1
        f.TextMt.Text = "1200"
        f.CbRefus.SelectedIndex = 2                             ' refus cumulés en %
        Assert.Equal("Refus cumulé  (%)", f.LvTamis.Items(0).Text)
        Saisie_Tamis(f, "12.5", "12.5")
        Saisie_Tamis(f, "5", "64")
        Dim Fichier As String = Path.Combine(Path.GetTempPath(), "GravTests.granulo")
        ' The object arrays carry the by-reference arguments. LectureGranulo fills element 1, and
        ' element 2 of Ecriture and Lecture comes back as the success flag.
        Dim Granulo() As Object = {0, True}                     ' comme BtnGranuloSauvegarde, sans la boîte de dialogue
        Appel(f, "LectureGranulo", Granulo)
        Dim Ecriture() As Object = {0, Fichier, Granulo(1)}
        Appel(f, "Ecriture_Fichier_Gravillon", Ecriture)
        Assert.True(Ecriture(2))

        Dim Avant = Gravillon(0)
        ' Replacing Gravillon(0) with a new object shows that the values read come from the file.
        ' Avant keeps the written gravel for comparison.
        Gravillon(0) = New clsGravillon
        Dim Lecture() As Object = {0, Fichier, True}            ' comme BtnCharger, sans la boîte de dialogue
        Appel(f, "Lecture_Fichier_Gravillon", Lecture)
        Assert.True(Lecture(2))
        Dim g = Gravillon(0)
        ' CbRefus index 2 comes back as Choix_mesureGranulo 2. The 12.5 % typed on the 12.5 mm
        ' sieve reads back as RefusCumule_Pourcent(12.5).
        Assert.Equal(2, g.Choix_mesureGranulo)
        Assert.Equal(1200.0, g.Mg)
        Assert.Equal(Avant.Disponibilite_Tamis, g.Disponibilite_Tamis)
        Assert.Equal(Avant.RefusCumule_Pourcent, g.RefusCumule_Pourcent)
        Assert.Equal(12.5, g.RefusCumule_Pourcent(12.5))
        File.Delete(Fichier)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub OK_DensiteVide_EstRefuseeEtRienNEstRange()
        Dim f = Ouverture()
        f.TC1.SelectedIndex = 1
        f.TextNom.Text = "Gravillon 6/14"
        f.TextMt.Text = "1000"
        f.TxtDensiteSeche.Text = ""
        ' An empty density puts an error on its field and stops OK before anything is stored. The
        ' name, density 2.7, mass 500 and empty refusal list checked below are the initial
        ' gravel's values.
        Appel(f, "BtnOK_Click")

        Assert.False(f.IsDisposed)
        Assert.NotEqual("", f.EP1.GetError(f.TxtDensiteSeche))
        Assert.Equal("Gravillon 10/25", Gravillon(0).NomGravillon)
        Assert.Equal(2.7, Gravillon(0).Densite)
        Assert.Equal(500.0, Gravillon(0).Mg)
        Assert.Empty(Gravillon(0).Val_Tamisat_Refus)
        f.Dispose()
    End Sub

End Class
