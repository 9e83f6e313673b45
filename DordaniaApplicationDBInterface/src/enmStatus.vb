''' <summary>
''' Status codes in which Active is 1 and NotActive is 2, so 0 matches neither value.
''' </summary>
Public Enum enmStatus
  Active = 1
  NotActive = 2
End Enum
