''' <summary>
''' Levels coded 0 to 3, so an uninitialised value reads as Low.
''' </summary>
Public Enum enmLevel
	Low = 0
	Medium = 1
	High = 2
	vHigh = 3
End Enum
