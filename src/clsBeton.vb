Option Strict On

''' <summary>
''' Classe décrivant les caractéristiques d'un béton
''' </summary>
<Serializable()> Public Class clsBeton

#Region "Propriétés"

    ''' <summary>
    ''' Nom du béton
    ''' </summary>
    Private _NomBeton As String = "Beton BCS01"
    ''' <summary>
    ''' Numéro de la méthode de composition du béton (Béton avec ou sans fines) - Valeur de 1 à 3 par défaut à 1
    ''' </summary>
    Private _Formulation As Integer = 1

    ''' <summary>
    ''' Field initialisers bypass the setters, so these defaults must stay inside the ranges the
    ''' setters enforce: 1 to 4 for Kdg and 1 to 3 for E.
    ''' </summary>
    Private _Dreux_TabKdg As Integer = 3 'Choix de la valeur du tableau de Kdg entre 1 et 4
    Private _Dreux_TabE As Integer = 3 'Choix de la valeur du tableau de la quantité E entre 1 et 3

    ''' <summary>
    ''' Nom du béton
    ''' </summary>
    ''' <value>Chaine de caractères non vide</value>
    ''' <returns>Nom du béton</returns>
    Public Property NomBeton As String
        Get
            Return Me._NomBeton
        End Get
        Set(ByVal value As String)
            ' NomBeton therefore rejects Nothing and the empty string but accepts a name made only
            ' of spaces.
            If IsString(value) = False Then Throw New System.ArgumentException("La valeur du nom du béton n'est pas une chaine de caractères.")
            Me._NomBeton = value
        End Set
    End Property

    ''' <summary>
    ''' Numéro de la méthode de composition du béton
    ''' </summary>
    ''' <value>Sélection d'un entier entre 1 et 3</value>
    ''' <returns>Numéro de la méthode de composition du béton</returns>
    Public Property Formulation As Integer
        Get
            Return Me._Formulation
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("Le Numéro de la méthode de composition du béton n'est pas numérique.")
            ' Accepts 1, 2 or 3. For an Integer, the test <= 0 is the same as < 1.
            If value <= 0 OrElse value > 3 Then Throw New System.ArgumentException("Le Numéro de la méthode de composition du béton doit être compris entre 1 et 3.")
            Me._Formulation = value
        End Set
    End Property

    ''' <summary>
    ''' Valeur du choix du tableau de la valeur Kdg
    ''' </summary>
    ''' <value>Sélection d'un entier entre 1 et 4</value>
    ''' <returns>Valeur du choix du tableau de la valeur Kdg</returns>
    Public Property Dreux_TabKdg As Integer
        Get
            Return Me._Dreux_TabKdg
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur du choix du tableau de la valeur Kdg n'est pas numérique.")
            ' Or evaluates both comparisons. For two plain integer tests this gives the same
            ' result as OrElse. Valid values are 1 to 4 inclusive.
            If value < 1 Or value > 4 Then Throw New System.ArgumentException("La valeur du choix du tableau de la valeur Kdg doit être comprise entre 1 et 4. Valeur = " & value.ToString())
            Me._Dreux_TabKdg = value
        End Set
    End Property

    ''' <summary>
    ''' Valeur du choix du tableau de quantité d'eau
    ''' </summary>
    ''' <value>Sélection d'un entier entre 1 et 3</value>
    ''' <returns>Valeur du choix du tableau de quantité d'eau</returns>
    Public Property Dreux_TabE As Integer
        Get
            Return Me._Dreux_TabE
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur du choix du tableau de la quantité d'eau n'est pas numérique.")
            If value < 1 Or value > 3 Then Throw New System.ArgumentException("La valeur du choix du tableau de la quantité d'eau doit être comprise entre 1 et 3. Valeur = " & value.ToString())
            Me._Dreux_TabE = value
        End Set
    End Property

    ''' <summary>
    ''' Auto-properties like these carry no validation, unlike the field-backed properties above.
    ''' </summary>
    Public Property Dreux_MajPateCiment As Boolean = True
    Public Property CompPondHumide As Boolean = False

    ''' <summary>
    ''' Résistance à la compression du béton en MPa
    ''' </summary>
    Private _Fck As Integer = 20

    ''' <summary>
    ''' Coefficient de majoration de la résistance moyenne en compression du béton pour une conception sur le long terme
    ''' </summary>
    Private _FcmCoef As Double = 1.2

    ''' <summary>
    ''' Résistance moyenne en compression du béton en MPa
    ''' </summary>
    Private _Fcm As Integer

    ''' <summary>
    ''' Slump test en cm
    ''' </summary>
    Private _Slump As Integer = 15

    ''' <summary>
    ''' Item caractérisant le Mode de Fabrication
    ''' </summary>
    Private _Fabrication As Integer = 1

    ''' <summary>
    ''' Item caractérisant la densité de ferraillage
    ''' </summary>
    Private _Densite As Integer = 0

    ''' <summary>
    ''' Température du béton en °C
    ''' </summary>
    Private _Temperature As Integer = 20

    ''' <summary>
    ''' Délai d'emploi du béton : 0 (moins de 30 minutes) ou 1 (plus de 30 minutes)
    ''' </summary>
    Private _Delai As Integer = 0

    ''' <summary>
    ''' _MajFines is reachable from outside through PlastifiantMajFines in the admixture region.
    ''' </summary>
    Private _MajFines As Boolean = False

    ''' <summary>
    ''' Dosage du béton en ciment en kg/m3
    ''' </summary>
    Private _C As Integer = 300

    ''' <summary>
    ''' Dosage du béton en eau en L/m3
    ''' </summary>
    Private _Eau As Integer

    ''' <summary>
    ''' Volume d'Air naturellement piégé dans le béton en L/m3
    ''' </summary>
    Private _Air As Integer

    ''' <summary>
    ''' Type de vibration du béton sur chantier
    ''' </summary>
    Private _Vibration As Integer = 3

    ''' <summary>
    ''' Item caractérisant la conformité du béton vis à vis des valeurs limites de l'eurocode 206
    ''' </summary>
    Private _EN206 As Integer = 2

    ''' <summary>
    ''' Résistance à la compression du béton en MPa
    ''' </summary>
    Public Property Fck As Integer
        Get
            Return Me._Fck
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de la Résistance à la compression du béton n'est pas numérique.")
            ' Zero is accepted; only negative strengths throw.
            If value < 0 Then Throw New System.ArgumentException("La valeur de la Résistance à la compression du béton doit être positive.")
            Me._Fck = value
        End Set
    End Property

    ''' <summary>
    ''' Coefficient de majoration de la résistance moyenne en compression du béton
    ''' </summary>
    Public Property FcmCoef As Double
        Get
            Return Me._FcmCoef
        End Get
        Set(ByVal value As Double)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur du coefficient de majoration n'est pas numérique.")
            ' Exactly 1 is accepted, meaning no increase. The default 1.2 is a 20 % increase.
            If value < 1 Then Throw New System.ArgumentException("La valeur du coefficient de majoration doit être supérieure à 1.")
            Me._FcmCoef = value
        End Set
    End Property

    ''' <summary>
    ''' Slump test en cm
    ''' </summary>
    Public Property Slump As Integer
        Get
            Return Me._Slump
        End Get
        Set(ByVal value As Integer)
            ' e starts empty because Verification_Ouvrabilite leaves msg untouched when the value
            ' is valid.
            Dim e As String = String.Empty
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur du slump test n'est pas numérique.")
            ' The range check is delegated so the slump bounds live in one place. A value of 0 or
            ' 24 cm throws with the message that Verification_Ouvrabilite fills in.
            If Verification_Ouvrabilite(value, e) = False Then Throw New System.ArgumentException(e)
            Me._Slump = value
        End Set
    End Property

    ''' <summary>
    ''' Type de vibration du béton sur chantier
    ''' </summary>
    ''' <value>Sélection d'un entier entre 1 et 4</value>
    Public Property Vibration As Integer
        Get
            Return Me._Vibration
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur du mode de vibration n'est pas numérique.")
            If value < 1 OrElse value > 4 Then Throw New System.ArgumentException("La valeur du mode de vibration doit être comprise entre 1 et 4. Valeur = " & value.ToString())
            Me._Vibration = value
        End Set
    End Property

    ''' <summary>
    ''' Température du béton en °C
    ''' </summary>
    Public Property Temperature As Integer
        Get
            Return Me._Temperature
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de la Temperature n'est pas numérique.")
            ' Both ends are inclusive: 5 °C and 35 °C are accepted.
            If value < 5 OrElse value > 35 Then Throw New System.ArgumentException("La valeur de la Temperature doit être comprise entre 5°C et 35°C.")
            Me._Temperature = value
        End Set
    End Property

    ''' <summary>
    ''' Délai d'emploi du béton : 0 (moins de 30 minutes) ou 1 (plus de 30 minutes)
    ''' </summary>
    Public Property Delai As Integer
        Get
            Return Me._Delai
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur du délai du béton n'est pas numérique.")
            ' Only 0 (under 30 minutes) or 1 (over 30 minutes) passes.
            If value < 0 OrElse value > 1 Then Throw New System.ArgumentException("La valeur du délai doit être comprise entre 0 (<30 minutes) et 1 (>30 minutes).")
            Me._Delai = value
        End Set
    End Property

    ''' <summary>
    ''' Item caractérisant le Mode de Fabrication
    ''' </summary>
    Public Property Fabrication As Integer
        Get
            Return Me._Fabrication
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de la proprété Fabrication n'est pas numérique.")
            ' The two bounds are checked separately but share one message. Valid items are 1, 2
            ' and 3.
            If value < 1 Then Throw New System.ArgumentException("La valeur de la proprété Fabrication doit être comprise entre 1 et 3.")
            If value > 3 Then Throw New System.ArgumentException("La valeur de la proprété Fabrication doit être comprise entre 1 et 3.")
            Me._Fabrication = value
        End Set
    End Property

    ''' <summary>
    ''' Résistance moyenne en compression du béton en MPa
    ''' </summary>
    Public Property Fcm As Integer
        Get
            Return Me._Fcm
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de la résistance moyenne Fcm n'est pas numérique.")
            If value < 10 AndAlso value > 60 Then Throw New System.ArgumentException("La valeur de la résistance moyenne Fcm doit être supérieure à 10 MPa et inférieure à 60 MPa.")
            Me._Fcm = value
        End Set
    End Property

    ''' <summary>
    ''' Item caractérisant la densité de ferraillage
    ''' </summary>
    Public Property DensiteFerraillage As Integer
        Get
            Return Me._Densite
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de la densité de ferraillage n'est pas numérique.")
            ' Valid items are 0, 1 and 2, and 0 is the default.
            If value > 2 OrElse value < 0 Then Throw New System.ArgumentException("L'item numérique qualifiant la densité de ferraillage doit être compris entre 0 et 2.")
            Me._Densite = value
        End Set
    End Property

    ''' <summary>
    ''' Item caractérisant la conformité du béton vis à vis des valeurs limites de l'eurocode 206
    ''' </summary>
    Public Property EN206 As Integer
        Get
            Return Me._EN206
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de la Conformité du béton vis à vis des valeurs limites de l'EN 206 n'est pas numérique.")
            ' The allowed values are written as an explicit list rather than a range. The rejected
            ' value is appended to the message so bad input can be traced.
            If value <> 0 AndAlso value <> 1 AndAlso value <> 2 Then Throw New System.ArgumentException("L'item numérique qualifiant la Conformité du béton vis à vis des valeurs limites de l'EN 206 doit être égal à 0, 1 ou 2. Il est actuellement égal à " & value.ToString())
            Me._EN206 = value
        End Set
    End Property

#End Region

#Region "Adjuvants"
    Private _Plastifiant As Boolean = False
    ''' <summary>
    ''' These are fractions, not percentages: 0.1 is a 10 % reduction, 0.005 is a 0.5 % dosage and
    ''' 0.3 is a 30 % dry extract.
    ''' </summary>
    Private _PlastifiantReduc As Double = 0.1
    Private _PlastifiantDosage As Double = 0.005
    Private _PlastifiantExtraitSec As Double = 0.3
    Private _PlastifiantDensite As Double = 1.17
    Private _AdjType As Integer = 0

    Public Property Plastifiant As Boolean
        Get
            Return Me._Plastifiant
        End Get
        Set(ByVal value As Boolean)
            Me._Plastifiant = value
        End Set
    End Property

    Public Property PlastifiantReduc As Double
        Get
            Return Me._PlastifiantReduc
        End Get
        Set(ByVal value As Double)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur du taux de réduction du plastifiant n'est pas numérique.")
            ' The lower bound is exclusive and the upper bound inclusive: 0 is rejected and 0.3
            ' (30 %) is accepted.
            If value <= 0 OrElse value > 0.3 Then Throw New System.ArgumentException("La valeur du taux de réduction du plastifiant doit être comprise entre 0% et 30%.")
            Me._PlastifiantReduc = value
        End Set
    End Property

    Public Property PlastifiantDosage As Double
        Get
            Return Me._PlastifiantDosage
        End Get
        Set(ByVal value As Double)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur du dosage du plastifiant n'est pas numérique.")
            ' Any value above zero up to 0.02 (2 %) passes. The default 0.005 is 0.5 %.
            If value <= 0 OrElse value > 0.02 Then Throw New System.ArgumentException("La valeur du dosage du plastifiant doit être comprise entre 0.01% et 2%.")
            Me._PlastifiantDosage = value
        End Set
    End Property

    Public Property PlastifiantExtraitSec As Double
        Get
            Return Me._PlastifiantExtraitSec
        End Get
        Set(ByVal value As Double)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de l'Extrait sec de l'adjuvant n'est pas numérique.")
            ' The range is 0.01 to 0.5 inclusive, i.e. 1 % to 50 % dry extract.
            If value < 0.01 OrElse value > 0.5 Then Throw New System.ArgumentException("La valeur de l'Extrait sec de l'adjuvant doit être comprise entre 1% et 50%.")
            Me._PlastifiantExtraitSec = value
        End Set
    End Property

    Public Property PlastifiantDensite As Double
        Get
            Return Me._PlastifiantDensite
        End Get
        Set(ByVal value As Double)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de la densité du plastifiant n'est pas numérique.")
            ' The range is 0.5 to 3 inclusive. The default 1.17 lies inside it.
            If value < 0.5 OrElse value > 3 Then Throw New System.ArgumentException("La valeur de la densité du plastifiant doit être comprise entre 0.5 et 3.")
            Me._PlastifiantDensite = value
        End Set
    End Property

    ''' <summary>
    ''' This exposes _MajFines, the field declared among the general properties.
    ''' </summary>
    Public Property PlastifiantMajFines As Boolean
        Get
            Return Me._MajFines
        End Get
        Set(ByVal value As Boolean)
            Me._MajFines = value
        End Set
    End Property

    Public Property PlastifiantAdjType As Integer
        Get
            Return Me._AdjType
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur du type d'adjuvant n'est pas numérique.")
            ' Type 0 is the default and passes. Negative values and values of 4 or more throw.
            If value < 0 OrElse value > 3 Then Throw New System.ArgumentException("La valeur du type d'adjuvant doit être comprise entre 0 et 3.")
            Me._AdjType = value
        End Set
    End Property

    ''' <summary>
    ''' These flags and the exposure classes below are plain auto-properties. There is no range
    ''' check and no check that the chosen combination of classes is consistent. XC1 alone is True
    ''' by default.
    ''' </summary>
    Public Property Pompe As Boolean = False
    Public Property Correction_Ks As Boolean = False
    Public Property EN206_Fc As Boolean = True

    Public Property OuvrageBP As Boolean = False
    Public Property Sulfates As Boolean = False
    Public Property X0_ClassExpo As Boolean = False
    Public Property XC1 As Boolean = True
    Public Property XC2 As Boolean = False
    Public Property XC3 As Boolean = False
    Public Property XC4 As Boolean = False
    Public Property XD1 As Boolean = False
    Public Property XD2 As Boolean = False
    Public Property XD3 As Boolean = False
    Public Property XS1 As Boolean = False
    Public Property XS2 As Boolean = False
    Public Property XS3 As Boolean = False
    Public Property XF1 As Boolean = False
    Public Property XF2 As Boolean = False
    Public Property XF3 As Boolean = False
    Public Property XF4 As Boolean = False
    Public Property XA1 As Boolean = False
    Public Property XA2 As Boolean = False
    Public Property XA3 As Boolean = False

    'Variables pour décrire les critères de formulation
    Public Property EN206_EC As Double = 1
    ''' <summary>
    ''' These criteria values are stored without any check. EN206_TeneurChlorure defaults to 0.4.
    ''' </summary>
    Public Property EN206_Cl As Double = 0
    Public Property EN206_TeneurLiant As Double = 0
    Public Property EN206_TeneurAir As Double = 0
    Public Property EN206_TeneurChlorure As Double = 0.4

    'Variables indiquant les valeurs de ax et ac pour les coefficient k associés aux différents types de cendres volantes ainsi que pour la fumée de silice
    Public Property EN206_A_AC_CV As Double = 1
    Public Property EN206_A_AC_FS As Double = 1
    Public Property EN206_A_AC_LM As Double = 1
    Public Property EN206_A_AC_Cal As Double = 1
    Public Property EN206_A_AC_Sil As Double = 1
    Public Property EN206_A_AC_MK As Double = 1
    Public Property EN206_A_AC_Cal_A As Double = 1
    Public Property EN206_A_AC_Cal_B As Double = 1

    'Variables indiquant les valeurs de ax et ac pour les coefficient k associés au ciment CEM II/A et CEM II/B
    Public Property EN206_A_AC_CV_CEMII As Double = 1
    Public Property EN206_A_AC_FS_CEMII As Double = 1
    Public Property EN206_A_AC_LM_CEMII As Double = 1
    Public Property EN206_A_AC_Sil_CEMII As Double = 1
    Public Property EN206_A_AC_MK_CEMII As Double = 1
    Public Property EN206_A_AC_Cal_A_CEMII As Double = 1

