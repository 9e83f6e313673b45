''' <summary>
''' Fixed codes starting at 1 for gender and object data kinds, so a zero default names no member.
''' </summary>
Public Enum enmGender
	Male = 1
	Female = 2
End Enum


Public Enum enmObjectDataType
	Measurement = 1
	[Global] = 2
	User = 3
End Enum
