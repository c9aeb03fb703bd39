' Holds the settings of one project: file name, data and result folder paths, author and site
' labels, selector values, two bounds in cm, a coefficient and help-window size. It also owns the
' warning list that calculation code such as Verif_Fck_EN206 appends to. String setters reject
' empty text through IsString, and numeric setters combine IsNumeric with inclusive ranges,
' throwing ArgumentException. XmlIgnore keeps FichierAide and msg_Avertiss out of XML
' serialization. XmlSerializer runs the parameterless constructor, so a loaded object starts with
' the empty warning list that New creates.
Imports System.Xml.Serialization

<Serializable()> Public Class clsAffaire

	Private _FileName As String
	Private _msgData As String
	Private _msgResult As String
	Private _Redacteur As String
	Private _Chantier As String
	Private _i_data As Integer
	Private _i_result As Integer
	Private _Editeur As Integer
	Private _BornePlastiqueFerme As Integer
	Private _BorneMollePlastique As Integer
	Private _BaronCoefTabD As Double
	Private _Aide_Hauteur As Integer
	Private _Aide_Largeur As Integer

	Public Sub New()
		_FileName = String.Empty
		' Default folders come from the working directory at construction time, joined by plain
		' concatenation: a working directory D gives D\Data and D\Note_de_calcul.
		_msgData = IO.Directory.GetCurrentDirectory.ToString & "\Data"
		_msgResult = IO.Directory.GetCurrentDirectory.ToString & "\Note_de_calcul"
		_Redacteur = "GalvoVel_Ingenierie"
		_Chantier = "A_definir"
		_i_data = 1
		_i_result = 1
		_Editeur = 1
		_BornePlastiqueFerme = 6
		_BorneMollePlastique = 10
		_BaronCoefTabD = 0.13
		' The / operator yields a Double, which is implicitly converted to Integer with
		' round-half-to-even. A height of 1080 gives 540, 1081 gives 540.5 which rounds to 540,
		' and 1083 gives 541.5 which rounds to 542.
		_Aide_Hauteur = My.Computer.Screen.Bounds.Size.Height / 2
		_Aide_Largeur = My.Computer.Screen.Bounds.Size.Width / 2

		' The list exists from construction, so callers can Add warnings without creating it
		' first.
		msg_Avertiss = New List(Of String)
	End Sub

