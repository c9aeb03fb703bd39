' Writes a section of the RTF calculation note that checks the concrete's fck against
' Beton.EN206_Cl. The edition label is "(2000)" when Beton.EN206 is 1 and "(2022)" for any other
' value. A failing check prints "Non Satisfaisant" in bold and adds a warning to
' General.Aff.msg_Avertiss, which the caller must have created beforehand.
Option Strict Off
Option Explicit On

Imports System.Math
Imports To_Rtf
Imports Editeur

Partial Module Calcul

#Region "Verif_Fck_EN206"
    Private Sub Verif_Fck_EN206(ByRef rtf As RtfAnsiTextWriter)
		Dim msg_titre As String = String.Empty
		Dim Beton As clsBeton = General.Beton

		If Beton.EN206 = 1 Then
			msg_titre = "(2000)"
		Else
			msg_titre = "(2022)"
		End If

		rtf.WriteString("Résistance caractéristique du béton formulé : fck = " & Beton.Fck.ToString("#0") & " MPa")
		rtf.NewLine()

		rtf.Italic = True
		rtf.Underline = True

		rtf.WriteString("Exigence de l'EN 206-1 " & msg_titre & " :")
		rtf.Underline = False
		rtf.Italic = False

		' Equality passes: an fck equal to EN206_Cl takes the Satisfaisant branch and adds no
		' warning.
		If Beton.Fck < Beton.EN206_Cl Then
			rtf.WriteString("  fck < " & Beton.EN206_Cl.ToString("#0") & " MPa" & " - ")
			rtf.Bold = True
			rtf.WriteString("Non Satisfaisant")
			rtf.Bold = False
			rtf.NewLine()
			General.Aff.msg_Avertiss.Add("fck - " & "Résistance caractéristique trop faible, béton non conforme à l'EN206-1 " & msg_titre)
		Else
			rtf.WriteString("  fck >= " & Beton.EN206_Cl.ToString("#0") & " MPa" & " - ")
			rtf.Bold = True
			rtf.WriteString("Satisfaisant")
			rtf.Bold = False
			rtf.NewLine()
		End If

		' This clears only the local reference; General.Beton keeps its object.
		Beton = Nothing

	End Sub

#End Region


End Module
