''' <summary>
''' The functions that the formulas of Sum curves and Math for LAS files may call.
''' </summary>
Public Class EvalFunctions

End Class
