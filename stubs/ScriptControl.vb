' Stand-in for the COM script control (MSScriptControl.ScriptControl), which is not to be had here.
' Eval works out the arithmetic that the Calculation Editor builds (numbers, + - * /, parentheses)
' through System.Data's expression evaluator; anything else it cannot evaluate throws.
Namespace MSScriptControl

    Public Class ScriptControl

        Public Property UseSafeSubset As Boolean
        Public Property Language As String

        Public Function Eval(ByVal expression As String) As Object
            Using table As New System.Data.DataTable()
                Return table.Compute(expression, "")
            End Using
        End Function

    End Class

End Namespace
