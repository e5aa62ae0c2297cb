''' <summary>
''' The functions that the formulas of Sum curves and Math for LAS files may call. Eval3 finds them
''' by name in any case; its operators give + - * / ^, comparisons, And, Or and Not.
''' </summary>
Public Class EvalFunctions

    Public Shared Function Log10(ByVal x As Double) As Double
        Return Math.Log10(x)
    End Function

    Public Shared Function Ln(ByVal x As Double) As Double
        Return Math.Log(x)
    End Function

    Public Shared Function Exp(ByVal x As Double) As Double
        Return Math.Exp(x)
    End Function

    Public Shared Function Sqrt(ByVal x As Double) As Double
        Return Math.Sqrt(x)
    End Function

    Public Shared Function Abs(ByVal x As Double) As Double
        Return Math.Abs(x)
    End Function

    Public Shared Function Min(ByVal x As Double, ByVal y As Double) As Double
        Return Math.Min(x, y)
    End Function

    Public Shared Function Max(ByVal x As Double, ByVal y As Double) As Double
        Return Math.Max(x, y)
    End Function

End Class
