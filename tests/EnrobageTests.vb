''' <summary>
''' Runs frmEnrobage's calculation for exposure class XC1 under each EN 206 edition, chosen by a
''' radio button looked up by name through the whole control tree. It then checks the text shown.
''' The first edition gives 0.25 as the limestone ratio and no CEM II/A limits. The second gives
''' 0.30, plus its own CEM II/A limits.
''' </summary>
Public Class EnrobageTests

    Private Function Calcul(edition As String) As String
        General.Initialisation()
        Using f As New frmEnrobage
            f.Show()
            CType(f.Controls.Find(edition, True)(0), RadioButton).Checked = True
            f.RbtnXc1.Checked = True
            Appel(f, "BtnCalcul_Click")
            Return f.TxtAffichage.Text
        End Using
    End Function

    <Fact>
    Public Sub ClasseXC1_ChaqueEditionDonneSesPropresLimites()
        Dim t2012 = Calcul("RbtnEN206_2004")
        Assert.Equal(1, Beton.EN206)
        Assert.Contains("XC1", t2012)
        Assert.Contains("Rapport maximal A/(A+C) - Addition calcaire : 0.25", t2012)
        Assert.DoesNotContain("CEM II/A", t2012)

        Dim t2016 = Calcul("RbtnEN206_2022")
        Assert.Equal(2, Beton.EN206)
        Assert.Contains("Addition calcaire catégorie A : 0.30", t2016)
        ' Limites CEM II/A : celles que le calcul applique (champs *_CEMII).
        Dim cem2 = t2016.Substring(t2016.IndexOf("CEM II/A"))
        Assert.Contains("Addition calcaire catégorie A : 0.10", cem2)
        Assert.Contains("siliceuse de minéralogie QZ: 0.00", cem2)
    End Sub

End Class
