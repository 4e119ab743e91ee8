' Gives back the source line number of the statement that calls it, supplied at the call site
' through CallerLineNumber; passing an argument overrides it.
Option Explicit On
Option Infer On
Imports System.Runtime.CompilerServices

Module FunctionCurrentLineNumberGet
    Function FuncCurrentLineNumberGet(<CallerLineNumber> Optional callerLineNumber As Integer = 0) As Integer
        '＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
        Return callerLineNumber
        '＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
    End Function
End Module
