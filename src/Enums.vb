''' <summary>
''' Codes des propriétés entières comparées dans le calcul (Beton.EN206, Ciment.Type, Beton.Formulation, Beton.Slump).
''' </summary>
Public Enum VERSION
    EN_206_2012 = 1
    EN_206_2012_NA_2016 = 2
End Enum

Public Enum TypeDeCiment
    CEMII_C_M = 3
End Enum

Public Enum TypeDeFormulation
    EN_206_Simplifie = 2
End Enum

Public Enum enum_Formul
    Aux_Fines = 2
End Enum

Public Enum enum_Slump
    S4_Durcissement = 4
End Enum
