''' <summary>
''' Body-fat text categories coded 1 to 4, where the numeric order does not follow the range order.
''' </summary>
Public Enum enmDynamicTextBodyFat
	Perfect = 1
	MidRange = 2
	BelowLowerLimit = 3
	AboveMidRange = 4
End Enum
