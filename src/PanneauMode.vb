''' <summary>
''' Lists three panel modes; an unassigned variable defaults to zero, NonDefini.
''' </summary>
Public Enum PanneauMode
	NonDefini = 0
	Impression = 1
	Enregistrement = 2
End Enum
