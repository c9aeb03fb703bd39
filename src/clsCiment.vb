' Holds one cement's settings as properties whose setters range-check the value and throw
' ArgumentException with a French message, so a rejected assignment leaves the old value in place.
' Starting values come from the field initializers, which skip the setters but already fall inside
' each setter's range. Every validated setter first calls the private IsNumeric, then applies its
' own bounds. The per-category Densite_* auto-properties and ValeurType have no checks, and
' nothing shown links them to Densite.
Option Strict On
Option Explicit On
Public Class clsCiment

#Region "Attributes"

    ''' <summary>
    ''' Each starting value here sits inside its setter's range: Type 1 of 1–3, ClasseResistance
    ''' 42.5 from the allowed three, FcE 50 and its variants 39, 51, 63 within 30–70, Densite 3.15
    ''' above 2.
    ''' </summary>
    Private _Type As Integer = 1
    Private _Clinker As Integer = 1
    Private _Constituant As Integer = 1
    Private _ClasseResistance As Double = 42.5
    Private _Prise As Integer = 1

    Private _fcE As Integer = 50
    Private _fcE325 As Integer = 39
    Private _fcE425 As Integer = 51
    Private _fcE525 As Integer = 63


    Private _Densite As Double = 3.15

    Public Property ValeurType As Boolean = True
    Public Property Densite_CEM_I As Double = 3.15
    Public Property Densite_CEM_II_III As Double = 3.15
    Public Property Densite_CEM_II_L As Double = 3.07
    Public Property Densite_CEM_II_VW As Double = 3.0
    Public Property Densite_CEM_II_S As Double = 3.1
    Public Property Densite_CEM_II_D As Double = 3.06

#End Region

#Region "Properties"
    Public Property Type() As Integer
        Get
            Return _Type
        End Get
        Set(ByVal Value As Integer)
            If Not (IsNumeric(Value)) Then Throw New ArgumentException("La valeur du type du ciment n'est pas numérique.")
            ' Both bounds are inclusive, so 1, 2 and 3 pass and 0 or 4 throw. This message alone
            ' also reports the rejected value.
            If (Value < 1 OrElse Value > 3) Then Throw New ArgumentException("La valeur du type de ciment doit être comprise entre 1 et 3. La valeur est égale à " & Value.ToString)
            _Type = Value
        End Set
    End Property

    Public Property Clinker() As Integer
        Get
            Return _Clinker
        End Get
        Set(ByVal Value As Integer)
            If Not (IsNumeric(Value)) Then Throw New ArgumentException("La valeur de la teneur en clinker n'est pas numérique.")
            If (Value < 1 OrElse Value > 3) Then Throw New ArgumentException("La valeur de la teneur en clinker doit être comprise entre 1 et 3.")
            _Clinker = Value
        End Set
    End Property

    Public Property Constituant() As Integer
        Get
            Return _Constituant
        End Get
        Set(ByVal Value As Integer)
            If Not (IsNumeric(Value)) Then Throw New ArgumentException("La valeur de la teneur pour le constituant en second n'est pas numérique.")
            ' Accepts the inclusive range 1 to 9, wider than the other integer codes.
            If (Value < 1 OrElse Value > 9) Then Throw New ArgumentException("La valeur de la teneur pour le constituant en second doit être comprise entre 1 et 9.")
            _Constituant = Value
        End Set
    End Property

    Public Property ClasseResistance() As Double
        Get
            Return _ClasseResistance
        End Get
        Set(ByVal Value As Double)
            If Not (IsNumeric(Value)) Then Throw New ArgumentException("La valeur de la Classe de Resistance n'est pas numérique.")
            ' Compares Doubles for exact equality, so only the literals 32.5, 42.5 and 52.5 get
            ' through; a computed value such as 42.500001 is rejected.
            If (Value <> 32.5 And Value <> 42.5 And Value <> 52.5) Then Throw New ArgumentException("La valeur de la Classe de Resistance doit être égale à 32.5 ou 42.5 ou 52.5.")
            _ClasseResistance = Value
        End Set
    End Property

    Public Property Prise() As Integer
        Get
            Return _Prise
        End Get
        Set(ByVal Value As Integer)
            If Not (IsNumeric(Value)) Then Throw New ArgumentException("La valeur de la prise n'est pas numérique.")
            ' Only 1 or 2 pass.
            If (Value < 1 OrElse Value > 2) Then Throw New ArgumentException("La valeur de la prise doit être comprise entre 1 et 2.")
            _Prise = Value
        End Set
    End Property

    Public Property FcE() As Integer
        Get
            Return _fcE
        End Get
        Set(ByVal Value As Integer)
            If Not (IsNumeric(Value)) Then Throw New ArgumentException("La valeur de la classe vrai du ciment n'est pas numérique.")
            ' Inclusive bounds: 30 and 70 are accepted, 29 and 71 throw. The three FcE variants
            ' below apply the same check and message.
            If (Value < 30 OrElse Value > 70) Then Throw New ArgumentException("La valeur de la classe vrai du ciment doit être comprise entre 30 et 70 MPa.")
            _fcE = Value
        End Set
    End Property

    Public Property FcE325() As Integer
        Get
            Return _fcE325
        End Get
        Set(ByVal Value As Integer)
            If Not (IsNumeric(Value)) Then Throw New ArgumentException("La valeur de la classe vrai du ciment n'est pas numérique.")
            If (Value < 30 OrElse Value > 70) Then Throw New ArgumentException("La valeur de la classe vrai du ciment doit être comprise entre 30 et 70 MPa.")
            _fcE325 = Value
        End Set
    End Property

    Public Property FcE425() As Integer
        Get
            Return _fcE425
        End Get
        Set(ByVal Value As Integer)
            If Not (IsNumeric(Value)) Then Throw New ArgumentException("La valeur de la classe vrai du ciment n'est pas numérique.")
            If (Value < 30 OrElse Value > 70) Then Throw New ArgumentException("La valeur de la classe vrai du ciment doit être comprise entre 30 et 70 MPa.")
            _fcE425 = Value
        End Set
    End Property

    Public Property FcE525() As Integer
        Get
            Return _fcE525
        End Get
        Set(ByVal Value As Integer)
            If Not (IsNumeric(Value)) Then Throw New ArgumentException("La valeur de la classe vrai du ciment n'est pas numérique.")
            If (Value < 30 OrElse Value > 70) Then Throw New ArgumentException("La valeur de la classe vrai du ciment doit être comprise entre 30 et 70 MPa.")
            _fcE525 = Value
        End Set
    End Property

    Public Property Densite() As Double
        Get
            Return _Densite
        End Get
        Set(ByVal Value As Double)
            If Not (IsNumeric(Value)) Then Throw New ArgumentException("La valeur de la densité du ciment n'est pas numérique.")
            ' Only a lower bound applies: 2.0 itself passes, 1.99 throws, and any larger value is
            ' accepted.
            If (Value < 2.0) Then Throw New ArgumentException("La valeur de la densité du ciment doit être supérieure à 2 T/m3.")
            _Densite = Value
        End Set
    End Property

#End Region

#Region "Méthodes"
    ''' <summary>
    ''' Turns the argument into text and checks whether that text parses as a Double, returning only
    ''' the success flag.
    ''' </summary>
    Private Function IsNumeric(ByVal Expression As Object) As Boolean

        Dim myIsNumeric As Boolean
        Dim myVal As Double

        ' NumberStyles.Any with the invariant format lets signs, currency symbols, exponents and
        ' thousands separators through, and the parsed number in myVal is thrown away.
        myIsNumeric = Double.TryParse(Convert.ToString(Expression), System.Globalization.NumberStyles.Any, System.Globalization.NumberFormatInfo.InvariantInfo, myVal)

        Return myIsNumeric
    End Function

    ''' <summary>
    ''' Returns True when the argument converts to non-empty text; Convert.ToString turns Nothing
    ''' into an empty string, so Nothing gives False.
    ''' </summary>
    Private Function IsString(ByVal Expression As Object) As Boolean

        Dim myIsString As Boolean
        Dim myString As String = Convert.ToString(Expression)

        If myString = "" Then
            myIsString = False
        Else
            myIsString = True
        End If

        Return myIsString
    End Function
#End Region

End Class
