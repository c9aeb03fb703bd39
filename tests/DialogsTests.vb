Imports System.IO.Compression

Public Class DialogsTests

    ''' <summary>
    ''' Runs action; every modal window it opens (the program's message boxes, InputBox) is handed
    ''' once to repond by a WinForms timer.
    ''' </summary>
    Private Shared Sub Pendant(action As Action, repond As Action(Of Form))
        Dim t As New Timer With {.Interval = 100}
        Dim vus As New List(Of Form)
        AddHandler t.Tick, Sub()
                               ' A window that repond left open is closed at the next tick.
                               For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                   If vus.Contains(f) Then f.Close() : Continue For
                                   vus.Add(f)
                                   repond(f)
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
    End Sub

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
        Dim messages = 0
        Try
            Directory.SetCurrentDirectory(dossier)
            Pendant(ouvre, Sub(f)
                               messages += 1
                               f.Close()
                           End Sub)
            Return Tuple.Create(messages, Application.OpenForms.OfType(Of frmAide)().Any(Function(f) f.Visible))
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

End Class
