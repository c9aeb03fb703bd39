Imports System.Globalization

''' <summary>
''' Fills frmSable for two sands the way a user would, then checks what its OK button stores in the
''' global Sable list. Ouvrir resets global data, sets two sands and adds a clsSable so that
''' Sable(1) exists, then shows the form. Saisir enters a retained mass on one sieve by selecting
''' the sieve, typing the value and calling the private TextRefus_LostFocus. A valid form closes and
''' stores both sands. An out-of-range density keeps the form open with an error and leaves Sable as
''' it was.
''' </summary>
Public Class SableFormTests

    ''' <summary>
    ''' Ouvre frmSable sur deux sables, comme le menu Sables, après remise à zéro des données.
    ''' </summary>
    Private Shared Function Ouvrir() As frmSable
        ' Sets the invariant culture as the current culture, so dot-decimal inputs such as 2.65
        ' read the same on any machine.
        Application.CurrentCulture = CultureInfo.InvariantCulture
        General.Initialisation()
        Beton.NbSable = 2
        Beton.CompPondHumide = True
        Beton.Formulation = 2
        Sable.Add(New clsSable)
        Dim frm As New frmSable
        frm.Show()
        Return frm
    End Function

    ''' <summary>
    ''' Saisit un refus sur un tamis comme l'utilisateur : tamis choisi, valeur tapée, sortie de la case.
    ''' </summary>
    Private Shared Sub Saisir(frm As frmSable, CbT As ComboBox, TxtR As TextBox, Tamis As Double, Valeur As String)
        ' The sieve is picked by its text, written in invariant culture, e.g. 0.063.
        CbT.Text = Tamis.ToString(CultureInfo.InvariantCulture)
        TxtR.Text = Valeur
        ' LostFocus is the handler that stores the typed value, so it is invoked directly rather
        ' than waiting for a focus change.
        Appel(frm, "TextRefus_LostFocus", TxtR, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub DeuxSables_OK_RangeValeursTamisEtGranulo()
        Dim frm = Ouvrir()
        ' A l'ouverture, l'onglet 0 montre les tamis du sable (série du module de finesse par défaut).
        Assert.True(frm.ChkbMod26.Checked)
        Assert.False(frm.ChkbMod19.Checked)
        Assert.True(frm.ChkbMod19_2.Visible)

        frm.ChkbMod19.Checked = True                    ' 0,063 mm pour le sable 1
        frm.ChkbMod41_2.Checked = True                  ' 10 mm pour le sable 2
        frm.TextNomSable.Text = "Sable A" : frm.Textd.Text = "0" : frm.TextDm.Text = "4" : frm.TextMt.Text = "1000"
        frm.TxtDensiteSeche.Text = "2.65" : frm.TxtHumidite.Text = "4" : frm.TxtWabs.Text = "1.5" : frm.TxtFines1.Text = "8"
        frm.RbtnRoule1.Checked = True : frm.ChkbSableCorrecteur1.Checked = True
        frm.CbRefus.SelectedIndex = 0
        Saisir(frm, frm.CbTamis, frm.TextRefus, 2.5, "150")
        Saisir(frm, frm.CbTamis, frm.TextRefus, 0.063, "12.5")

        frm.TextNomSable2.Text = "Sable B" : frm.Textd2.Text = "0" : frm.TextDm2.Text = "2" : frm.TextMt2.Text = "500"
        frm.TxtDensiteSeche2.Text = "2.55" : frm.TxtHumidite2.Text = "6" : frm.TxtWabs2.Text = "2" : frm.TxtFines2.Text = "3"
        frm.TxtMfCible.Text = "2.7"
        frm.CbRefus2.SelectedIndex = 4
        Saisir(frm, frm.CbTamis2, frm.TextRefus2, 10, "100")

        frm.BtnOK.PerformClick()

        Assert.True(frm.IsDisposed)
        With Sable(0)
            Assert.Equal("Sable A", .NomSable)
            Assert.Equal(4, .Dms) : Assert.Equal(1000, .Ms) : Assert.Equal(2.65, .Densite)
            ' Humidity, absorption and fines typed as percentages (4, 1.5, 8) are stored as
            ' fractions (0.04, 0.015, 0.08).
            Assert.Equal(0.04, .Humidite, 9) : Assert.Equal(0.015, .Wabs, 9) : Assert.Equal(0.08, .TeneurFines, 9)
            ' RbtnRoule1 gives Forme 2; the target modulus 2.7, typed once, is stored on both
            ' sands.
            Assert.Equal(2, .Forme) : Assert.True(.Correcteur) : Assert.Equal(2.7, .mfCible)
            Assert.Equal(0, .Choix_mesureGranulo)
            ' The sieve lists have 23 entries. Index 0 is the 0.063 mm sieve and index 16 the 2.5
            ' mm sieve, matching the two values entered; index 22, the 10 mm sieve, is enabled
            ' only for sand 2.
            Assert.Equal(23, .Disponibilite_Tamis_Bool.Count)
            Assert.True(.Disponibilite_Tamis_Bool(0)) : Assert.True(.Disponibilite_Tamis_Bool(16)) : Assert.False(.Disponibilite_Tamis_Bool(22))
            Assert.Equal(23, .Val_Tamisat_Refus.Count)
            Assert.Equal(12.5, .Val_Tamisat_Refus(0)) : Assert.Equal(150, .Val_Tamisat_Refus(16))
        End With
        With Sable(1)
            Assert.Equal("Sable B", .NomSable)
            Assert.Equal(2.55, .Densite) : Assert.Equal(0.06, .Humidite, 9) : Assert.False(.Correcteur)
            ' CbRefus2 index 4 is stored as Choix_mesureGranulo 4.
            Assert.Equal(2.7, .mfCible) : Assert.Equal(4, .Choix_mesureGranulo)
            Assert.True(.Disponibilite_Tamis_Bool(22)) : Assert.False(.Disponibilite_Tamis_Bool(0))
            Assert.Equal(100, .Val_Tamisat_Refus(22))
        End With
    End Sub

    <Fact>
    Public Sub DensiteHorsBornes_Refusee_RienNestRange()
        Dim frm = Ouvrir()
        frm.TextNomSable.Text = "Sable A"
        frm.ChkbMod19.Checked = True
        ' Only the second sand's density is out of range, yet OK must store nothing for either
        ' sand.
        frm.TxtDensiteSeche2.Text = "3.5"               ' granulat lourd

        frm.BtnOK.PerformClick()

        Assert.False(frm.IsDisposed)
        ' The error provider flags the offending box and Sable keeps its reset values, so
        ' validation runs before any field is copied.
        Assert.NotEqual("", frm.EP1.GetError(frm.TxtDensiteSeche2))
        Assert.NotEqual("Sable A", Sable(0).NomSable)
        Assert.Empty(Sable(0).Disponibilite_Tamis_Bool)
        ' Sable(1) still has the default density of a new clsSable.
        Assert.Equal(New clsSable().Densite, Sable(1).Densite)
        ' The form stayed open, so it is disposed here.
        frm.Dispose()
    End Sub

End Class
