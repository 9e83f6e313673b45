''' <summary>
''' Body frame sizes coded 1 to 3 in ascending size, with zero left unnamed.
''' </summary>
Public Enum enmBodyFrame
	Small = 1
	Medium = 2
	Large = 3
End Enum
