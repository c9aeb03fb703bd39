''' <summary>
''' Fills frmExigence with the Dreux-Gorisse method, EN 206, C30/37, the third consistency, two
''' sands and two gravels, then runs its OK handler. It checks what reaches the project: method 1,
''' Fck 30 taken from the class name, Slump 3, and the Sable and Gravillon lists resized to two
''' entries each.
''' </summary>
Public Class ExigenceTests

    <Fact>
    Public Sub OK_StockeMethodeResistanceOuvrabiliteEtNombreDeGranulats()
        General.Initialisation()
        Dim f As New frmExigence
        f.Show()
        f.RbtnDreuxGorisse.Checked = True
        f.RbtnEn206.Checked = True
        f.CbFc28.Text = "C30/37"
        f.CbConsistance.SelectedIndex = 2
        f.NudSable.Value = 2
        f.NudGravillon.Value = 2
        Appel(f, "BtnOK_Click")
        Assert.True(f.IsDisposed)
        Assert.Equal(1, Beton.Formulation)
        Assert.Equal(30, Beton.Fck)
        Assert.Equal(3, Beton.Slump)
        Assert.Equal(2, Beton.NbSable)
        Assert.Equal(2, Sable.Count)
        Assert.Equal(2, Gravillon.Count)
    End Sub

End Class
