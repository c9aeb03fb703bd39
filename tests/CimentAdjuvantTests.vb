''' <summary>
''' Les formulaires Ciment et Additions (frmCiment_Fines) et Adjuvant (frmAdjuvant), remplis et
''' validés par leur bouton OK.
''' </summary>
Public Class CimentAdjuvantTests
    Implements IDisposable

    ''' <summary>
    ''' Captured when the instance is built, before New switches the thread to the invariant
    ''' culture, so Dispose can put back the test runner's own culture.
    ''' </summary>
    ReadOnly Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Public Sub New()
        ' Le programme travaille avec le point décimal (frmLaboBeton le règle au démarrage).
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        General.Initialisation()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = Culture
    End Sub

    ''' <summary>
    ''' Clique OK ; rend True si une boîte de message est apparue.
    ''' </summary>
    Private Function CliqueOK(Btn As Button) As Boolean
        ' Messages closes each message box with a timer and returns their titles, so any box at
        ' all means the form refused the entry.
        Return Messages(Sub() Btn.PerformClick()).Count > 0
    End Function

    ''' <summary>
    ''' Un CEM II/A-V 52,5 R avec une cendre volante : la densité, la classe vraie, MV et k offerts
    ''' viennent des valeurs de famille ; la classe vraie saisie est gardée pour la classe 52,5.
    ''' </summary>
    Private Function CimentCendreVolante(k As String) As frmCiment_Fines
        ' Set before the form is built, so the k the form offers, checked below as "0.60", comes
        ' from this family value.
        Beton.Addition.V_k = 0.6
        Dim F As New frmCiment_Fines
        F.Show()
        F.CbType.SelectedIndex = 1
        F.CbClasse.SelectedIndex = 0
        F.CbSousClasse.SelectedItem = "V"
        F.CbClasseResistance.SelectedIndex = 2
        ' The form offers 63 as the true class for class index 2; typing 65 checks that a user
        ' value replaces it and is kept as FcE525.
        Assert.Equal("63", F.TxtFcE.Text)
        F.TxtFcE.Text = "65"
        F.CbPrise.SelectedIndex = 1
        F.CbAddition.SelectedIndex = 3
        Assert.Equal("0.60", F.TxtK.Text)
        ' Nothing keeps the offered k; any other text replaces it.
        If k IsNot Nothing Then F.TxtK.Text = k
        Return F
    End Function

    <Fact>
    Public Sub Ciment_CEMII_A_525R_CendreVolante_EstEnregistre()
        Dim F = CimentCendreVolante(Nothing)
        ' No message box: the form accepted the entry, closed itself and saved the values read
        ' below.
        Assert.False(CliqueOK(F.BtnOK))
        Assert.True(F.IsDisposed)
        With Beton.Ciment
            Assert.Equal(2, .Type)
            Assert.Equal(1, .Clinker)
            Assert.Equal(5, .Constituant)
            Assert.Equal(52.5, .ClasseResistance)
            Assert.Equal(2, .Prise)
            Assert.Equal(65, .FcE)
            Assert.Equal(65, .FcE525)
            Assert.Equal(Beton.Ciment.Densite_CEM_II_VW, .Densite)
        End With
        With Beton.Addition
            Assert.Equal(3, .Addition)
            Assert.Equal(Beton.Addition.V_dens, .MV)
            Assert.Equal(0.6, .k)
        End With
    End Sub

    <Fact>
    Public Sub Ciment_kHorsDomaine_EstRefuse_RienNestEnregistre()
        ' A k of 2.5 brings a message, and the form stays open with nothing saved.
        Dim F = CimentCendreVolante("2.5")
        Assert.True(CliqueOK(F.BtnOK))
        Assert.False(F.IsDisposed)
        F.Dispose()
        ' These are the values General.Initialisation left in New: type 1, FcE 50, no addition, k
        ' 1.
        Assert.Equal(1, Beton.Ciment.Type)
        Assert.Equal(50, Beton.Ciment.FcE)
        Assert.Equal(63, Beton.Ciment.FcE525)
        Assert.Equal(0, Beton.Addition.Addition)
        Assert.Equal(1.0, Beton.Addition.k)
    End Sub

    Private Function Superplastifiant(Dosage As String) As frmAdjuvant
        Dim F As New frmAdjuvant
        F.Show()
        F.ChkbPlastifiant.Checked = True
        F.RbtnSuperPlastifiant.Checked = True
        ' Percentages are typed as the user sees them; the saved values below are fractions: 20
        ' becomes 0.2, 1.5 becomes 0.015 and 25 becomes 0.25.
        F.TxtReduc.Text = "20"
        F.TxtDosage.Text = Dosage
        F.TxtExtraitSec.Text = "25"
        F.TxtDensite.Text = "1.1"
        F.ChkbMajFines.Checked = True
        Return F
    End Function

    <Fact>
    Public Sub Adjuvant_Superplastifiant_EstEnregistre()
        Dim F = Superplastifiant("1.5")
        Assert.False(CliqueOK(F.BtnOK))
        Assert.True(F.IsDisposed)
        With Beton
            Assert.True(.Plastifiant)
            Assert.Equal(2, .PlastifiantAdjType)
            ' The 9-digit precision absorbs the rounding left by dividing by 100.
            Assert.Equal(0.2, .PlastifiantReduc, 9)
            Assert.Equal(0.015, .PlastifiantDosage, 9)
            Assert.Equal(0.25, .PlastifiantExtraitSec, 9)
            Assert.Equal(1.1, .PlastifiantDensite, 9)
            Assert.True(.PlastifiantMajFines)
        End With
    End Sub

    <Fact>
    Public Sub Adjuvant_DosageHorsDomaine_EstRefuse_RienNestEnregistre()
        ' A dosage of 3 is refused, so the later checks expect the adjuvant settings unchanged.
        Dim F = Superplastifiant("3")
        Assert.True(CliqueOK(F.BtnOK))
        Assert.False(F.IsDisposed)
        F.Dispose()
        With Beton
            Assert.False(.Plastifiant)
            Assert.Equal(0, .PlastifiantAdjType)
            Assert.Equal(0.1, .PlastifiantReduc)
            Assert.Equal(0.005, .PlastifiantDosage)
            Assert.False(.PlastifiantMajFines)
        End With
    End Sub

End Class
