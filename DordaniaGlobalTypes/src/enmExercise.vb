''' <summary>
''' Exercise levels coded 1 to 4, from None up to Athlet, with zero left unnamed.
''' </summary>
Public Enum enmExercise
	None = 1
	Light = 2
	Medium = 3
	Athlet = 4
End Enum