#Region "Propriétés"

	Public Property FileName As String
		Get
			Return _FileName
		End Get
		Set
			' IsString rejects Nothing and the empty string, so only the constructor can leave
			' FileName empty; whitespace-only text is accepted.
			If Not IsString(Value) Then Throw New ArgumentException("La valeur de l'identifiant du fichier de données n'est pas une chaine de caractères.")
			_FileName = Value
		End Set
	End Property

	Public Property msgData As String
		Get
			Return _msgData
		End Get
		Set
            If Not IsString(Value) Then Throw New ArgumentException("La valeur de l'identifiant du fichier de données n'est pas une chaine de caractères.")
            _msgData = Value
		End Set
	End Property

	Public Property msgResult As String
		Get
			Return _msgResult
		End Get
		Set
            If Not IsString(Value) Then Throw New ArgumentException("La valeur de l'identifiant du fichier de la note de calcul n'est pas une chaine de caractères.")
            _msgResult = Value
		End Set
	End Property

	Public Property i_result As Integer
		Get
			Return _i_result
		End Get
		Set
			' The inclusive check allows only 1 or 2; i_data below applies the same rule.
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la variable i_result n'est pas numérique.")
			If Value < 1 Then Throw New ArgumentException("La valeur de la variable i_result doit être positive.")
			If Value > 2 Then Throw New ArgumentException("La valeur de la variable i_result doit être égale à 1 ou 2.")
			_i_result = Value
		End Set
	End Property

	Public Property i_data As Integer
		Get
			Return _i_data
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la variable i_data n'est pas numérique.")
			If Value < 1 Then Throw New ArgumentException("La valeur de la variable i_data doit être positive.")
			If Value > 2 Then Throw New ArgumentException("La valeur de la variable i_data doit être égale à 1 ou 2.")
			_i_data = Value
		End Set
	End Property

	Public Property Redacteur As String
		Get
			Return _Redacteur
		End Get
		Set
            If Not IsString(Value) Then Throw New ArgumentException("La valeur de l'identifiant Redacteur n'est pas une chaine de caractères.")
            _Redacteur = Value
		End Set
	End Property

	Public Property Chantier As String
		Get
			Return _Chantier
		End Get
		Set
            If Not IsString(Value) Then Throw New ArgumentException("La valeur de l'identifiant du chantier n'est pas une chaine de caractères.")
            _Chantier = Value
		End Set
	End Property

	Public Property Editeur As Integer
		Get
			Return _Editeur
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la variable Editeur n'est pas numérique.")
			If Value < 1 Then Throw New ArgumentException("La valeur de la variable Editeur doit être positive.")
			' Editeur accepts 1, 2 or 3.
			If Value > 3 Then Throw New ArgumentException("La valeur de la variable Editeur doit être inférieure à 4.")
			_Editeur = Value
		End Set
	End Property

	Public Property Aide_Largeur As Integer
		Get
			Return _Aide_Largeur
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la largeur de l'écran d'aide n'est pas numérique.")
			If Value < 1 Then Throw New ArgumentException("La valeur de la largeur de l'écran d'aide doit être positive.")
			_Aide_Largeur = Value
		End Set
	End Property

	Public Property Aide_Hauteur As Integer
		Get
			Return _Aide_Hauteur
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la hauteur de l'écran d'aide n'est pas numérique.")
			If Value < 1 Then Throw New ArgumentException("La valeur de la hauteur de l'écran d'aide doit être positive.")
			_Aide_Hauteur = Value
		End Set
	End Property

	''' <summary>
	''' FichierAide has no backing field and no validation, and is not written to or read from XML.
	''' </summary>
	<XmlIgnore> Public Property FichierAide As Integer

	<XmlIgnore> Public Property msg_Avertiss As List(Of String)


	Public Property BorneMollePlastique As Integer
		Get
			Return _BorneMollePlastique
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la variable BorneMollePlastique n'est pas numérique.")
			If Value < 0 Then Throw New ArgumentException("La valeur de la variable BorneMollePlastique doit être positive.")
			' The upper bound is inclusive: 15 is stored and 16 throws. The matching bound for
			' BornePlastiqueFerme below is 10.
			If Value > 15 Then Throw New ArgumentException("La valeur de la variable BorneMollePlastique doit être inférieure à 15 cm.")
			_BorneMollePlastique = Value
		End Set
	End Property

	Public Property BornePlastiqueFerme As Integer
		Get
			Return _BornePlastiqueFerme
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la variable BornePlastiqueFerme n'est pas numérique.")
			If Value < 0 Then Throw New ArgumentException("La valeur de la variable BornePlastiqueFerme doit être positive.")
			If Value > 10 Then Throw New ArgumentException("La valeur de la variable BornePlastiqueFerme doit être inférieure à 10 cm.")
			_BornePlastiqueFerme = Value
		End Set
	End Property

	Public Property BaronCoefTabD As Double
		Get
			Return _BaronCoefTabD
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur du coefficient de majoration n'est pas numérique.")
			' Only negative values are rejected, so 0 and values between 0 and 1 are stored.
			If Value < 0.0 Then Throw New ArgumentException("La valeur du coefficient de majoration doit être supérieure à 1.")
			_BaronCoefTabD = Value
		End Set
	End Property

#End Region

	Private Function IsNumeric(ByVal Expression As Object) As Boolean
		Dim blnReturn As Boolean
		Dim dblTestItem As Double = Nothing
		blnReturn = Double.TryParse(Convert.ToString(Expression),
			Globalization.NumberStyles.Any,
		Globalization.NumberFormatInfo.InvariantInfo, dblTestItem)
		Return blnReturn
	End Function

	''' <summary>
	''' Returns False when the text form is empty, which covers both Nothing and "", and True for
	''' anything else, including whitespace.
	''' </summary>
	Private Function IsString(ByVal Expression As Object) As Boolean
		Dim blnReturn As Boolean
		Dim m As String = Convert.ToString(Expression)
		If m = "" Then
			blnReturn = False
		Else
			blnReturn = True
		End If
		Return blnReturn
	End Function

End Class
