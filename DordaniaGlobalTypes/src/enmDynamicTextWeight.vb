''' <summary>
''' Numbering starts at 0, so an unassigned value already equals BelowPerfect.
''' </summary>
Public Enum enmDynamicTextWeight
	BelowPerfect = 0 'refers to Tevhon Meutzar
	Perfect = 1
	AbovePerfect = 2
End Enum
