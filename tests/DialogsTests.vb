Imports System.IO.Compression

Public Class DialogsTests

    ''' <summary>
    ''' Runs ouvre (which opens a help window) with, as working folder, a folder whose Aide holds
    ''' the given pages unpacked from the built Aide.zip (all of them for Nothing). Returns the
    ''' number of message boxes met and whether a help window is open.
    ''' </summary>
    Private Shared Function Aide(ouvre As Action, pages As String()) As Tuple(Of Integer, Boolean)
        Initialisation()
        Dim courant = Directory.GetCurrentDirectory()
        Dim dossier = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(dossier, "Aide"))
        Using zip = ZipFile.OpenRead(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Aide.zip"))
            For Each entree In zip.Entries.Where(Function(z) pages Is Nothing OrElse pages.Contains(z.Name))
                entree.ExtractToFile(Path.Combine(dossier, "Aide", entree.Name))
            Next
        End Using
        Try
            Directory.SetCurrentDirectory(dossier)
            Dim n = Messages(ouvre).Count
            Return Tuple.Create(n, Application.OpenForms.OfType(Of frmAide)().Any(Function(f) f.Visible))
        Finally
            For Each f In Application.OpenForms.OfType(Of frmAide)().ToList()
                f.Dispose()
            Next
            Directory.SetCurrentDirectory(courant)
            Directory.Delete(dossier, True)
        End Try
    End Function

    ''' <summary>Opens the help window of a topic number as the help buttons do.</summary>
    Private Shared Sub Sujet(numero As Integer)
        Aff.FichierAide = numero
        Call New frmAide().Show()
    End Sub

    <Fact>
    Public Sub Aide_LeBoutonMeneALaPageDeSonSujet()
        ' The help button of frmExigence's Kdg table shows topic 24, Exigence_TabKdg.mht.
        Assert.Equal(Tuple.Create(0, True), Aide(Sub() Appel(New frmExigence, "BtnHlpAmendementENS_Click"), {"Exigence_TabKdg.mht"}))
    End Sub

    <Fact>
    Public Sub Aide_ChaqueSujetTrouveSaPageDansAideZip()
        For numero = 0 To 38
            Assert.Equal(Tuple.Create(0, True), Aide(Sub() Sujet(numero), Nothing))
        Next
    End Sub

    <Fact>
    Public Sub Aide_SujetInconnu_PageNoAide()
        Assert.Equal(Tuple.Create(0, True), Aide(Sub() Sujet(99), {"NoAide.mht"}))
    End Sub

    <Fact>
    Public Sub Aide_PageAbsente_PrevientEtFermeLaFenetre()
        Assert.Equal(Tuple.Create(1, False), Aide(Sub() Sujet(24), {"NoAide.mht"}))
    End Sub

    ''' <summary>
    ''' Fichier > Nouveau on the main window; a WinForms timer hands the InputBox to reponse once,
    ''' and closes it at the next tick if it is still open.
    ''' </summary>
    Private Shared Sub Nouveau(principale As frmLaboBeton, reponse As Action(Of InputBox))
        Dim t As New Timer With {.Interval = 100}
        Dim vue As InputBox = Nothing
        AddHandler t.Tick, Sub()
                               Dim boite = Application.OpenForms.OfType(Of InputBox)().FirstOrDefault()
                               If boite Is Nothing Then Exit Sub
                               If boite Is vue Then boite.Close() : Exit Sub
                               vue = boite
                               reponse(boite)
                           End Sub
        t.Start()
        Try
            Appel(principale, "NouveauProjet_Click")
        Finally
            t.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Nouveau_LeNomValideDevientLeProjet_AnnulerNeChangeRien()
        Initialisation()
        Using principale As New frmLaboBeton
            Dim titre = principale.Text
            Dim avant = Beton
            Nouveau(principale, Sub(boite) boite.BtnAnnuler.PerformClick())
            Assert.Equal("", Aff.FileName)
            Assert.Equal(titre, principale.Text)
            Assert.Same(avant, Beton)
            Nouveau(principale, Sub(boite)
                                    boite.Txt.Text = " _Essai 2;"
                                    boite.BtnOK.PerformClick()
                                End Sub)
            Assert.Equal("Essai 2", Aff.FileName)
            Assert.Equal("Laboratoire béton  :  [ Essai 2 ]", principale.Text)
            Assert.NotSame(avant, Beton)
        End Using
    End Sub

End Class
