''' <summary>
''' Holds one gravel class's description (name, size bounds, shape, quality and supply grades,
''' density, moisture, absorption, target dry mass) and its sieve analysis, with every property
''' setter throwing ArgumentException when a value is out of range. The sieve data lives in parallel
''' dictionaries keyed by the same twenty sieve apertures in mm, from 1 to 80. Disponibilite_Tamis
''' decides which sieves get computed, and Mg is the total mass behind every conversion. A caller
''' fills Refus, RefusCumule_g, RefusCumule_Pourcent or TamisatCumule_g according to the chosen
''' mode, then calls CalculTamisat with that mode. CalculTamisat derives cumulative passing masses
''' with TamisatCumuleG and then passing percentages with TamisatCumulePourcent, always in that
''' order, because the percentages read the masses just written. The dictionaries and a few integer
''' properties carry XmlIgnore, so XML serialization keeps only the scalar settings and the two
''' lists.
''' </summary>
<Serializable()>
Public Class clsGravillon
#Region "Declaration des Variables"

    ''' <summary>
    ''' The default name agrees with the default bounds _dg = 10 and _Dmg = 25, but nothing links
    ''' them: changing dg or Dmg leaves this text as it is.
    ''' </summary>
    Private _NomGravillon As String = "Gravillon 10/25"
    ''' <summary>
    ''' Répartition en % du gravillon dans le volume de granulats
    ''' </summary>
    Private _G_Vg As Integer
    ''' <summary>
    ''' The integer fields below have no initialiser and start at 0. Their setters reject 0, so the
    ''' value 0 can only come from this default.
    ''' </summary>
    Private _Vol As Integer
    Private _Masse As Integer
    Private _MasseHumide As Integer
    ''' <summary>
    ''' Coefficient de difficulté de réalisation du gravillon (définie par défaut à 1 - facile)
    ''' </summary>
    ''' <remarks>
    ''' Valeurs possibles:
    ''' 1 = facile à réaliser
    ''' 2 = réalisable
    ''' 3 = difficile à réaliser
    ''' 4 = très difficile à réaliser.
    ''' </remarks>
    Private _Qualite As Integer = 1
    ''' <summary>
    ''' Coefficient de difficulté d'approvisionement des granulats (définie par défaut à 1 - facile)
    ''' </summary>
    ''' <remarks>
    ''' Valeurs possibles:
    ''' 1 = facile à réaliser
    ''' 2 = réalisable
    ''' 3 = difficile à réaliser
    ''' </remarks>
    Private _Petrographie As Integer = 1
    ''' <summary>
    ''' Type de granulat (définie par défaut à 1 - roulé)
    ''' </summary>
    ''' <remarks>
    ''' Valeurs possibles:
    ''' 1 = roulé,
    ''' 2 = concassé.</remarks>
    Private _Type_Granulat As Integer = 1
    ''' <summary>
    ''' Humidite de la classe granulaire (définie par défaut à 0,03) = Hum 3%
    ''' </summary>
    ''' <remarks>L'humidité est la proportion d'eau libre contenue dans les granulats.
    ''' Cette valeur, exprimée en pour cent, est obtenue par le rapport entre la masse d'eau libre, 
    ''' et la masse sèche de l'échantillon. Ce rapport multiplié par cent représente donc la proportion 
    ''' massique d'eau libre des granulats.</remarks>
    Private _Humidite As Double = 0.03
    ''' <summary>
    ''' Coefficient d'absorption d'eau ramenée à une masse (définie par défaut à 0,0015) => Soit 0,15 %
    ''' </summary>
    ''' <remarks>
    ''' L'absorption d'un granulat désigne le poids d'eau absorbée par unité de poids de ce matériau 
    ''' saturé et sec de surface (SSS). 
    ''' Cette absorption est donc la fraction massique de fluide (généralement de l'eau) retenue par un 
    ''' granulat à siccité optimale, ne cédant plus d'eau par capillarité. 
    ''' C'est un nombre généralement exprimé en pourcentage, qui ne tient pas compte de l'eau de surface.</remarks>
    Private _Wabs As Double = 0.0015
    ''' <summary>
    ''' Densite du gravillon (définie par défaut à 2,7)
    ''' </summary>
    Private _Densite As Double = 2.7
    ''' <summary>
    ''' Quantité de cette classe granulaire désirée en masse sèche etuvée (définie par défaut à 500)
    ''' </summary>
    Private _Mg As Double = 500
    ''' <summary>
    ''' Classe granulaire Gravillon Dmini = (définie par défaut à 10)
    ''' </summary>
    ''' <remarks>
    ''' Par définition la matrice ne peut pas se trouver disposé en une classe granulaire inférieure à 8 mm ou 6 mm selon la D Maxi des granulats.</remarks>
    Private _dg As Double = 10
    ''' <summary>
    ''' Classe granulaire Gravillon D Maxi = (définie par défaut à 25)
    ''' </summary>
    Private _Dmg As Double = 25
    ''' <summary>
    ''' choix méthode de mesure (0: mesuré / 2: calculé / 1: estimé) de la répartition des masses de granulats
    ''' </summary>
    Private _Choix_mesureGranulo As Integer = 0
    ''' <summary>
    ''' choix d'affichage de la courbe granulo (définie par défaut à 0)
    ''' </summary>
    Private _Affichage_CourbeGranulo As Integer = 0

#End Region

#Region "Precisions sur Tamis"

    'Granulat pour Béton
    '    Diamètre du trou du tamis (en mm)
    '    Dimension des granulats (en mm)
    '    Nomenclature du granulat (en fonction de la dimension)
    '    Masse de l'échantillon pour essai (en kg)
    'Dmax inférieur à 40mm     d/D         0/10        4         2 
    'Dmax égal à 50 mm ou 63mm     d/D     0/20        12,5       6
    'Dmax supérieur à 80mm et volume < 42 l     d/D     0/31.5      31.5    16
    'Dmax supérieur à 80mm et volume >42 l     d/D     0/31.5       63    31.5 
    'Les granulats d > 63 mm sont des cailloux

#End Region

#Region "Variables en point"

    ''' <summary>
    ''' Sieve availability, keyed by aperture in mm. The keys are Double literals, and every lookup
    ''' in CalculTamisat and its helpers uses the exact same literals, so a replacement dictionary
    ''' must contain all twenty keys or the indexer throws KeyNotFoundException. By default only the
    ''' 1.25, 2.5, 5 and 10 mm sieves are active.
    ''' </summary>
    Private _Disponibilite_Tamis As New Dictionary(Of Double, boolean) From {{1 , False},
                                                                             {1.25, True},
                                                                             {1.6, False},
                                                                             {2, False},
                                                                             {2.5, True},
                                                                             {3.15, False},
                                                                             {4, False},
                                                                             {5, True},
                                                                             {6.3, False},
                                                                             {8, False},
                                                                             {10, True},
                                                                             {12.5, False},
                                                                             {16, False},
                                                                             {20, False},
                                                                             {25, False},
                                                                             {31.5, False},
                                                                             {40, False},
                                                                             {50, False},
                                                                             {63, False},
                                                                             {80, False}}
    ''' <summary>
    ''' XmlSerializer cannot serialize IDictionary types, and XmlIgnore keeps it from trying. The
    ''' availability map is therefore not written to or read from XML. The setter replaces the whole
    ''' map by reference with no key check.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Property Disponibilite_Tamis() As Dictionary(Of Double, boolean)
        Get
            Return _Disponibilite_Tamis
        End Get
        Set(ByVal value As Dictionary(Of Double, boolean))
            _Disponibilite_Tamis = value
        End Set
    End Property

    ''' <summary>
    ''' Being a List, this is serialized by XmlSerializer. No code in this class reads or fills it,
    ''' so nothing here keeps it in step with Disponibilite_Tamis.
    ''' </summary>
    Private _Disponibilite_Tamis_Bool As New List(Of boolean)
    Property Disponibilite_Tamis_Bool() As List(Of boolean)
        Get
            Return _Disponibilite_Tamis_Bool
        End Get
        Set(ByVal value As List(Of boolean))
            _Disponibilite_Tamis_Bool = value
        End Set
    End Property

#End Region

#Region "Granulo des Gravillons"

    ''' <summary>
    ''' Mass retained on each single sieve, in g, keyed like Disponibilite_Tamis. Only mode 0 of
    ''' CalculTamisat reads it, and it sums all twenty entries whether or not the sieve is
    ''' available.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Refus As New Dictionary(Of Double, Double) From {{1 , 0},
                                                                                            {1.25, 0},
                                                                                            {1.6, 0},
                                                                                            {2, 0},
                                                                                            {2.5, 0},
                                                                                            {3.15, 0},
                                                                                            {4, 0},
                                                                                            {5, 0},
                                                                                            {6.3, 0},
                                                                                            {8, 0},
                                                                                            {10, 0},
                                                                                            {12.5, 0},
                                                                                            {16, 0},
                                                                                            {20, 0},
                                                                                            {25, 0},
                                                                                            {31.5, 0},
                                                                                            {40, 0},
                                                                                            {50, 0},
                                                                                            {63, 0},
                                                                                            {80, 0}}
    ''' <summary>
    ''' Cumulative mass retained at each sieve, in g. Mode 0 builds it from Refus and mode 2 from
    ''' RefusCumule_Pourcent, while mode 1 expects the caller to have filled it already.
    ''' TamisatCumuleG turns it into passing masses.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public RefusCumule_g As New Dictionary(Of Double, Double) From {{1 , 0},
                                                                                                    {1.25, 0},
                                                                                                    {1.6, 0},
                                                                                                    {2, 0},
                                                                                                    {2.5, 0},
                                                                                                    {3.15, 0},
                                                                                                    {4, 0},
                                                                                                    {5, 0},
                                                                                                    {6.3, 0},
                                                                                                    {8, 0},
                                                                                                    {10, 0},
                                                                                                    {12.5, 0},
                                                                                                    {16, 0},
                                                                                                    {20, 0},
                                                                                                    {25, 0},
                                                                                                    {31.5, 0},
                                                                                                    {40, 0},
                                                                                                    {50, 0},
                                                                                                    {63, 0},
                                                                                                    {80, 0}}
    ''' <summary>
    ''' Cumulative percentage retained. It is read only by mode 2, which scales it by Mg into
    ''' RefusCumule_g.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public RefusCumule_Pourcent As New Dictionary(Of Double, Double) From {{1, 0},
                                                                                                           {1.25, 0},
                                                                                                           {1.6, 0},
                                                                                                           {2, 0},
                                                                                                           {2.5, 0},
                                                                                                           {3.15, 0},
                                                                                                           {4, 0},
                                                                                                           {5, 0},
                                                                                                           {6.3, 0},
                                                                                                           {8, 0},
                                                                                                           {10, 0},
                                                                                                           {12.5, 0},
                                                                                                           {16, 0},
                                                                                                           {20, 0},
                                                                                                           {25, 0},
                                                                                                           {31.5, 0},
                                                                                                           {40, 0},
                                                                                                           {50, 0},
                                                                                                           {63, 0},
                                                                                                           {80, 0}}
    ''' <summary>
    ''' Cumulative mass passing each sieve, in g, always written by TamisatCumuleG as Mg minus
    ''' RefusCumule_g. Mode 3 uses whatever the caller left here.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public TamisatCumule_g As New Dictionary(Of Double, Double) From {{1 , 0},
                                                                                                    {1.25, 0},
                                                                                                    {1.6, 0},
                                                                                                    {2, 0},
                                                                                                    {2.5, 0},
                                                                                                    {3.15, 0},
                                                                                                    {4, 0},
                                                                                                    {5, 0},
                                                                                                    {6.3, 0},
                                                                                                    {8, 0},
                                                                                                    {10, 0},
                                                                                                    {12.5, 0},
                                                                                                    {16, 0},
                                                                                                    {20, 0},
                                                                                                    {25, 0},
                                                                                                    {31.5, 0},
                                                                                                    {40, 0},
                                                                                                    {50, 0},
                                                                                                    {63, 0},
                                                                                                    {80, 0}}
    ''' <summary>
    ''' Cumulative percentage passing each sieve, the final output of every mode except 4. Each
    ''' entry is TamisatCumule_g * 100 / Mg.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public TamisatCumule_Pourcent As New Dictionary(Of Double, Double) From {{1, 0},
                                                                                                            {1.25, 0},
                                                                                                            {1.6, 0},
                                                                                                            {2, 0},
                                                                                                            {2.5, 0},
                                                                                                            {3.15, 0},
                                                                                                            {4, 0},
                                                                                                            {5, 0},
                                                                                                            {6.3, 0},
                                                                                                            {8, 0},
                                                                                                            {10, 0},
                                                                                                            {12.5, 0},
                                                                                                            {16, 0},
                                                                                                            {20, 0},
                                                                                                            {25, 0},
                                                                                                            {31.5, 0},
                                                                                                            {40, 0},
                                                                                                            {50, 0},
                                                                                                            {63, 0},
                                                                                                            {80, 0}}
    ''' <summary>
    ''' A list of doubles serialized to XML, unlike the dictionaries above. CalculTamisat neither
    ''' reads nor writes it.
    ''' </summary>
    Public Val_Tamisat_Refus As List(Of Double) = New List(Of Double)

#End Region

#Region "Propriétés"

    ''' <summary>
    ''' Serialized property for the gravel class name. The setter goes through IsString before
    ''' storing.
    ''' </summary>
    Property NomGravillon() As String
        Get
            Return _NomGravillon
        End Get
        Set(ByVal value As String)
            ' IsString converts to text and fails only on an empty result, so Nothing and "" are
            ' rejected while whitespace or any other text is accepted.
            If Not IsString(value) Then
                Throw New ArgumentException("La valeur du nom du gravillon n'est pas une chaine de caractères.")
            End If
            _NomGravillon = value
        End Set
    End Property

    ''' <summary>
    ''' Percentage of this gravel in the aggregate volume, an integer from 0 to 100 inclusive. It is
    ''' excluded from XML and so is not restored on deserialization.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Property G_Vg() As Integer
        Get
            Return _G_Vg
        End Get
        Set(ByVal value As Integer)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La valeur de répartition en % de gravillon n'est pas numérique.")
            End If
            ' IsNumeric is always satisfied for an Integer argument, so the two range checks are
            ' what actually constrain the value: -1 and 101 throw, 0 and 100 are stored.
            If value < 0 Then
                Throw New ArgumentException("La valeur de répartition en % de gravillon dans le volume de granulats ne peut être négative. La valeur indiquée est " & value.ToString & " %.")
            End If
            If value > 100 Then
                Throw New ArgumentException("La valeur de répartition en % de gravillon dans le volume de granulats ne peut pas être supérieure à 100%. La valeur indiquée est " & value.ToString & " %.")
            End If
            _G_Vg = value
        End Set
    End Property

    ''' <summary>
    ''' Dry sample mass in g, the divisor in TamisatCumulePourcent and the multiplier in mode 2 of
    ''' CalculTamisat. It is serialized, unlike Masse.
    ''' </summary>
    Property Mg() As Double
        Get
            Return _Mg
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La valeur de la masse totale de l'échantillon de gravillon n'est pas numérique.")
            End If
            ' Zero passes this check. With Mg = 0, TamisatCumulePourcent divides by zero in Double
            ' arithmetic and stores Infinity, or NaN when the passing mass is also 0, without
            ' raising an exception.
            If value < 0 Then
                Throw New ArgumentException("La valeur de la masse totale de l'échantillon de gravillon doit être positif.")
            End If
            _Mg = value
        End Set
    End Property

    ''' <summary>
    ''' Lower size bound of the gravel class, in mm, checked only for being non-negative. No
    ''' comparison with Dmg is made, and nothing in this class reads it.
    ''' </summary>
    Property dg() As Double
        Get
            Return _dg
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La Valeur de la classe granulaire du Gravillon dmini n'est pas numérique.")
            End If
            If value < 0 Then
                Throw New ArgumentException("La Valeur de la classe granulaire du Gravillon dmini doit être positive.")
            End If
            _dg = value
        End Set
    End Property

    ''' <summary>
    ''' Upper size bound of the gravel class, in mm, validated the same way as dg and independently
    ''' of it.
    ''' </summary>
    Property Dmg() As Double
        Get
            Return _Dmg
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La Valeur de la classe granulaire du Gravillon D Maxi n'est pas numérique.")
            End If
            If value < 0 Then
                Throw New ArgumentException("La Valeur de la classe granulaire du Gravillon D Maxi doit être positive.")
            End If
            _Dmg = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes _Type_Granulat under the name Forme. Only 1 (rolled) or 2 (crushed) are accepted, so
    ''' values such as 0 or 3 throw.
    ''' </summary>
    Property Forme() As Integer
        Get
            Return _Type_Granulat
        End Get
        Set(ByVal value As Integer)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La valeur du type de Gravillon n'est pas numérique.")
            End If
            ' The non-short-circuit Or is harmless here because each comparison is a plain Boolean
            ' with no side effects.
            If Not (value = 1 Or value = 2) Then
                Throw New ArgumentException("La valeur du type de Gravillon doit être égale à 1 ou 2. Or, elle a été renseignée égale à " & value.ToString)
            End If
            _Type_Granulat = value
        End Set
    End Property

    ''' <summary>
    ''' Accepts only the four grades 1 to 4 listed on _Qualite. Any other integer throws, with the
    ''' rejected value in the message.
    ''' </summary>
    Property Qualite() As Integer
        Get
            Return _Qualite
        End Get
        Set(ByVal value As Integer)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La valeur de la Qualité du gravillon n'est pas numérique.")
            End If
            If Not (value = 1 Or value = 2 Or value = 3 Or value = 4) Then
                Throw New ArgumentException("La valeur de la Qualité du gravillon doit être égale à 1, 2, 3 ou 4. Or, elle a été renseignée égale à " & value.ToString)
            End If
            _Qualite = value
        End Set
    End Property

    ''' <summary>
    ''' Accepts only 1, 2 or 3, following the three grades documented on _Petrographie.
    ''' </summary>
    Property Petrographie() As Integer
        Get
            Return _Petrographie
        End Get
        Set(ByVal value As Integer)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La valeur de la Pétrographie du Gravillon n'est pas numérique.")
            End If
            If Not (value = 1 Or value = 2 Or value = 3) Then
                Throw New ArgumentException("La valeur de la Qualité du gravillon doit être égale à 1, 2 ou 3. Or, elle a été renseignée égale à " & value.ToString)
            End If
            _Petrographie = value
        End Set
    End Property

    ''' <summary>
    ''' Density must lie in the closed range 2 to 4, so the default 2.7 passes, while 1.9 or 4.01
    ''' throw.
    ''' </summary>
    Property Densite() As Double
        Get
            Return _Densite
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La valeur de la densité du gravillon n'est pas numérique.")
            End If
            ' OrElse stops at the first failed bound, and both ends are inclusive because the
            ' tests are strict inequalities.
            If value < 2 OrElse value > 4 Then
                Throw New ArgumentException("La valeur de la densité du gravillon doit être comprise entre 2 et 4.")
            End If
            _Densite = value
        End Set
    End Property

    ''' <summary>
    ''' Moisture stored as a fraction, not a percentage: 0.03 means 3 %. The accepted range is 0.001
    ''' to 0.1 inclusive, so a value of 0 is rejected even though the message quotes 0 %.
    ''' </summary>
    Property Humidite() As Double
        Get
            Return _Humidite
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La valeur de l'Humidite du gravillon n'est pas numérique.")
            End If
            If value < 0.001 OrElse value > 0.1 Then
                ' The message multiplies by 100 and formats with "#0", so the percentage is
                ' rounded to a whole number: an input of 0.0004 is reported as "0 %" and 0.15 as
                ' "15 %".
                Throw New ArgumentException("La valeur de l'Humidite du gravillon doit être comprise entre 0% et 10%." & Environment.NewLine & "La valeur obtenue est égale à " & (value * 100).ToString("#0") & " %.")
            End If
            _Humidite = value
        End Set
    End Property

    ''' <summary>
    ''' Absorption coefficient, stored as a fraction from 0.00001 to 0.02 inclusive. The default
    ''' 0.0015 (0.15 %) sits inside this range.
    ''' </summary>
    Property Wabs() As Double
        Get
            Return _Wabs
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La valeur du Coefficient d'absorption d'eau du gravillon n'est pas numérique.")
            End If
            ' As with Humidite, the error text rounds value * 100 to an integer, so rejected
            ' values below 0.005 all print as "0 %".
            If value < 0.00001 OrElse value > 0.02 Then
                Throw New ArgumentException("La valeur du Coefficient d'absorption d'eau du gravillon doit être comprise entre 0,01% et 2%." & Environment.NewLine & "La valeur obtenue est égale à " & (value * 100).ToString("#0") & " %.")
            End If
            _Wabs = value
        End Set
    End Property

    ''' <summary>
    ''' Integer volume, limited to 1 through 850 and excluded from XML. The backing field starts at
    ''' 0 until the setter is used.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Property Vol() As Integer
        Get
            Return _Vol
        End Get
        Set(ByVal value As Integer)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La valeur du volume de gravillon n'est pas numérique.")
            End If
            If value < 1 OrElse value > 850 Then
                Throw New ArgumentException("La valeur du volume de gravillon doit être comprise entre 1 et 850.")
            End If
            _Vol = value
        End Set
    End Property

    ''' <summary>
    ''' Integer mass with the range 1 to 4000 enforced by the code. It is independent of Mg, which
    ''' is what the sieve calculations use.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Property Masse() As Integer
        Get
            Return _Masse
        End Get
        Set(ByVal value As Integer)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La valeur de la masse de gravillon n'est pas numérique.")
            End If
            If value < 1 OrElse value > 4000 Then
                Throw New ArgumentException("La valeur de la masse de gravillon doit être comprise entre 10 et 4000.")
            End If
            _Masse = value
        End Set
    End Property

    ''' <summary>
    ''' Same range rule as Masse. Like it, it is excluded from XML and is not used by the sieve
    ''' calculations.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Property MasseHumide() As Integer
        Get
            Return _MasseHumide
        End Get
        Set(ByVal value As Integer)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La valeur de la masse de gravillon n'est pas numérique.")
            End If
            If value < 1 OrElse value > 4000 Then
                Throw New ArgumentException("La valeur de la masse de gravillon doit être comprise entre 10 et 4000.")
            End If
            _MasseHumide = value
        End Set
    End Property

    ''' <summary>
    ''' Selects the input mode. Its accepted range 0 to 4 matches the Case labels of CalculTamisat,
    ''' although that method receives its mode as an argument rather than reading this property.
    ''' </summary>
    Property Choix_mesureGranulo() As Integer
        Get
            Return _Choix_mesureGranulo
        End Get
        Set(ByVal value As Integer)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La valeur du Choix du mode de mesure granulométrique n'est pas numérique.")
            End If
            ' The two bounds are checked separately, but both raise the same message, so -1 and 5
            ' report identically.
            If value < 0 Then
                Throw New ArgumentException("La valeur du Choix du mode de mesure granulométrique doit être comprise entre 0 et 4.")
            End If
            If value > 4 Then
                Throw New ArgumentException("La valeur du Choix du mode de mesure granulométrique doit être comprise entre 0 et 4.")
            End If
            _Choix_mesureGranulo = value
        End Set
    End Property

    ''' <summary>
    ''' Display selector limited to 0 or 1. Nothing in this class branches on it.
    ''' </summary>
    Property Affichage_CourbeGranulo() As Integer
        Get
            Return _Affichage_CourbeGranulo
        End Get
        Set(ByVal value As Integer)
            If Not IsNumeric(value) Then
                Throw New ArgumentException("La valeur du Choix de la courbe granulométrique n'est pas numérique.")
            End If
            If value < 0 Then
                Throw New ArgumentException("La valeur du Choix de la courbe granulométrique doit être comprise entre 0 et 1.")
            End If
            If value > 1 Then
                Throw New ArgumentException("La valeur du Choix de la courbe granulométrique doit être comprise entre 0 et 1.")
            End If
            _Affichage_CourbeGranulo = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Turns whichever sieve input the mode implies into cumulative passing masses and percentages
    ''' for the available sieves. Modes 0 and 2 first build RefusCumule_g, mode 1 starts from an
    ''' existing RefusCumule_g, mode 3 only recomputes percentages from an existing TamisatCumule_g,
    ''' and mode 4 does nothing. Entries for unavailable sieves are never recomputed, so they keep
    ''' whatever value they held before.
    ''' </summary>
    Public Sub CalculTamisat(ByVal i_Tamisat As Integer)
        '' Cas N°0 si saisie des refus ou refus cumulé des tamisats (g ou %) du Ciment (Saisie des données Brut de l'essai): TamisatCumule.refusNet_g = Reflus + Reflus.cumulé
        '' Cas N°1 si saisie des tamisats cum&lés en apourcentage: TamisatCumule.Pourcent = 100 – RefusCumule.Pourcent
        '' Cas N°2 si saisie des tamisats cumulés exprimés en g: TamisatCumule.g = Mg - RefusCumule.g
        '' Cas N°3 tous paramètres saisis en pourcentage: TamisatCumule.Pourcent = TamisatCumule.g * TamisatCumule.Pourcent / TamisatCumule.g
        '' Cas N°4 si saisie du granulo globale et lequel veut trop pas accer au granulo détaillé (non traité dans Laabo-Béton).
#Region "Calcul des tamisats"
        ' The argument is not validated. An integer outside 0 to 4 matches no Case and the method
        ' returns without changing anything.
        Select Case i_Tamisat
            ' Mode 0 accumulates single-sieve retained masses from the coarsest sieve (80 mm)
            ' downward, so each sieve's cumulative value is its own Refus plus every coarser
            ' Refus. With the default sieves and Refus(10) = 100, Refus(5) = 300, Refus(2.5) = 80,
            ' this gives 100, 400 and 480 g at 10, 5 and 2.5 mm.
            Case 0
                ' Only the assignment depends on availability. Every sum reads all coarser Refus
                ' entries, so a non-zero mass typed against a disabled sieve still counts in the
                ' cumulative values of the finer, enabled ones.
                If Disponibilite_Tamis(80) = True Then RefusCumule_g(80) = Refus(80)
                If Disponibilite_Tamis(63) = True Then RefusCumule_g(63) = Refus(80) + Refus(63)
                If Disponibilite_Tamis(50) = True Then RefusCumule_g(50) = Refus(80) + Refus(63) + Refus(50)
                If Disponibilite_Tamis(40) = True Then RefusCumule_g(40) = Refus(80) + Refus(63) + Refus(50) + Refus(40)
                If Disponibilite_Tamis(31.5) = True Then RefusCumule_g(31.5) = Refus(80) + Refus(63) + Refus(50) + Refus(40) + Refus(31.5)
                If Disponibilite_Tamis(25) = True Then RefusCumule_g(25) = Refus(80) + Refus(63) + Refus(50) + Refus(40) + Refus(31.5) + Refus(25)
                If Disponibilite_Tamis(20) = True Then RefusCumule_g(20) = Refus(80) + Refus(63) + Refus(50) + Refus(40) + Refus(31.5) + Refus(25) + Refus(20)
                If Disponibilite_Tamis(16) = True Then RefusCumule_g(16) = Refus(80) + Refus(63) + Refus(50) + Refus(40) + Refus(31.5) + Refus(25) + Refus(20) + Refus(16)
                If Disponibilite_Tamis(12.5) = True Then RefusCumule_g(12.5) = Refus(80) + Refus(63) + Refus(50) + Refus(40) + Refus(31.5) + Refus(25) + Refus(20) + Refus(16) + Refus(12.5)
                ' With the defaults, this is the coarsest sieve that is enabled, so its value is
                ' the first non-zero cumulative retained mass when only the enabled sieves carry
                ' data.
                If Disponibilite_Tamis(10) = True Then RefusCumule_g(10) = Refus(80) + Refus(63) + Refus(50) + Refus(40) + Refus(31.5) + Refus(25) + Refus(20) + Refus(16) + Refus(12.5) + Refus(10)
                If Disponibilite_Tamis(8) = True Then RefusCumule_g(8) = Refus(80) + Refus(63) + Refus(50) + Refus(40) + Refus(31.5) + Refus(25) + Refus(20) + Refus(16) + Refus(12.5) + Refus(10) + Refus(8)
                If Disponibilite_Tamis(6.3) = True Then RefusCumule_g(6.3) = Refus(80) + Refus(63) + Refus(50) + Refus(40) + Refus(31.5) + Refus(25) + Refus(20) + Refus(16) + Refus(12.5) + Refus(10) + Refus(8) + Refus(6.3)
                ' Running total of all retained masses from 80 mm to 6.3 mm. It is computed
                ' regardless of whether 6.3 mm is enabled, so the finer sieves below still include
                ' those masses.
                Dim sTemp As Double = Refus(80) + Refus(63) + Refus(50) + Refus(40) + Refus(31.5) + Refus(25) + Refus(20) + Refus(16) + Refus(12.5) + Refus(10) + Refus(8) + Refus(6.3)
                ' From here on, each finer sieve adds one more Refus term to sTemp. The result
                ' equals what RefusCumule_g(6.3) would hold plus the retained masses from 5 mm
                ' down to the current sieve.
                If Disponibilite_Tamis(5) = True Then RefusCumule_g(5) = sTemp + Me.Refus(5)
                If Disponibilite_Tamis(4) = True Then RefusCumule_g(4) = sTemp + Me.Refus(5) + Me.Refus(4)
                If Disponibilite_Tamis(3.15) = True Then RefusCumule_g(3.15) = sTemp + Me.Refus(5) + Me.Refus(4) + Me.Refus(3.15)
                If Disponibilite_Tamis(2.5) = True Then RefusCumule_g(2.5) = sTemp + Me.Refus(5) + Me.Refus(4) + Me.Refus(3.15) + Me.Refus(2.5)
                If Disponibilite_Tamis(2) = True Then RefusCumule_g(2) = sTemp + Me.Refus(5) + Me.Refus(4) + Me.Refus(3.15) + Me.Refus(2.5) + Me.Refus(2)
                If Disponibilite_Tamis(1.6) = True Then RefusCumule_g(1.6) = sTemp + Me.Refus(5) + Me.Refus(4) + Me.Refus(3.15) + Me.Refus(2.5) + Me.Refus(2) + Me.Refus(1.6)
                If Disponibilite_Tamis(1.25) = True Then RefusCumule_g(1.25) = sTemp + Me.Refus(5) + Me.Refus(4) + Me.Refus(3.15) + Me.Refus(2.5) + Me.Refus(2) + Me.Refus(1.6) + Me.Refus(1.25)
                ' At the finest sieve, the cumulative retained mass is the sum of all twenty Refus
                ' entries. When Mg equals that total, the passing mass at 1 mm comes out as 0.
                If Disponibilite_Tamis(1) = True Then RefusCumule_g(1) = sTemp + Me.Refus(5) + Me.Refus(4) + Me.Refus(3.15) + Me.Refus(2.5) + Me.Refus(2) + Me.Refus(1.6) + Me.Refus(1.25) + Me.Refus(1)

                ' Continuing the example with Mg = 500: passing masses become 400, 100 and 20 g,
                ' then percentages become 80, 20 and 4 % at 10, 5 and 2.5 mm. The helpers must run
                ' in this order because the percentages read the passing masses.
                Call TamisatCumuleG()
                Call TamisatCumulePourcent()

            ' Mode 1 skips any conversion and trusts RefusCumule_g as the caller left it, for
            ' example from an earlier mode 0 or 2 run or from direct entry.
            Case 1
                Call TamisatCumuleG()
                Call TamisatCumulePourcent()

            ' Mode 2 rebuilds RefusCumule_g from cumulative retained percentages. Unlike mode 0,
            ' it explicitly zeroes the entries of disabled sieves.
            Case 2
                ' conversion des refus cumulés de % en g
                If Disponibilite_Tamis(1) = True Then RefusCumule_g(1) = RefusCumule_Pourcent(1) * Mg / 100 Else RefusCumule_g(1) = 0
                ' Conversion is percent * Mg / 100. For example, with Mg = 500 and
                ' RefusCumule_Pourcent(1.25) = 96, this gives 480 g.
                If Disponibilite_Tamis(1.25) = True Then RefusCumule_g(1.25) = RefusCumule_Pourcent(1.25) * Mg / 100 Else RefusCumule_g(1.25) = 0
                If Disponibilite_Tamis(1.6) = True Then RefusCumule_g(1.6) = RefusCumule_Pourcent(1.6) * Mg / 100 Else RefusCumule_g(1.6) = 0
                If Disponibilite_Tamis(2) = True Then RefusCumule_g(2) = RefusCumule_Pourcent(2) * Mg / 100 Else RefusCumule_g(2) = 0
                If Disponibilite_Tamis(2.5) = True Then RefusCumule_g(2.5) = RefusCumule_Pourcent(2.5) * Mg / 100 Else RefusCumule_g(2.5) = 0
                If Disponibilite_Tamis(3.15) = True Then RefusCumule_g(3.15) = RefusCumule_Pourcent(3.15) * Mg / 100 Else RefusCumule_g(3.15) = 0
                If Disponibilite_Tamis(4) = True Then RefusCumule_g(4) = RefusCumule_Pourcent(4) * Mg / 100 Else RefusCumule_g(4) = 0
                If Disponibilite_Tamis(5) = True Then RefusCumule_g(5) = RefusCumule_Pourcent(5) * Mg / 100 Else RefusCumule_g(5) = 0
                If Disponibilite_Tamis(6.3) = True Then RefusCumule_g(6.3) = RefusCumule_Pourcent(6.3) * Mg / 100 Else RefusCumule_g(6.3) = 0
                If Disponibilite_Tamis(8) = True Then RefusCumule_g(8) = RefusCumule_Pourcent(8) * Mg / 100 Else RefusCumule_g(8) = 0
                If Disponibilite_Tamis(10) = True Then RefusCumule_g(10) = RefusCumule_Pourcent(10) * Mg / 100 Else RefusCumule_g(10) = 0
                If Disponibilite_Tamis(12.5) = True Then RefusCumule_g(12.5) = RefusCumule_Pourcent(12.5) * Mg / 100 Else RefusCumule_g(12.5) = 0
                If Disponibilite_Tamis(16) = True Then RefusCumule_g(16) = RefusCumule_Pourcent(16) * Mg / 100 Else RefusCumule_g(16) = 0
                If Disponibilite_Tamis(20) = True Then RefusCumule_g(20) = RefusCumule_Pourcent(20) * Mg / 100 Else RefusCumule_g(20) = 0
                If Disponibilite_Tamis(25) = True Then RefusCumule_g(25) = RefusCumule_Pourcent(25) * Mg / 100 Else RefusCumule_g(25) = 0
                If Disponibilite_Tamis(31.5) = True Then RefusCumule_g(31.5) = RefusCumule_Pourcent(31.5) * Mg / 100 Else RefusCumule_g(31.5) = 0
                If Disponibilite_Tamis(40) = True Then RefusCumule_g(40) = RefusCumule_Pourcent(40) * Mg / 100 Else RefusCumule_g(40) = 0
                If Disponibilite_Tamis(50) = True Then RefusCumule_g(50) = RefusCumule_Pourcent(50) * Mg / 100 Else RefusCumule_g(50) = 0
                If Disponibilite_Tamis(63) = True Then RefusCumule_g(63) = RefusCumule_Pourcent(63) * Mg / 100 Else RefusCumule_g(63) = 0
                ' At this point every RefusCumule_g entry has been overwritten, either with a
                ' scaled value or with 0.
                If Disponibilite_Tamis(80) = True Then RefusCumule_g(80) = RefusCumule_Pourcent(80) * Mg / 100 Else RefusCumule_g(80) = 0

                ' Same downstream chain as modes 0 and 1. For example, a 5 mm entry of 80 % with
                ' Mg = 500 gives 400 g retained, 100 g passing and 20 % passing.
                Call TamisatCumuleG()
                Call TamisatCumulePourcent()
            ' Mode 3 leaves the masses untouched and only rescales the caller's TamisatCumule_g
            ' into percentages, so changing Mg alone and rerunning mode 3 changes the percentages.
            Case 3
                Call TamisatCumulePourcent()
            ' Mode 4 is accepted by Choix_mesureGranulo but performs no calculation.
            Case 4
        End Select
#End Region
    End Sub

    ''' <summary>
    ''' Turns each enabled sieve's passing mass into a percentage of Mg. For example, 100 g out of
    ''' 500 g gives 20. Disabled sieves keep their previous percentage.
    ''' </summary>
    Private Sub TamisatCumulePourcent()
        ' The multiplication comes before the division, and everything is in Double, so no integer
        ' truncation occurs. If Mg is 0, the result is Infinity or NaN rather than an exception.
        If Disponibilite_Tamis(1) = True Then TamisatCumule_Pourcent(1) = TamisatCumule_g(1) * 100 / Mg
        If Disponibilite_Tamis(1.25) = True Then TamisatCumule_Pourcent(1.25) = TamisatCumule_g(1.25) * 100 / Mg
        If Disponibilite_Tamis(1.6) = True Then TamisatCumule_Pourcent(1.6) = TamisatCumule_g(1.6) * 100 / Mg
        If Disponibilite_Tamis(2) = True Then TamisatCumule_Pourcent(2) = TamisatCumule_g(2) * 100 / Mg
        If Disponibilite_Tamis(2.5) = True Then TamisatCumule_Pourcent(2.5) = TamisatCumule_g(2.5) * 100 / Mg
        If Disponibilite_Tamis(3.15) = True Then TamisatCumule_Pourcent(3.15) = TamisatCumule_g(3.15) * 100 / Mg
        If Disponibilite_Tamis(4) = True Then TamisatCumule_Pourcent(4) = TamisatCumule_g(4) * 100 / Mg
        If Disponibilite_Tamis(5) = True Then TamisatCumule_Pourcent(5) = TamisatCumule_g(5) * 100 / Mg
        If Disponibilite_Tamis(6.3) = True Then TamisatCumule_Pourcent(6.3) = TamisatCumule_g(6.3) * 100 / Mg
        If Disponibilite_Tamis(8) = True Then TamisatCumule_Pourcent(8) = TamisatCumule_g(8) * 100 / Mg
        If Disponibilite_Tamis(10) = True Then TamisatCumule_Pourcent(10) = TamisatCumule_g(10) * 100 / Mg
        If Disponibilite_Tamis(12.5) = True Then TamisatCumule_Pourcent(12.5) = TamisatCumule_g(12.5) * 100 / Mg
        If Disponibilite_Tamis(16) = True Then TamisatCumule_Pourcent(16) = TamisatCumule_g(16) * 100 / Mg
        If Disponibilite_Tamis(20) = True Then TamisatCumule_Pourcent(20) = TamisatCumule_g(20) * 100 / Mg
        If Disponibilite_Tamis(25) = True Then TamisatCumule_Pourcent(25) = TamisatCumule_g(25) * 100 / Mg
        If Disponibilite_Tamis(31.5) = True Then TamisatCumule_Pourcent(31.5) = TamisatCumule_g(31.5) * 100 / Mg
        If Disponibilite_Tamis(40) = True Then TamisatCumule_Pourcent(40) = TamisatCumule_g(40) * 100 / Mg
        If Disponibilite_Tamis(50) = True Then TamisatCumule_Pourcent(50) = TamisatCumule_g(50) * 100 / Mg
        If Disponibilite_Tamis(63) = True Then TamisatCumule_Pourcent(63) = TamisatCumule_g(63) * 100 / Mg
        If Disponibilite_Tamis(80) = True Then TamisatCumule_Pourcent(80) = TamisatCumule_g(80) * 100 / Mg
    End Sub

    ''' <summary>
    ''' Writes passing mass as Mg minus cumulative retained mass for each enabled sieve. Nothing
    ''' clamps the result, so a cumulative retained mass above Mg produces a negative passing mass
    ''' that carries through into the percentages.
    ''' </summary>
    Private Sub TamisatCumuleG()
        ' The twenty sieves are handled independently, in ascending size, and each result depends
        ' only on the same key in RefusCumule_g, so the order of these lines does not matter.
        If Disponibilite_Tamis(1) = True Then TamisatCumule_g(1) = Mg - RefusCumule_g(1)
        If Disponibilite_Tamis(1.25) = True Then TamisatCumule_g(1.25) = Mg - RefusCumule_g(1.25)
        If Disponibilite_Tamis(1.6) = True Then TamisatCumule_g(1.6) = Mg - RefusCumule_g(1.6)
        If Disponibilite_Tamis(2) = True Then TamisatCumule_g(2) = Mg - RefusCumule_g(2)
        If Disponibilite_Tamis(2.5) = True Then TamisatCumule_g(2.5) = Mg - RefusCumule_g(2.5)
        If Disponibilite_Tamis(3.15) = True Then TamisatCumule_g(3.15) = Mg - RefusCumule_g(3.15)
        If Disponibilite_Tamis(4) = True Then TamisatCumule_g(4) = Mg - RefusCumule_g(4)
        If Disponibilite_Tamis(5) = True Then TamisatCumule_g(5) = Mg - RefusCumule_g(5)
        If Disponibilite_Tamis(6.3) = True Then TamisatCumule_g(6.3) = Mg - RefusCumule_g(6.3)
        If Disponibilite_Tamis(8) = True Then TamisatCumule_g(8) = Mg - RefusCumule_g(8)
        If Disponibilite_Tamis(10) = True Then TamisatCumule_g(10) = Mg - RefusCumule_g(10)
        If Disponibilite_Tamis(12.5) = True Then TamisatCumule_g(12.5) = Mg - RefusCumule_g(12.5)
        If Disponibilite_Tamis(16) = True Then TamisatCumule_g(16) = Mg - RefusCumule_g(16)
        If Disponibilite_Tamis(20) = True Then TamisatCumule_g(20) = Mg - RefusCumule_g(20)
        If Disponibilite_Tamis(25) = True Then TamisatCumule_g(25) = Mg - RefusCumule_g(25)
        If Disponibilite_Tamis(31.5) = True Then TamisatCumule_g(31.5) = Mg - RefusCumule_g(31.5)
        If Disponibilite_Tamis(40) = True Then TamisatCumule_g(40) = Mg - RefusCumule_g(40)
        If Disponibilite_Tamis(50) = True Then TamisatCumule_g(50) = Mg - RefusCumule_g(50)
        If Disponibilite_Tamis(63) = True Then TamisatCumule_g(63) = Mg - RefusCumule_g(63)
        If Disponibilite_Tamis(80) = True Then TamisatCumule_g(80) = Mg - RefusCumule_g(80)
    End Sub

#Region "Utiles"

    ''' <summary>
    ''' Calls to IsNumeric inside this class resolve to this member rather than the Visual Basic
    ''' runtime function. It formats the argument with Convert.ToString, then tries to parse it as a
    ''' Double under invariant culture with NumberStyles.Any, and returns only whether parsing
    ''' succeeded.
    ''' </summary>
    Private Function IsNumeric(ByVal Expression As Object) As Boolean
        'La fonction IsNumeric(expression) renvoie Vrai si expression est une valeur numérique sinon elle 
        'renvoie Faux.
        IsNumeric = Double.TryParse(Convert.ToString(Expression),
               System.Globalization.NumberStyles.Any,
               System.Globalization.NumberFormatInfo.InvariantInfo,
               Nothing)
    End Function

    ''' <summary>
    ''' Used by the NomGravillon setter. Convert.ToString turns a Nothing argument into an empty
    ''' string, so Nothing and "" both return False, and every other value, including numbers,
    ''' returns True.
    ''' </summary>
    Private Function IsString(ByVal Expression As Object) As Boolean
        'Si expression n'est pas une chaine de caractère, elle renvoie Faux.
        Dim str As String = Convert.ToString(Expression)
        ' VB string equality treats Nothing and "" as equal, so this single test covers both.
        If str = "" Then
            IsString = False
        Else
            IsString = True
        End If
    End Function

#End Region

End Class
