''' <summary>
''' Zero is not a member, so an unset measurement type matches none.
''' </summary>
Public Enum enmMeasurementType
	Normal = 1
	Athletic_1 = 2
	Athletic_3 = 3
End Enum
