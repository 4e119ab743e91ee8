''' <summary>
''' Returns the caller's source line number, which the compiler fills in at each call site.
''' </summary>
Module FunctionCurrentLineNumberGet

    Public Function FuncCurrentLineNumberGet(
        <System.Runtime.CompilerServices.CallerLineNumber>
            Optional callerLineNumber As Integer = 0
    ) As Integer

        Return callerLineNumber

    End Function

End Module
