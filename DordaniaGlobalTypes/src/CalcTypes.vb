''' <summary>
''' Two calculation choices coded 1 and 2, so an unset (zero) value matches neither.
''' </summary>
Public Enum CalcTypes
	ByRun2000 = 1
	ByDivuah = 2
End Enum
