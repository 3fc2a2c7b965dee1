''' <summary>
''' Sixteen border appearance options; None comes first, so it is the default value zero.
''' </summary>
Public Enum DraroFenBorderStyle
	None
	Dashed
	Dotted
	Inset
	Outset
	Solid
	Adjust
	Bump
	Etched
	Flat
	Raised
	RaisedInner
	RaisedOuter
	Sunken
	SunkenInner
	SunkenOuter
End Enum
