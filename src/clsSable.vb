''' <summary>
''' Classe du sable : caractéristiques, granulométrie sur les 23 tamis de 0,063 à 10 mm et module
''' de finesse. Sérialisée en XML (liste General.Sable) : les dictionnaires et les valeurs que le
''' calcul produit portent XmlIgnore.
''' </summary>
<Serializable()>
Public Class clsSable
#Region "Declaration des Variables"

    Private _NomSable As String = "Sable 0/4"
    ''' <summary>
    ''' Répartition en % du sable dans le volume de granulats (calculée)
    ''' </summary>
    Private _S_Vs As Integer
    ''' <summary>
    ''' Volume (L), masse sèche et masse humide (kg) du sable dans 1 m3 de béton (calculés)
    ''' </summary>
    Private _Vol As Integer
    Private _Masse As Integer
    Private _MasseHumide As Integer
    ''' <summary>
    ''' Forme du sable : 1 = concassé, 2 = roulé
    ''' </summary>
    Private _Forme As Integer = 1
    ''' <summary>
    ''' Humidité, absorption d'eau et teneur en fines, en fractions (0,05 = 5 %)
    ''' </summary>
    Private _Humidite As Double = 0.05
    Private _Wabs As Double = 0.01
    Private _TeneurFines As Double = 0.05
    Private _Densite As Double = 2.6
    ''' <summary>
    ''' Masse totale sèche de l'échantillon de sable en g (TextMt du formulaire)
    ''' </summary>
    Private _Ms As Double = 500
    ''' <summary>
    ''' Classe granulaire d/D du sable en mm
    ''' </summary>
    Private _ds As Double = 0
    Private _Dms As Double = 4
    ''' <summary>
    ''' Module de finesse visé pour le mélange de deux sables
    ''' </summary>
    Private _mfCible As Double = 2.5
    ''' <summary>
    ''' Module de finesse calculé par ModuleFinesse
    ''' </summary>
    Private _mf As Double
    ''' <summary>
    ''' Part du sable dans le mélange de deux sables (0 à 1)
    ''' </summary>
    Private _Mf_prop As Double = 1
    Private _Correcteur As Boolean = False
    ''' <summary>
    ''' Mode de saisie (CbRefus) : 0 refus en g, 1 refus cumulés en g, 2 refus cumulés en %,
    ''' 3 tamisats cumulés en g, 4 tamisats cumulés en %
    ''' </summary>
    Private _Choix_mesureGranulo As Integer = 0
    Private _Affichage_CourbeGranulo As Integer = 0

#End Region

