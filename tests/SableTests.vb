Imports System.Reflection

''' <summary>
''' Checks the sand grading arithmetic of clsSable and the XML round trip of the Sable list. The
''' first test enters one grading in each of five input forms. It expects ModuleFinesse to rebuild
''' the same cumulative passing percentages and a fineness modulus of 3.1. The second test
''' serialises two sands, reads them into a new list and re-serialises to compare the text. It then
''' lets Calcul.Lecture_Sable reload the gradings before recomputing the modulus.
''' </summary>
Public Class SableTests

    ' Tamis disponibles, refus partiels (g) sur 1000 g et tamisats cumulés attendus (%).
    ReadOnly Tamis As Double() = {0.08, 0.16, 0.315, 0.63, 1.25, 2.5, 5}
    ''' <summary>
    ''' Cumulated from the coarsest sieve, 50, 200, 400, 650, 850, 950 and 980 g are retained out of
    ''' 1000 g, so 95, 80, 60, 35, 15, 5 and 2 % pass.
    ''' </summary>
    ReadOnly RefusG As Double() = {30, 100, 200, 250, 200, 150, 50}
    ReadOnly Tamisats As Double() = {2, 5, 15, 35, 60, 80, 95}

    <Fact>
    Public Sub ModuleFinesse_DonneTamisatsEtMfDeChaqueMesure()
        ' 0: refus en g ; 1: refus cumulés en g ; 2: refus cumulés en % ; 3: tamisats cumulés en g ; 4: tamisats cumulés en %
        For Each mesure In {0, 1, 2, 3, 4}
            Dim s As New clsSable With {.Ms = 1000}
            For Each t In s.Disponibilite_Tamis.Keys.ToList()
                s.Disponibilite_Tamis(t) = Tamis.Contains(t)
            Next
            For i = 0 To Tamis.Length - 1
                Dim t = Tamis(i)
                Select Case mesure
                    Case 0 : s.Refus(t) = RefusG(i)
                    ' Cases 1 to 4 are derived from Tamisats on 1000 g; at 2.5 mm, for example, 80
                    ' % passing gives 200 g cumulative retained.
                    Case 1 : s.RefusCumule_g(t) = 1000 - Tamisats(i) * 10
                    Case 2 : s.RefusCumule_Pourcent(t) = 100 - Tamisats(i)
                    Case 3 : s.TamisatCumule_g(t) = Tamisats(i) * 10
                    Case 4 : s.TamisatCumule_Pourcent(t) = Tamisats(i)
                End Select
            Next
            ' The measurement kind tells ModuleFinesse which of the five dictionaries holds the
            ' input.
            s.ModuleFinesse(mesure, 1)
            For i = 0 To Tamis.Length - 1
                Assert.Equal(Tamisats(i), s.TamisatCumule_Pourcent(Tamis(i)), 6)
            Next
            ' Refus cumulés sur 0,16 - 0,315 - 0,63 - 1,25 - 2,5 - 5 : (95 + 85 + 65 + 40 + 20 + 5) / 100
            Assert.Equal(3.1, s.mf, 6)
        Next
    End Sub

    <Fact>
    Public Sub DeuxSables_EnregistresPuisRelusInchanges()
        General.Initialisation()
        Beton.NbSable = 2
        Sable.Clear()
        For k = 1 To 2
            Dim s As New clsSable With {.NomSable = "Sable n" & k, .Ms = 1000 + k, .Forme = k, .Densite = 2.5 + k / 10,
                .Humidite = 0.02 * k, .Wabs = 0.005 * k, .TeneurFines = 0.04 * k, .ds = 0, .Dms = 2 * k,
                .mfCible = 2.6, .Correcteur = (k = 2), .Choix_mesureGranulo = 0, .Affichage_CourbeGranulo = k - 1}
            ' Listes saisies dans l'ordre des 23 tamis, comme les lit Calcul.Lecture_Sable.
            For Each t In s.Disponibilite_Tamis.Keys
                ' A sieve's position in Tamis marks it available. RefusG scaled by Ms/1000 fills
                ' that position (30 × 1001/1000 = 30.03 g on 0.08 mm for sand 1), and 0 fills the
                ' rest.
                Dim i = Array.IndexOf(Tamis, t)
                s.Disponibilite_Tamis_Bool.Add(i >= 0)
                s.Val_Tamisat_Refus.Add(If(i >= 0, RefusG(i) * s.Ms / 1000, 0))
            Next
            Sable.Add(s)
        Next
        Dim avant = Path.Combine(Path.GetTempPath(), "sables_avant.xml")
        Dim apres = Path.Combine(Path.GetTempPath(), "sables_apres.xml")
        SerializeSysKeys(avant, Sable)
        ' ecrits keeps the written list while Sable is replaced with an empty one, so the read
        ' must fill a new instance.
        Dim ecrits = Sable
        Sable = New List(Of clsSable)
        DeSerializeSysKeys(avant, Sable, 4)

        Assert.NotSame(ecrits, Sable)
        Assert.Equal(2, Sable.Count)
        For k = 0 To 1
            Assert.Equal(ecrits(k).NomSable, Sable(k).NomSable)
            Assert.Equal(ecrits(k).Ms, Sable(k).Ms)
            Assert.Equal(ecrits(k).Forme, Sable(k).Forme)
            Assert.Equal(ecrits(k).Humidite, Sable(k).Humidite)
            Assert.Equal(ecrits(k).Correcteur, Sable(k).Correcteur)
            Assert.Equal(ecrits(k).Disponibilite_Tamis_Bool, Sable(k).Disponibilite_Tamis_Bool)
            Assert.Equal(ecrits(k).Val_Tamisat_Refus, Sable(k).Val_Tamisat_Refus)
        Next
        SerializeSysKeys(apres, Sable)
        ' Re-serialising the reloaded list must give identical text, which covers the fields not
        ' asserted one by one.
        Assert.Equal(File.ReadAllText(avant), File.ReadAllText(apres))

        ' Le calcul relit les granulométries chargées : même module de finesse.
        Dim Verif As Boolean = True
        Dim args As Object() = {Verif}
        ' Lecture_Sable is private and shared, so it is invoked by reflection; its flag is read
        ' back from args(0).
        GetType(Calcul).GetMethod("Lecture_Sable", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, args)
        Assert.True(CBool(args(0)))
        For k = 0 To 1
            ' The masses were scaled by Ms/1000, so as percentages of Ms they match the first test
            ' and the modulus is again 3.1.
            Sable(k).ModuleFinesse(Sable(k).Choix_mesureGranulo, 1)
            Assert.Equal(3.1, Sable(k).mf, 6)
        Next
    End Sub

End Class
