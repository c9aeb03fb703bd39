''' <summary>
''' Holds the settings for additions: a density and a k coefficient for each of eight families (L,
''' LL, S, V, W, D, MK, U), plus an addition index, its own MV and k, and two quantities. The
''' constructor writes defaults straight into the backing fields. Every validated setter first calls
''' the private IsNumeric, then checks a range specific to that property. On failure it throws
''' ArgumentException with a French message before storing, so a rejected value leaves the previous
''' one in place. ValType, ComplementFines and Q_Impose are auto-properties with no checks.
''' </summary>
Public Class clsAddition

	''' <summary>
	''' Density and k pairs, one per family. Each pair gets a default in New and has its own
	''' range-checked property below.
	''' </summary>
	Private _L_dens As Double
	Private _L_k As Double

	Private _LL_dens As Double
	Private _LL_k As Double

	Private _S_dens As Double
	Private _S_k As Double

	Private _V_dens As Double
	Private _V_k As Double

	Private _W_dens As Double
	Private _W_k As Double

	Private _D_dens As Double
	Private _D_k As Double

	Private _MK_dens As Double
	Private _MK_k As Double

	Private _U_dens As Double
	Private _U_k As Double

	''' <summary>
	''' _Addition is an index limited to 0..7 by its setter. _Addition_MV and _Addition_k are stored
	''' separately and are not derived from the per-family fields in this class.
	''' </summary>
	Private _Addition As Integer
	Private _Addition_MV As Double
	Private _Addition_k As Double

	Private _QuantiteImpose As Integer
	Private _Quantite As Integer


	''' <summary>
	''' Defaults bypass the setters, but each one lies inside the range its setter enforces: for
	''' example, D_k 2.0 is within 0.9–2.1, U_k 0.25 is within 0.2–0.3, and MV 0.2 is at or above
	''' 0.1. Re-assigning any default through its property therefore does not throw.
	''' </summary>
	Public Sub New()
		_L_dens = 2.7
		_L_k = 0.25

		_LL_dens = 2.7
		_LL_k = 0.25

		_S_dens = 3.1
		_S_k = 0.9

		_V_dens = 3.0
		_V_k = 0.5

		_W_dens = 3.0
		_W_k = 0.5

		_D_dens = 3.06
		_D_k = 2.0

		_MK_dens = 2.5
		_MK_k = 1.0

		_U_dens = 2.7
		_U_k = 0.25

		_Addition = 0
		_Addition_MV = 0.2
		_Addition_k = 1.0

		_QuantiteImpose = 0
		_Quantite = 0
		ValType = True
		ComplementFines = False
		Q_Impose = False

	End Sub


#Region "proprietés"
	Public Property Addition As Integer
		Get
			Return _Addition
		End Get
		Set
			' Both bounds are inclusive: 0 and 7 are stored, while -1 or 8 throw and leave
			' _Addition unchanged.
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de l'Addition n'est pas numérique.")
			If Value < 0 OrElse Value > 7 Then Throw New ArgumentException("La valeur de l'Addition doit être comprise entre 0 et 7.")
			_Addition = Value
		End Set
	End Property

	Public Property MV As Double
		Get
			Return _Addition_MV
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la masse volumique de l'Addition n'est pas numérique.")
			' There is only a lower bound: 0.09 throws, while 0.1 and any larger value, such as
			' 5.0, are stored.
			If Value < 0.1 Then Throw New ArgumentException("La valeur de la masse volumique de l'Addition ne peut être inférieure à 0,1 T/m3.")
			_Addition_MV = Value
		End Set
	End Property

	Public Property k As Double
		Get
			Return _Addition_k
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur du coefficient k de l'Addition n'est pas numérique.")
			' Inclusive range 0.1 to 2.0, which is wider than most of the per-family k ranges
			' further down.
			If Value < 0.1 OrElse Value > 2.0 Then Throw New ArgumentException("La valeur du coefficient k de l'Addition doit être comprise entre 0,1 et 2.")
			_Addition_k = Value
		End Set
	End Property

	Public Property Quantite As Integer
		Get
			Return _Quantite
		End Get
		Set
			' Zero is accepted; only negative quantities throw.
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la quantité en kg/m3 de l'Addition n'est pas numérique.")
			If Value < 0 Then Throw New ArgumentException("La valeur de la quantité en kg/m3 de l'Addition doit être positive.")
			_Quantite = Value
		End Set
	End Property

	''' <summary>
	''' These three flags have no validation, and any Boolean is stored as given.
	''' </summary>
	Public Property ValType As Boolean

	Public Property ComplementFines As Boolean

	Public Property Q_Impose As Boolean

	''' <summary>
	''' Uses the same checks as Quantite but is held in its own field, so the two quantities are
	''' independent.
	''' </summary>
	Public Property QuantiteImpose As Integer
		Get
			Return _QuantiteImpose
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la quantité en kg/m3 de l'Addition n'est pas numérique.")
			If Value < 0 Then Throw New ArgumentException("La valeur de la quantité en kg/m3 de l'Addition doit être positive.")
			_QuantiteImpose = Value
		End Set
	End Property


	''' <summary>
	''' Every dens setter follows the same pattern, but the inclusive ranges differ by family: 2–3.5
	''' for L, LL, S, V and W, 2.5–3.5 for D, and 2.4–2.8 for MK and U.
	''' </summary>
	Public Property L_dens As Double
		Get
			Return _L_dens
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la densité volumique n'est pas numérique.")
			If Value < 2.0 OrElse Value > 3.5 Then Throw New ArgumentException("La valeur de la densité volumique doit être comprise entre 2 et 3,5.")
			_L_dens = Value
		End Set
	End Property

	''' <summary>
	''' The k ranges also differ by family and are inclusive: L and LL 0–1, S 0.5–1, V and W 0.35–1,
	''' D 0.9–2.1, MK 0.9–1.1, U 0.2–0.3. Changing a range means editing that property's own
	''' condition and message.
	''' </summary>
	Public Property L_k As Double
		Get
			Return _L_k
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur du coefficient k n'est pas numérique.")
			If Value < 0.0 OrElse Value > 1.0 Then Throw New ArgumentException("La valeur du coefficient k doit être comprise entre 0 et 1.")
			_L_k = Value
		End Set
	End Property

	Public Property LL_dens As Double
		Get
			Return _LL_dens
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la densité volumique n'est pas numérique.")
			If Value < 2.0 OrElse Value > 3.5 Then Throw New ArgumentException("La valeur de la densité volumique doit être comprise entre 2 et 3,5.")
			_LL_dens = Value
		End Set
	End Property

	Public Property LL_k As Double
		Get
			Return _LL_k
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur du coefficient k n'est pas numérique.")
			If Value < 0.0 OrElse Value > 1.0 Then Throw New ArgumentException("La valeur du coefficient k doit être comprise entre 0 et 1.")
			_LL_k = Value
		End Set
	End Property

	Public Property S_dens As Double
		Get
			Return _S_dens
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la densité volumique n'est pas numérique.")
			If Value < 2.0 OrElse Value > 3.5 Then Throw New ArgumentException("La valeur de la densité volumique doit être comprise entre 2 et 3,5.")
			_S_dens = Value
		End Set
	End Property

	Public Property S_k As Double
		Get
			Return _S_k
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur du coefficient k n'est pas numérique.")
			If Value < 0.5 OrElse Value > 1.0 Then Throw New ArgumentException("La valeur du coefficient k doit être comprise entre 0.5 et 1.")
			_S_k = Value
		End Set
	End Property

	Public Property V_dens As Double
		Get
			Return _V_dens
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la densité volumique n'est pas numérique.")
			If Value < 2.0 OrElse Value > 3.5 Then Throw New ArgumentException("La valeur de la densité volumique doit être comprise entre 2 et 3,5.")
			_V_dens = Value
		End Set
	End Property

	Public Property V_k As Double
		Get
			Return _V_k
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur du coefficient k n'est pas numérique.")
			If Value < 0.35 OrElse Value > 1.0 Then Throw New ArgumentException("La valeur du coefficient k doit être comprise entre 0.35 et 1.")
			_V_k = Value
		End Set
	End Property

	Public Property W_dens As Double
		Get
			Return _W_dens
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la densité volumique n'est pas numérique.")
			If Value < 2.0 OrElse Value > 3.5 Then Throw New ArgumentException("La valeur de la densité volumique doit être comprise entre 2 et 3,5.")
			_W_dens = Value
		End Set
	End Property

	Public Property W_k As Double
		Get
			Return _W_k
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur du coefficient k n'est pas numérique.")
			If Value < 0.35 OrElse Value > 1.0 Then Throw New ArgumentException("La valeur du coefficient k doit être comprise entre 0.35 et 1.")
			_W_k = Value
		End Set
	End Property

	Public Property D_dens As Double
		Get
			Return _D_dens
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la densité volumique n'est pas numérique.")
			If Value < 2.5 OrElse Value > 3.5 Then Throw New ArgumentException("La valeur de la densité volumique doit être comprise entre 2.5 et 3,5.")
			_D_dens = Value
		End Set
	End Property

	''' <summary>
	''' D is the only family whose k may go above 1, up to 2.1 inclusive.
	''' </summary>
	Public Property D_k As Double
		Get
			Return _D_k
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur du coefficient k n'est pas numérique.")
			If Value < 0.9 OrElse Value > 2.1 Then Throw New ArgumentException("La valeur du coefficient k doit être comprise entre 0,9 et 2,1.")
			_D_k = Value
		End Set
	End Property

	Public Property MK_dens As Double
		Get
			Return _MK_dens
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la densité volumique n'est pas numérique.")
			If Value < 2.4 OrElse Value > 2.8 Then Throw New ArgumentException("La valeur de la densité volumique doit être comprise entre 2,4 et 2,8.")
			_MK_dens = Value
		End Set
	End Property

	Public Property MK_k As Double
		Get
			Return _MK_k
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur du coefficient k n'est pas numérique.")
			If Value < 0.9 OrElse Value > 1.1 Then Throw New ArgumentException("La valeur du coefficient k doit être comprise entre 0,9 et 1,1.")
			_MK_k = Value
		End Set
	End Property

	Public Property U_dens As Double
		Get
			Return _U_dens
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur de la densité volumique n'est pas numérique.")
			If Value < 2.4 OrElse Value > 2.8 Then Throw New ArgumentException("La valeur de la densité volumique doit être comprise entre 2,4 et 2,8.")
			_U_dens = Value
		End Set
	End Property

	Public Property U_k As Double
		Get
			Return _U_k
		End Get
		Set
			If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur du coefficient k n'est pas numérique.")
			If Value < 0.2 OrElse Value > 0.3 Then Throw New ArgumentException("La valeur du coefficient k doit être comprise entre 0,2 et 0,3.")
			_U_k = Value
		End Set
	End Property


#End Region

	''' <summary>
	''' Converts the value to text with Convert.ToString, then parses it back with NumberStyles.Any
	''' under the invariant culture. Only the success flag is returned; the parsed number in
	''' dblTestItem is discarded, so the stored value always comes from the setter's Value, never
	''' from this parse.
	''' </summary>
	Private Function IsNumeric(ByVal Expression As Object) As Boolean
		Dim blnReturn As Boolean
		Dim dblTestItem As Double = Nothing
		blnReturn = Double.TryParse(Convert.ToString(Expression),
			Globalization.NumberStyles.Any,
			Globalization.NumberFormatInfo.InvariantInfo, dblTestItem)
		Return blnReturn
	End Function


End Class
