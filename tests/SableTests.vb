Public Class SableTests

    ' Tamis disponibles, refus partiels (g) sur 1000 g et tamisats cumulés attendus (%).
    ReadOnly Tamis As Double() = {0.08, 0.16, 0.315, 0.63, 1.25, 2.5, 5}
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
                    Case 1 : s.RefusCumule_g(t) = 1000 - Tamisats(i) * 10
                    Case 2 : s.RefusCumule_Pourcent(t) = 100 - Tamisats(i)
                    Case 3 : s.TamisatCumule_g(t) = Tamisats(i) * 10
                    Case 4 : s.TamisatCumule_Pourcent(t) = Tamisats(i)
                End Select
            Next
            s.ModuleFinesse(mesure, 1)
            For i = 0 To Tamis.Length - 1
                Assert.Equal(Tamisats(i), s.TamisatCumule_Pourcent(Tamis(i)), 6)
            Next
            ' Refus cumulés sur 0,16 - 0,315 - 0,63 - 1,25 - 2,5 - 5 : (95 + 85 + 65 + 40 + 20 + 5) / 100
            Assert.Equal(3.1, s.mf, 6)
        Next
    End Sub

End Class
