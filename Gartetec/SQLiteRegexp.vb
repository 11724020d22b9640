' Registers a two-argument scalar REGEXP function with System.Data.SQLite, so SQL queries can
' filter with .NET regular expressions.
Imports System.Runtime.InteropServices
Imports System.Data.SQLite
Imports System.Text.RegularExpressions

<SQLiteFunctionAttribute(Name:="REGEXP", Arguments:=2, FuncType:=FunctionType.Scalar)> _
Public Class SQLiteRegexp
    Inherits SQLiteFunction

    Public Overrides Function Invoke(ByVal args() As Object) As Object
        ' SQLite turns X REGEXP Y into REGEXP(Y, X), so args(0) is the pattern and args(1) the
        ' text being tested.
        Return Regex.IsMatch(Convert.ToString(args(1)), Convert.ToString(args(0)))
    End Function

End Class
