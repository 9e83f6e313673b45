''' <summary>
''' Daily activity levels coded 1 to 4, from None up to Heavy, with zero left unnamed.
''' </summary>
Public Enum enmDailyActivity
	None = 1
	Light = 2
	Medium = 3
	Heavy = 4
End Enum
