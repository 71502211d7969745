' Declares module-wide private state shared by the other parts of this partial module: a
' single-precision pi constant and fields that are mostly Object, with ytagh and y03 typed Single.
Partial Module halat
	Const pi As Single = 3.1415927
	''' <summary>
	''' Each name in a comma list takes the trailing As clause, so both names on this and similar
	''' lines are Object, and any arithmetic on them is resolved at run time.
	''' </summary>
	Private yrastz2, xrastz1 As Object
	Private yrastp4, ychapp4 As Object
	Private yrastp3, ychapp3 As Object
	Private yrastp2, ychapp2 As Object
	Private yrastp1, ychapp1 As Object
	Private hzamin, hproje As Object
	Private xchapp1, xrastp1 As Object
	Private xchapp2, xrastp2 As Object
	Private xchapp3, xrastp3 As Object
	Private xchapp4, xrastp4 As Object
	Private xchapz1, ychapz2 As Object
	Private xtagh As Object
	Private ytagh As Single
	Private x02, y02 As Object
	Private m1, X, Y As Object
	Private y01, x01 As Object
	Private m2 As Object
	Private x03 As Object
	Private y03 As Single
End Module
