' Keeps the module's private state: numbered x/y and xx/yy coordinate fields, xmarkaz/ymarkaz,
' nchap/nrast fields and six S sums. Option Strict Off lets these Object fields take arithmetic
' and implicit conversions resolved at run time. pakkardan zeroes only the sums, so it must run
' before a new accumulation starts.
Option Strict Off
Option Explicit On
Partial Module Mmasahat

	''' <summary>
	''' Each Object field here is Nothing until assigned, and its runtime type comes from whatever
	''' value is stored.
	''' </summary>
	Private SCut As Object
	Private SCutrast As Object
	Private SCutchap As Object
	Private nrast2 As Object
	Private nrast1 As Object
	Private yy15 As Object
	Private yy13 As Object
	Private yy11 As Object
	Private yy9 As Object
	Private yy7 As Object
	Private yy5 As Object
	Private yy3 As Object
	Private yy1 As Object
	Private xx14 As Object
	Private xx12 As Object
	Private xx10 As Object
	Private xx8 As Object
	Private xx6 As Object
	Private xx4 As Object
	Private xx2 As Object
	Private y15 As Object
	Private y13 As Object
	Private y11 As Object
	Private y9 As Object
	Private y7 As Object
	Private y5 As Object
	Private Y3 As Object
	Private y1 As Object
	Private x14 As Object
	Private x12 As Object
	Private x10 As Object
	Private x8 As Object
	Private x6 As Object
	Private x4 As Object
	Private x2 As Object
	Private x1 As Object
	Private X3 As Object
	Private x5 As Object
	Private x7 As Object
	Private x9 As Object
	Private x11 As Object
	Private x13 As Object
	Private x15 As Object
	Private y2 As Object
	Private y4 As Object
	Private y6 As Object
	Private y8 As Object
	Private y10 As Object
	Private y12 As Object
	Private y14 As Object
	Private xx1 As Object
	Private xx3 As Object
	Private xx5 As Object
	Private xx7 As Object
	Private xx9 As Object
	Private xx11 As Object
	Private xx13 As Object
	Private xx15 As Object
	Private yy2 As Object
	Private yy4 As Object
	Private yy6 As Object
	Private yy8 As Object
	Private yy10 As Object
	Private yy12 As Object
	Private yy14 As Object
	Private nchap1 As Object
	Private nchap2 As Object
	Private SFillchap As Object
	Private SFillrast As Object
	Private SFill As Object
	Private xmarkaz As Object
	''' <summary>
	''' Declared as Single, unlike the rest, so it starts at 0 rather than Nothing.
	''' </summary>
	Private ymarkaz As Single
    ''' <summary>
    ''' Stores Integer 0 in all six S fields. Coordinate fields, nchap/nrast and xmarkaz/ymarkaz
    ''' keep their values.
    ''' </summary>
    Public Sub pakkardan()
        SFillchap = 0
        SFillrast = 0
        SCutchap = 0
        SCutrast = 0
        SFill = 0
        SCut = 0
    End Sub

End Module