#End Region

#Region "Ciment et Addition"

    ''' <summary>
    ''' Composition et caractéristique du Ciment
    ''' </summary>
    Public Property Ciment As New clsCiment

    ''' <summary>
    ''' Caractéristique des additions utilisées pour le béton
    ''' </summary>
    Public Property Addition As New clsAddition

#End Region

    ''' <summary>
    ''' Dosage du béton en ciment en kg/m3
    ''' </summary>
    ''' <value>Choisir une valeur entre 200 et 450</value>
    ''' <returns>Quantité de ciment par m3 de béton en kg</returns>
    <Xml.Serialization.XmlIgnore()> Public Property C As Integer
        Get
            Return Me._C
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La quantité de ciment par m3 de béton n'est pas numérique.")
            ' The enforced range is 50 to 1000 kg/m3 inclusive. The 200 to 450 quoted in the
            ' message is the usual band, not the limit applied.
            If value < 50 Or value > 1000 Then Throw New System.ArgumentException("La quantité de ciment par m3 de béton doit être normalement comprise entre 200 et 450 kg/m3. La valeur indiquée est " & value.ToString() & " kg/m3.")
            ' C is marked XmlIgnore, so XmlSerializer neither writes nor restores it. After an XML
            ' round trip the dosage falls back to the 300 kg/m3 field default.
            Me._C = value
        End Set
    End Property

    ''' <summary>
    ''' Dosage du béton en Eau en L/m3
    ''' </summary>
    ''' <value>Choisir une valeur entre 50 et 300</value>
    ''' <returns>Quantité d'eau par m3 de béton en L</returns>
    <Xml.Serialization.XmlIgnore()> Public Property Eau As Integer
        Get
            ' _Eau has no initialiser, so a fresh instance reports 0 L/m3 here, a value the setter
            ' below would reject. Callers must set Eau before relying on it.
            Return Me._Eau
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La quantité d'eau par m3 de béton n'est pas numérique.")
            ' Both 50 and 300 L/m3 are accepted. Separate messages tell a value that is too small
            ' from one that is too large.
            If value < 50 Then Throw New System.ArgumentException("La quantité d'eau par m3 de béton est trop petite. La valeur indiquée est " & value.ToString() & " L/m3.")
            If value > 300 Then Throw New System.ArgumentException("La quantité d'eau par m3 de béton est trop grande. La valeur indiquée est " & value.ToString() & " L/m3.")
            Me._Eau = value
        End Set
    End Property

    ''' <summary>
    ''' Dosage du béton en Air en L/m3. C'est l'air piégé naturellement dans la pâte de ciment.
    ''' </summary>
    ''' <value>Choisir une valeur entre 1 et 100</value>
    ''' <returns>Quantité d'air par m3 de béton en L</returns>
    <Xml.Serialization.XmlIgnore()> Public Property Air As Integer
        Get
            ' The same applies to _Air: a new instance returns 0, below the setter's minimum of 1
            ' L/m3.
            Return Me._Air
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La quantité d'Air par m3 de béton n'est pas numérique.")
            ' Accepts 1 to 100 L/m3 inclusive.
            If value < 1 Then Throw New System.ArgumentException("La quantité d'Air par m3 de béton est trop petite. La valeur indiquée est " & value.ToString() & " L/m3.")
            If value > 100 Then Throw New System.ArgumentException("La quantité d'Air par m3 de béton est trop grande. La valeur indiquée est " & value.ToString() & " L/m3.")
            Me._Air = value
        End Set
    End Property

    ''' <summary>
    ''' Vs : volume total des granulats, Vc : volume du ciment, Veau : volume d'eau, Vair : volume d'air
    ''' Vs + Vc = 1 pour les bétons avec fines           ; S_Vs : répartition du sable dans le volume des granulats
    ''' Vs + Vc + Veau + Vair = 1 pour les bétons secs   ; et G_Vs : répartition du gravier dans le volume des granulats
    ''' Vs = S_Vs . Vs + G_Vs . Vs                       ; C/Vs : dosage en ciment par m3 de granulat. C'est la courbe de Bolomey.
    ''' </summary>
    Private _S_Vs As Integer

    ''' <summary>
    ''' Vs : volume total des granulats, Vc : volume du ciment, Veau : volume d'eau, Vair : volume d'air
    ''' Vs + Vc = 1 pour les bétons avec fines           ; S_Vs : répartition du sable dans le volume des granulats
    ''' Vs + Vc + Veau + Vair = 1 pour les bétons secs   ; et G_Vs : répartition du gravier dans le volume des granulats
    ''' Vs = S_Vs . Vs + G_Vs . Vs                       ; C/Vs : dosage en ciment par m3 de granulat. C'est la courbe de Bolomey.
    ''' </summary>
    ''' <value>Choisir une valeur entre 20 et 80</value>
    ''' <returns>Répartition du sable dans le volume des granulats</returns>
    <Xml.Serialization.XmlIgnore()> Public Property S_Vs As Integer
        Get
            Return Me._S_Vs
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La quantité de sable par m3 de béton n'est pas numérique.")
            ' S_Vs is a whole percentage from 0 to 100 inclusive. For example, 40 means sand takes
            ' 40 % of the aggregate volume and gravel the remaining 60 %, per Vs = S_Vs . Vs +
            ' G_Vs . Vs.
            If value < 0 Then Throw New System.ArgumentException("La valeur de répartition en % de sable dans le volume de granulats ne peut être négative. La valeur indiquée est " & value.ToString() & " %.")
            If value > 100 Then Throw New System.ArgumentException("La valeur de répartition en % de sable dans le volume de granulats ne peut pas être supérieure à 100%. La valeur indiquée est " & value.ToString() & " %.")
            Me._S_Vs = value
        End Set
    End Property

    ''' <summary>
    ''' Nombre de sables qui rentrent dans la composition du béton
    ''' </summary>
    Private _NbSable As Integer = 1

    ''' <summary>
    ''' Nombre de sables qui rentrent dans la composition du béton
    ''' </summary>
    ''' <value>Saisir un nombre entier positif</value>
    ''' <returns>Le nombre de type de sables</returns>
    Public Property NbSable As Integer
        Get
            Return Me._NbSable
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("Le Nombre de sables rentrant dans la composition du béton n'est pas numérique.")
            ' At least one sand is required; zero and negative counts throw.
            If value <= 0 Then Throw New System.ArgumentException("Le Nombre de sables rentrant dans la composition du béton doit être positive.")
            Me._NbSable = value
        End Set
    End Property

    ''' <summary>
    ''' Nombre de gravillons qui rentre dans la composition du béton
    ''' </summary>
    Private _NbGravillon As Integer = 1

    ''' <summary>
    ''' Nombre de gravillons qui rentrent dans la composition du béton
    ''' </summary>
    ''' <value>Saisir un nombre entier positif</value>
    ''' <returns>Le nombre de type de gravillons</returns>
    Public Property NbGravillon As Integer
        Get
            Return Me._NbGravillon
        End Get
        Set(ByVal value As Integer)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("Le Nombre de Gravillons rentrant dans la composition du béton n'est pas numérique.")
            ' At least one gravel is required, the same rule as NbSable.
            If value <= 0 Then Throw New System.ArgumentException("Le Nombre de Gravillons rentrant dans la composition du béton doit être positive.")
            Me._NbGravillon = value
        End Set
    End Property

    Private _Kg_Direct As Boolean = False
    ''' <summary>
    ''' Taux d'absorption du granulat en pourcentage
    ''' </summary>
    Private _Kg As Double = 0.5

    ''' <summary>
    ''' Indique si la valeur de Kg est rentrée en direct, vrai si le calcul est réalisé par la valeur du compressive strength du ciment, 
    '''Faux si elle est indirectement saisie et calculée par la valeur de la classe de ciment.
    ''' </summary>
    Public Property Kg_Direct As Boolean
        Get
            Return Me._Kg_Direct
        End Get
        Set(ByVal value As Boolean)
            Me._Kg_Direct = value
        End Set
    End Property

    ''' <summary>
    ''' Taux d'absorption du granulat en pourcentage
    ''' </summary>
    Public Property Kg As Double
        Get
            Return Me._Kg
        End Get
        Set(ByVal value As Double)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de Kg n'est pas numérique.")
            ' Both bounds are inclusive, so 0.35 and 0.65 are valid. The default 0.5 lies between
            ' them.
            If value < 0.35 Then Throw New System.ArgumentException("La valeur de Kg doit être supérieure ou égale à 0,35.")
            If value > 0.65 Then Throw New System.ArgumentException("La valeur de Kg doit être inférieure ou égale à 0,65.")
            Me._Kg = value
        End Set
    End Property

    ''' <summary>
    ''' Valeur de XO en pourcentage pour la méthode Dreux-Gorisse
    ''' </summary>
    Private _XO As Double

    ''' <summary>
    ''' Valeur de XO en pourcentage pour la méthode Dreux-Gorisse
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property XO As Double
        Get
            Return Me._XO
        End Get
        Set(ByVal value As Double)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de XO n'est pas numérique.")
            ' XO, YO, XA, YA, XB and YB all share the same range of 0 to 100 inclusive.
            If value < 0 Then Throw New System.ArgumentException("La valeur de XO doit être positive.")
            If value > 100 Then Throw New System.ArgumentException("La valeur de XO doit être inférieure à  .")
            Me._XO = value
        End Set
    End Property

    ''' <summary>
    ''' Valeur de YO pour la méthode Dreux-Gorisse
    ''' </summary>
    Private _YO As Double

    ''' <summary>
    ''' Valeur de YO pour la méthode Dreux-Gorisse
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property YO As Double
        Get
            Return Me._YO
        End Get
        Set(ByVal value As Double)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de YO n'est pas numérique.")
            If value < 0 Then Throw New System.ArgumentException("La valeur de YO doit être positive.")
            If value > 100 Then Throw New System.ArgumentException("La valeur de YO doit être inférieure à  .")
            Me._YO = value
        End Set
    End Property

    ''' <summary>
    ''' Valeur de XA pour la méthode Dreux-Gorisse
    ''' </summary>
    Private _XA As Double

    ''' <summary>
    ''' Valeur de XA pour la méthode Dreux-Gorisse
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property XA As Double
        Get
            Return Me._XA
        End Get
        Set(ByVal value As Double)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de XA n'est pas numérique.")
            If value < 0 Then Throw New System.ArgumentException("La valeur de XA doit être positive.")
            If value > 100 Then Throw New System.ArgumentException("La valeur de XA doit être inférieure à  .")
            Me._XA = value
        End Set
    End Property

    ''' <summary>
    ''' Valeur de YA pour la méthode Dreux-Gorisse
    ''' </summary>
    Private _YA As Double

    ''' <summary>
    ''' Valeur de YA pour la méthode Dreux-Gorisse
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property YA As Double
        Get
            Return Me._YA
        End Get
        Set(ByVal value As Double)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de YA n'est pas numérique.")
            If value < 0 Then Throw New System.ArgumentException("La valeur de YA doit être positive.")
            If value > 100 Then Throw New System.ArgumentException("La valeur de YA doit être inférieure à  .")
            Me._YA = value
        End Set
    End Property

    ''' <summary>
    ''' Valeur de XB pour la méthode Dreux-Gorisse
    ''' </summary>
    Private _XB As Double

    ''' <summary>
    ''' Valeur de XB pour la méthode Dreux-Gorisse
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property XB As Double
        Get
            Return Me._XB
        End Get
        Set(ByVal value As Double)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de XB n'est pas numérique.")
            If value < 0 Then Throw New System.ArgumentException("La valeur de XB doit être positive.")
            If value > 100 Then Throw New System.ArgumentException("La valeur de XB doit être inférieure à  .")
            Me._XB = value
        End Set
    End Property

    ''' <summary>
    ''' Valeur de YB pour la méthode Dreux-Gorisse
    ''' </summary>
    Private _YB As Double

    ''' <summary>
    ''' Valeur de YB pour la méthode Dreux-Gorisse
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property YB As Double
        Get
            Return Me._YB
        End Get
        Set(ByVal value As Double)
            If IsNumeric(value) = False Then Throw New System.ArgumentException("La valeur de YB n'est pas numérique.")
            If value < 0 Then Throw New System.ArgumentException("La valeur de YB doit être positive.")
            If value > 100 Then Throw New System.ArgumentException("La valeur de YB doit être inférieure à  .")
            Me._YB = value
        End Set
    End Property

    ''' <summary>
    ''' Dictionnaire contenant les modules d'Abram des tamis dans la norme EN 933-2, utilisé pour le calcul des pourcentages cumulés 
    ''' et par conséquent pour les calculs de granularité
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public ReadOnly Property Module_Tamis As Dictionary(Of Double, Integer) = New Dictionary(Of Double, Integer) From {
        {0.063, 19},
        {0.08, 20},
        {0.1, 21},
        {0.125, 22},
        {0.16, 23},
        {0.2, 24},
        {0.25, 25},
        {0.315, 26},
        {0.4, 27},
        {0.5, 28},
        {0.63, 29},
        {0.8, 30},
        {1.0, 31},
        {1.25, 32},
        {1.6, 33},
        {2.0, 34},
        {2.5, 35},
        {3.15, 36},
        {4.0, 37},
        {5.0, 38},
        {6.3, 39},
        {8.0, 40},
        {10.0, 41},
        {12.5, 42},
        {16.0, 43},
        {20.0, 44},
        {25.0, 45},
        {31.5, 46},
        {40.0, 47},
        {50.0, 48},
        {63.0, 49},
        {80.0, 50}
        }

    ''' <summary>
    ''' Dictionnaire contenant les coefficient C correspondant à la forme dont la valeur D=200
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property C200 As Dictionary(Of Integer, Double) = New Dictionary(Of Integer, Double) From {
       {1, 1.2},
       {2, 1.15},
       {3, 1.1},
       {4, 1.06},
       {5, 1.03},
       {6, 1.0},
       {7, 0.98},
       {8, 0.97},
       {9, 0.95},
       {10, 0.94},
       {11, 0.93},
       {12, 0.92}
       }

    ''' <summary>
    ''' Dictionnaire contenant les coefficient C correspondant à la forme dont la valeur D=250
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property C250 As Dictionary(Of Integer, Double) = New Dictionary(Of Integer, Double) From {
       {1, 1.5},
       {2, 1.43},
       {3, 1.38},
       {4, 1.32},
       {5, 1.28},
       {6, 1.25},
       {7, 1.22},
       {8, 1.21},
       {9, 1.2},
       {10, 1.19},
       {11, 1.18},
       {12, 1.17}
       }

    ''' <summary>
    ''' Dictionnaire contenant les coefficient C correspondant à la forme dont la valeur D=300
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property C300 As Dictionary(Of Integer, Double) = New Dictionary(Of Integer, Double) From {
       {1, 1.8},
       {2, 1.7},
       {3, 1.65},
       {4, 1.6},
       {5, 1.55},
       {6, 1.52},
       {7, 1.5},
       {8, 1.47},
       {9, 1.44},
       {10, 1.42},
       {11, 1.4},
       {12, 1.39}
       }

    ''' <summary>
    ''' Dictionnaire contenant les coefficient C correspondant à la forme dont la valeur D=350
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property C350 As Dictionary(Of Integer, Double) = New Dictionary(Of Integer, Double) From {
       {1, 2.07},
       {2, 2.0},
       {3, 1.93},
       {4, 1.88},
       {5, 1.83},
       {6, 1.78},
       {7, 1.73},
       {8, 1.7},
       {9, 1.68},
       {10, 1.66},
       {11, 1.64},
       {12, 1.62}
       }

    ''' <summary>
    ''' Dictionnaire contenant les coefficient C correspondant à la forme dont la valeur D=400
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property C400 As Dictionary(Of Integer, Double) = New Dictionary(Of Integer, Double) From {
       {1, 2.38},
       {2, 2.28},
       {3, 2.18},
       {4, 2.1},
       {5, 2.05},
       {6, 2.0},
       {7, 1.97},
       {8, 1.93},
       {9, 1.9},
       {10, 1.88},
       {11, 1.85},
       {12, 1.82}
       }

    ''' <summary>
    ''' Dictionnaire contenant les coefficient C correspondant à la forme dont la valeur D=450
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property C450 As Dictionary(Of Integer, Double) = New Dictionary(Of Integer, Double) From {
       {1, 2.65},
       {2, 2.54},
       {3, 2.41},
       {4, 2.33},
       {5, 2.28},
       {6, 2.23},
       {7, 2.18},
       {8, 2.15},
       {9, 2.12},
       {10, 2.1},
       {11, 2.09},
       {12, 2.08}
       }

    ''' <summary>
    ''' Returns True unless the slump is outside 1 to 23 inclusive. msg is written only on failure,
    ''' so the caller must give it a usable starting value. The parameter is Double, so an Integer
    ''' slump widens without loss.
    ''' </summary>
    Private Function Verification_Ouvrabilite(ByVal value As Double, ByRef msg As String) As Boolean

        ' The result is assigned through the function name, so the method returns True unless the
        ' range test below overrides it.
        Verification_Ouvrabilite = True

        If value < 1 OrElse value > 23 Then
            Verification_Ouvrabilite = False
            msg = "La valeur du slump test doit être comprise entre 1 et 23."
        End If

    End Function

#Region "Fonctions"
    ''' <summary>
    ''' This private IsNumeric takes precedence over the Microsoft.VisualBasic IsNumeric for every
    ''' call inside the class, so all setters use this invariant-culture parse instead of the
    ''' runtime helper.
    ''' </summary>
    Private Function IsNumeric(ByVal Expression As Object) As Boolean

        Dim isNum As Boolean
        Dim retNum As Double

        ' Only the success flag is returned and retNum is discarded. Convert.ToString formats with
        ' the current culture, and NumberStyles.Any lets the invariant parser read a comma as a
        ' group separator, so a French-formatted "0,5" still parses and counts as numeric.
        isNum = Double.TryParse(Convert.ToString(Expression), Globalization.NumberStyles.Any, Globalization.NumberFormatInfo.InvariantInfo, retNum)
        Return isNum

    End Function

    Private Function IsString(ByVal Expression As Object) As Boolean

        ' Convert.ToString returns an empty string for Nothing, so both Nothing and "" fail here.
        ' A string of spaces is not empty and passes.
        If Convert.ToString(Expression) = "" Then
            IsString = False
        Else
            IsString = True
        End If

    End Function

#End Region

End Class
