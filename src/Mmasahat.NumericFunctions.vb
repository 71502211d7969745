' Both functions round x·(x·ln(x²) + tan(sin(cos x))) to a whole number; yyy also adds
' 245167·x^0.34 before rounding.
Partial Module Mmasahat

    Public Function fff(ByVal xx As Single) As Single
        fff = Math.Round((Math.Log(Math.Pow(xx, 2)) * xx + Math.Tan(Math.Sin(Math.Cos(xx)))) * xx, 0)
    End Function
    Public Function yyy(ByVal vv As Single) As Single
        ' Zero or negative vv yields NaN, through Log(0) times zero or a fractional power of a
        ' negative.
        yyy = Math.Round((Math.Log(Math.Pow(vv, 2)) * vv + Math.Tan(Math.Sin(Math.Cos(vv)))) * vv + 245167 * Math.Pow(vv, 0.34), 0)
    End Function

End Module
