''' <summary>
''' Checks that clsGravillon.CalculTamisat gives the same cumulative passing percentages from each
''' of its four input forms (partial retained, cumulative retained in g or %, cumulative passing in
''' g). Each form is fed an equivalent data set on a 500 g sample over the 10, 5 and 2.5 mm sieves.
''' </summary>
Public Class GravillonTests

    <Fact>
    Public Sub CalculTamisat_DonneLesTamisatsCumulesDeChaqueMesure()
        ' 0: refus partiels en g ; 1: refus cumulés en g ; 2: refus cumulés en % ; 3: tamisats cumulés en g
        For Each mesure In {0, 1, 2, 3}
            Dim g As New clsGravillon With {.Mg = 500}
            For Each t In g.Disponibilite_Tamis.Keys.ToList()
                ' Only the 10, 5 and 2.5 mm sieves are made available. A copy of the keys is
                ' iterated while the values are rewritten.
                g.Disponibilite_Tamis(t) = (t = 10 OrElse t = 5 OrElse t = 2.5)
            Next
            ' Partial retained masses of 50, 120 and 200 g on 500 g cumulate to 50, 170 and 370 g,
            ' which is 10, 34 and 74 %, so 90, 66 and 26 % pass; cases 1 to 3 enter those
            ' intermediate forms directly.
            Select Case mesure
                Case 0
                    g.Refus(10) = 50 : g.Refus(5) = 120 : g.Refus(2.5) = 200
                Case 1
                    g.RefusCumule_g(10) = 50 : g.RefusCumule_g(5) = 170 : g.RefusCumule_g(2.5) = 370
                Case 2
                    g.RefusCumule_Pourcent(10) = 10 : g.RefusCumule_Pourcent(5) = 34 : g.RefusCumule_Pourcent(2.5) = 74
                Case 3
                    g.TamisatCumule_g(10) = 450 : g.TamisatCumule_g(5) = 330 : g.TamisatCumule_g(2.5) = 130
            End Select
            g.CalculTamisat(mesure)
            Assert.Equal(90, g.TamisatCumule_Pourcent(10), 6)
            Assert.Equal(66, g.TamisatCumule_Pourcent(5), 6)
            Assert.Equal(26, g.TamisatCumule_Pourcent(2.5), 6)
        Next
    End Sub

End Class