#Region "Tamis"

    ''' <summary>
    ''' Les 23 tamis du sable en mm, dans l'ordre croissant que suivent les dictionnaires (le
    ''' mélange de deux sables dans Calcul les parcourt du plus petit au plus grand).
    ''' </summary>
    Private Shared ReadOnly Tamis As Double() = {0.063, 0.08, 0.1, 0.125, 0.16, 0.2, 0.25, 0.315, 0.4, 0.5, 0.63, 0.8, 1, 1.25, 1.6, 2, 2.5, 3.15, 4, 5, 6.3, 8, 10}
    ''' <summary>
    ''' Tamis de la série du module de finesse (modules 23, 26, 29, 32, 35 et 38)
    ''' </summary>
    Private Shared ReadOnly TamisModuleFinesse As Double() = {0.16, 0.315, 0.63, 1.25, 2.5, 5}

    Private Shared Function NouvelleTable() As Dictionary(Of Double, Double)
        Dim Table As New Dictionary(Of Double, Double)
        For Each t In Tamis : Table.Add(t, 0) : Next
        Return Table
    End Function

    ''' <summary>
    ''' Disponibilité de chaque tamis ; par défaut la série du module de finesse.
    ''' </summary>
    Private _Disponibilite_Tamis As Dictionary(Of Double, Boolean) = Tamis.ToDictionary(Function(t) t, Function(t) TamisModuleFinesse.Contains(t))
    <Xml.Serialization.XmlIgnore()> Property Disponibilite_Tamis() As Dictionary(Of Double, Boolean)
        Get
            Return _Disponibilite_Tamis
        End Get
        Set(ByVal value As Dictionary(Of Double, Boolean))
            _Disponibilite_Tamis = value
        End Set
    End Property

    ''' <summary>
    ''' Listes sérialisées de 23 valeurs dans l'ordre des tamis, que Calcul.Lecture_Sable reporte
    ''' dans Disponibilite_Tamis et dans la table du mode de saisie. Vides par défaut, car
    ''' XmlSerializer ajoute les éléments lus à la liste existante.
    ''' </summary>
    Private _Disponibilite_Tamis_Bool As New List(Of Boolean)
    Property Disponibilite_Tamis_Bool() As List(Of Boolean)
        Get
            Return _Disponibilite_Tamis_Bool
        End Get
        Set(ByVal value As List(Of Boolean))
            _Disponibilite_Tamis_Bool = value
        End Set
    End Property
    Public Val_Tamisat_Refus As New List(Of Double)

#End Region

#Region "Granulo du sable"

    <Xml.Serialization.XmlIgnore()> Public Refus As Dictionary(Of Double, Double) = NouvelleTable()
    <Xml.Serialization.XmlIgnore()> Public RefusCumule_g As Dictionary(Of Double, Double) = NouvelleTable()
    <Xml.Serialization.XmlIgnore()> Public RefusCumule_Pourcent As Dictionary(Of Double, Double) = NouvelleTable()
    <Xml.Serialization.XmlIgnore()> Public TamisatCumule_g As Dictionary(Of Double, Double) = NouvelleTable()
    <Xml.Serialization.XmlIgnore()> Public TamisatCumule_Pourcent As Dictionary(Of Double, Double) = NouvelleTable()

#End Region

#Region "Propriétés"

    Property NomSable() As String
        Get
            Return _NomSable
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentException("La valeur du nom du sable n'est pas une chaine de caractères.")
            End If
            _NomSable = value
        End Set
    End Property

    Property ds() As Double
        Get
            Return _ds
        End Get
        Set(ByVal value As Double)
            If value < 0 Then
                Throw New ArgumentException("La Valeur de la classe granulaire du Sable dmini doit être positive.")
            End If
            _ds = value
        End Set
    End Property

    Property Dms() As Double
        Get
            Return _Dms
        End Get
        Set(ByVal value As Double)
            If value < 0 Then
                Throw New ArgumentException("La Valeur de la classe granulaire du Sable D Maxi doit être positive.")
            End If
            _Dms = value
        End Set
    End Property

    Property Forme() As Integer
        Get
            Return _Forme
        End Get
        Set(ByVal value As Integer)
            If Not (value = 1 Or value = 2) Then
                Throw New ArgumentException("La valeur de la forme du sable doit être égale à 1 (concassé) ou 2 (roulé). Or, elle a été renseignée égale à " & value.ToString)
            End If
            _Forme = value
        End Set
    End Property

    Property Densite() As Double
        Get
            Return _Densite
        End Get
        Set(ByVal value As Double)
            If value < 2 OrElse value > 4 Then
                Throw New ArgumentException("La valeur de la densité du sable doit être comprise entre 2 et 4.")
            End If
            _Densite = value
        End Set
    End Property

    Property Humidite() As Double
        Get
            Return _Humidite
        End Get
        Set(ByVal value As Double)
            If value < 0 OrElse value > 0.2 Then
                Throw New ArgumentException("La valeur de l'Humidite du sable doit être comprise entre 0% et 20%." & Environment.NewLine & "La valeur obtenue est égale à " & (value * 100).ToString("#0.00") & " %.")
            End If
            _Humidite = value
        End Set
    End Property

    Property Wabs() As Double
        Get
            Return _Wabs
        End Get
        Set(ByVal value As Double)
            If value < 0 OrElse value > 0.05 Then
                Throw New ArgumentException("La valeur du Coefficient d'absorption d'eau du sable doit être comprise entre 0% et 5%." & Environment.NewLine & "La valeur obtenue est égale à " & (value * 100).ToString("#0.00") & " %.")
            End If
            _Wabs = value
        End Set
    End Property

    Property TeneurFines() As Double
        Get
            Return _TeneurFines
        End Get
        Set(ByVal value As Double)
            If value < 0 OrElse value > 0.3 Then
                Throw New ArgumentException("La valeur de la teneur en fines du sable doit être comprise entre 0% et 30%." & Environment.NewLine & "La valeur obtenue est égale à " & (value * 100).ToString("#0.00") & " %.")
            End If
            _TeneurFines = value
        End Set
    End Property

    Property Ms() As Double
        Get
            Return _Ms
        End Get
        Set(ByVal value As Double)
            ' Ms divise les masses dans ModuleFinesse : elle doit être strictement positive.
            If value <= 0 Then
                Throw New ArgumentException("La valeur de la masse totale de l'échantillon de sable doit être strictement positive.")
            End If
            _Ms = value
        End Set
    End Property

    Property mfCible() As Double
        Get
            Return _mfCible
        End Get
        Set(ByVal value As Double)
            If value < 1 OrElse value > 4 Then
                Throw New ArgumentException("La valeur du module de finesse cible doit être comprise entre 1 et 4.")
            End If
            _mfCible = value
        End Set
    End Property

    ReadOnly Property mf() As Double
        Get
            Return _mf
        End Get
    End Property

    <Xml.Serialization.XmlIgnore()> Property Mf_prop() As Double
        Get
            Return _Mf_prop
        End Get
        Set(ByVal value As Double)
            If value < 0 OrElse value > 1 Then
                Throw New ArgumentException("La part du sable dans le mélange des sables doit être comprise entre 0 et 1.")
            End If
            _Mf_prop = value
        End Set
    End Property

    Property Correcteur() As Boolean
        Get
            Return _Correcteur
        End Get
        Set(ByVal value As Boolean)
            _Correcteur = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> Property S_Vs() As Integer
        Get
            Return _S_Vs
        End Get
        Set(ByVal value As Integer)
            If value < 0 OrElse value > 100 Then
                Throw New ArgumentException("La valeur de répartition en % de sable dans le volume de granulats doit être comprise entre 0 et 100%. La valeur indiquée est " & value.ToString & " %.")
            End If
            _S_Vs = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> Property Vol() As Integer
        Get
            Return _Vol
        End Get
        Set(ByVal value As Integer)
            If value < 0 OrElse value > 850 Then
                Throw New ArgumentException("La valeur du volume de sable doit être comprise entre 0 et 850.")
            End If
            _Vol = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> Property Masse() As Integer
        Get
            Return _Masse
        End Get
        Set(ByVal value As Integer)
            If value < 0 OrElse value > 4000 Then
                Throw New ArgumentException("La valeur de la masse de sable doit être comprise entre 0 et 4000.")
            End If
            _Masse = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()> Property MasseHumide() As Integer
        Get
            Return _MasseHumide
        End Get
        Set(ByVal value As Integer)
            If value < 0 OrElse value > 4000 Then
                Throw New ArgumentException("La valeur de la masse humide de sable doit être comprise entre 0 et 4000.")
            End If
            _MasseHumide = value
        End Set
    End Property

    Property Choix_mesureGranulo() As Integer
        Get
            Return _Choix_mesureGranulo
        End Get
        Set(ByVal value As Integer)
            If value < 0 OrElse value > 4 Then
                Throw New ArgumentException("La valeur du Choix du mode de mesure granulométrique doit être comprise entre 0 et 4.")
            End If
            _Choix_mesureGranulo = value
        End Set
    End Property

    Property Affichage_CourbeGranulo() As Integer
        Get
            Return _Affichage_CourbeGranulo
        End Get
        Set(ByVal value As Integer)
            If value < 0 OrElse value > 1 Then
                Throw New ArgumentException("La valeur du Choix de la courbe granulométrique doit être comprise entre 0 et 1.")
            End If
            _Affichage_CourbeGranulo = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Calcule les tamisats cumulés en % à partir de la saisie du mode i_Tamisat (0 refus en g,
    ''' 1 refus cumulés en g, 2 refus cumulés en %, 3 tamisats cumulés en g, 4 tamisats cumulés
    ''' en % déjà saisis), puis le module de finesse : somme des refus cumulés en % sur les tamis
    ''' disponibles de la série 0,16 - 0,315 - 0,63 - 1,25 - 2,5 - 5 mm, divisée par 100. Seuls les
    ''' tamis disponibles sont mis à jour ; un tamis de la série non disponible ne compte pas.
    ''' Les deux méthodes (Formulation 1 Dreux-Gorisse, 2 Baron-Ollivier) prennent la même série.
    ''' </summary>
    Public Sub ModuleFinesse(ByVal i_Tamisat As Integer, ByVal Formulation As Integer)
        Dim Cumul As Double = 0
        For i = Tamis.Length - 1 To 0 Step -1
            Dim t As Double = Tamis(i)
            ' Cas 0 : le refus cumulé somme les refus de tous les tamis supérieurs, disponibles ou non.
            Cumul += Refus(t)
            If Disponibilite_Tamis(t) Then
                Select Case i_Tamisat
                    Case 0 : RefusCumule_g(t) = Cumul
                    Case 2 : RefusCumule_g(t) = RefusCumule_Pourcent(t) * Ms / 100
                End Select
                If i_Tamisat <= 2 Then TamisatCumule_g(t) = Ms - RefusCumule_g(t)
                If i_Tamisat <= 3 Then TamisatCumule_Pourcent(t) = TamisatCumule_g(t) * 100 / Ms
            End If
        Next

        _mf = 0
        For Each t In TamisModuleFinesse
            If Disponibilite_Tamis(t) Then _mf += 100 - TamisatCumule_Pourcent(t)
        Next
        _mf /= 100
    End Sub

End Class
