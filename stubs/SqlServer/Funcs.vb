' Stand-in for SQL Server: the T-SQL date and conversion functions, made SQLite functions. Dates are kept as text 'yyyy-MM-dd HH:mm:ss.fff'.
Imports System.Globalization
Imports Mono.Data.Sqlite

Public Module Funcs
    Public Const DateFmt As String = "yyyy-MM-dd HH:mm:ss.fff"
    ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Public Sub Register()
        For Each t In {GetType(FDateAdd), GetType(FDateDiff), GetType(FDatePart), GetType(FYear), GetType(FMonth), GetType(FDay),
                       GetType(FConvert2), GetType(FConvert3), GetType(FObjName), GetType(FFloor), GetType(FCeiling)}
            SqliteFunction.RegisterFunction(t)
        Next
    End Sub

    Public Function ToDate(ByVal v As Object, Optional ByVal style As Integer = 0) As DateTime?
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        If TypeOf v Is DateTime Then Return CType(v, DateTime)
        If TypeOf v Is Long OrElse TypeOf v Is Double Then Return New DateTime(1900, 1, 1).AddDays(Convert.ToDouble(v))
        Dim s = Convert.ToString(v, Inv).Trim()
        Dim d As DateTime
        ' Style 3 is read with four-digit years here, but in SQL Server style 3 is dd/mm/yy and
        ' only style 103 has yyyy.
        Dim fmts = If(style = 103 OrElse style = 3, {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss", "d/M/yyyy H:mm:ss"},
                      {DateFmt, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyyMMdd", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF"})
        If DateTime.TryParseExact(s, fmts, Inv, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
        If DateTime.TryParse(s, New CultureInfo("en-US"), DateTimeStyles.AllowWhiteSpaces, d) Then Return d
        Return Nothing
    End Function

    Public Function DateText(ByVal d As DateTime?) As Object
        If Not d.HasValue Then Return DBNull.Value
        Return d.Value.ToString(DateFmt, Inv)
    End Function

    Function Part(ByVal p As Object) As String
        Select Case Convert.ToString(p).ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "y"
            Case "quarter", "qq", "q" : Return "q"
            Case "month", "mm", "m" : Return "m"
            Case "dayofyear", "dy", "y" : Return "dy"
            Case "day", "dd", "d" : Return "d"
            Case "week", "wk", "ww" : Return "wk"
            Case "weekday", "dw", "w" : Return "dw"
            Case "hour", "hh" : Return "h"
            Case "minute", "mi", "n" : Return "mi"
            Case "second", "ss", "s" : Return "s"
            Case "millisecond", "ms" : Return "ms"
        End Select
        Throw New ArgumentException("invalid date part " & Convert.ToString(p))
    End Function

    Public Function DatePartOf(ByVal p As String, ByVal d As DateTime) As Integer
        Select Case p
            Case "y" : Return d.Year
            Case "q" : Return (d.Month - 1) \ 3 + 1
            Case "m" : Return d.Month
            Case "dy" : Return d.DayOfYear
            Case "d" : Return d.Day
            Case "wk" : Return (d.DayOfYear + CInt(New DateTime(d.Year, 1, 1).DayOfWeek) - 1) \ 7 + 1
            ' Sunday is always 1 here, as under SQL Server's default DATEFIRST 7, and SET
            ' DATEFIRST has no effect on it.
            Case "dw" : Return CInt(d.DayOfWeek) + 1
            Case "h" : Return d.Hour
            Case "mi" : Return d.Minute
            Case "s" : Return d.Second
            Case Else : Return d.Millisecond
        End Select
    End Function

    <SqliteFunction(Name:="DATEADD", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Public Class FDateAdd : Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a As Object()) As Object
            Dim d = ToDate(a(2))
            If Not d.HasValue OrElse TypeOf a(1) Is DBNull Then Return DBNull.Value
            Dim n = Convert.ToDouble(a(1), Inv)
            Dim v = d.Value
            Select Case Part(a(0))
                Case "y" : v = v.AddYears(CInt(Fix(n)))
                Case "q" : v = v.AddMonths(CInt(Fix(n)) * 3)
                Case "m" : v = v.AddMonths(CInt(Fix(n)))
                Case "d", "dy", "dw" : v = v.AddDays(Fix(n))
                Case "wk" : v = v.AddDays(Fix(n) * 7)
                Case "h" : v = v.AddHours(Fix(n))
                Case "mi" : v = v.AddMinutes(Fix(n))
                Case "s" : v = v.AddSeconds(Fix(n))
                Case Else : v = v.AddMilliseconds(Fix(n))
            End Select
            Return DateText(v)
        End Function
    End Class

    <SqliteFunction(Name:="DATEDIFF", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Public Class FDateDiff : Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a As Object()) As Object
            Dim d1 = ToDate(a(1)), d2 = ToDate(a(2))
            If Not d1.HasValue OrElse Not d2.HasValue Then Return DBNull.Value
            Dim x = d1.Value, y = d2.Value
            ' Counts the boundaries of the part crossed between the two dates, as T-SQL does.
            Select Case Part(a(0))
                ' Returns Long without a range check, but SQL Server's DATEDIFF returns int and
                ' fails on overflow.
                Case "y" : Return CLng(y.Year - x.Year)
                Case "q" : Return CLng((y.Year - x.Year) * 4 + ((y.Month - 1) \ 3 - (x.Month - 1) \ 3))
                Case "m" : Return CLng((y.Year - x.Year) * 12 + y.Month - x.Month)
                Case "d", "dy", "dw" : Return CLng((y.Date - x.Date).TotalDays)
                Case "wk" : Return CLng((y.Date.AddDays(-CInt(y.DayOfWeek)) - x.Date.AddDays(-CInt(x.DayOfWeek))).TotalDays / 7)
                Case "h" : Return CLng(Math.Floor((y - x.Date).TotalHours) - Math.Floor((x - x.Date).TotalHours))
                Case "mi" : Return CLng(Math.Floor((y - x.Date).TotalMinutes) - Math.Floor((x - x.Date).TotalMinutes))
                Case "s" : Return CLng(Math.Floor((y - x.Date).TotalSeconds) - Math.Floor((x - x.Date).TotalSeconds))
                Case Else : Return CLng((y - x).TotalMilliseconds)
            End Select
        End Function
    End Class

    <SqliteFunction(Name:="DATEPART", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Public Class FDatePart : Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a As Object()) As Object
            Dim d = ToDate(a(1))
            If Not d.HasValue Then Return DBNull.Value
            Return CLng(DatePartOf(Part(a(0)), d.Value))
        End Function
    End Class

    <SqliteFunction(Name:="YEAR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class FYear : Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a As Object()) As Object
            Dim d = ToDate(a(0))
            Return If(d.HasValue, CObj(CLng(d.Value.Year)), DBNull.Value)
        End Function
    End Class

    <SqliteFunction(Name:="MONTH", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class FMonth : Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a As Object()) As Object
            Dim d = ToDate(a(0))
            Return If(d.HasValue, CObj(CLng(d.Value.Month)), DBNull.Value)
        End Function
    End Class

    <SqliteFunction(Name:="DAY", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class FDay : Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a As Object()) As Object
            Dim d = ToDate(a(0))
            Return If(d.HasValue, CObj(CLng(d.Value.Day)), DBNull.Value)
        End Function
    End Class

    ' CAST and CONVERT: the target type name, the value and the optional CONVERT style.
    Public Function ConvertTo(ByVal typ As String, ByVal v As Object, ByVal style As Integer) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        Select Case typ
            Case "int", "integer", "bigint", "smallint", "tinyint", "bit"
                If TypeOf v Is String Then
                    Dim s = CStr(v).Trim()
                    If typ = "bit" AndAlso s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1L
                    If typ = "bit" AndAlso s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return 0L
                    ' A string such as '1.5' is parsed and truncated here, and the ranges of int,
                    ' smallint and tinyint go unchecked, but SQL Server fails the conversion or
                    ' reports an overflow.
                    v = Double.Parse(s, Inv)
                End If
                Dim x = Convert.ToDouble(v, Inv)
                Return If(typ = "bit", If(x <> 0, 1L, 0L), CLng(Fix(x)))
            Case "decimal", "numeric", "money", "smallmoney", "float", "real"
                ' Becomes Double with no precision or scale, so CAST(1.234 AS decimal(10,2)) gives
                ' 1.234 here and 1.23 in SQL Server.
                Return Convert.ToDouble(If(TypeOf v Is String, CStr(v).Trim(), v), Inv)
            Case "datetime", "smalldatetime", "date", "datetime2"
                Dim d = ToDate(v, style)
                If Not d.HasValue Then Throw New FormatException("Conversion failed when converting date and/or time from character string.")
                ' The date type keeps a 00:00:00.000 time in its text here, but SQL Server's date
                ' type has no time part.
                Return DateText(If(typ = "date", d.Value.Date, d.Value))
            Case Else
                If style <> 0 AndAlso TypeOf v Is String Then
                    Dim d = ToDate(v)
                    If d.HasValue Then
                        Dim f = "yyyy-MM-dd HH:mm:ss"
                        Select Case style
                            Case 101 : f = "MM/dd/yyyy"
                            Case 103 : f = "dd/MM/yyyy"
                            Case 104 : f = "dd.MM.yyyy"
                            Case 105 : f = "dd-MM-yyyy"
                            Case 106 : f = "dd MMM yyyy"
                            Case 108 : f = "HH:mm:ss"
                            Case 112 : f = "yyyyMMdd"
                            Case 23 : f = "yyyy-MM-dd"
                            ' Style 126 gets a space between date and time here, but SQL Server
                            ' writes a T.
                            Case 121, 126 : f = DateFmt
                        End Select
                        Return d.Value.ToString(f, Inv)
                    End If
                End If
                If TypeOf v Is Byte() Then Return System.Text.Encoding.Unicode.GetString(CType(v, Byte()))
                ' No length applies, so CAST('abcdef' AS varchar(3)) stays whole here, but SQL
                ' Server gives 'abc'.
                Return Convert.ToString(v, Inv)
        End Select
    End Function

    <SqliteFunction(Name:="tsql_convert", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Public Class FConvert2 : Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a As Object()) As Object
            Return ConvertTo(CStr(a(0)), a(1), 0)
        End Function
    End Class

    <SqliteFunction(Name:="tsql_convert", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Public Class FConvert3 : Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a As Object()) As Object
            Return ConvertTo(CStr(a(0)), a(1), If(TypeOf a(2) Is DBNull, 0, Convert.ToInt32(a(2))))
        End Function
    End Class

    ' '[dbo].[Name]' -> 'Name', for OBJECT_ID and IDENT_CURRENT.
    <SqliteFunction(Name:="tsql_objname", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class FObjName : Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a As Object()) As Object
            Dim s = Convert.ToString(a(0))
            Dim p = s.Split("."c)
            Return p(p.Length - 1).Trim("["c, "]"c, """"c, " "c)
        End Function
    End Class

    <SqliteFunction(Name:="FLOOR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class FFloor : Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a As Object()) As Object
            If TypeOf a(0) Is DBNull Then Return DBNull.Value
            ' Always Double here, but SQL Server's FLOOR keeps the input type, so FLOOR(5) is an
            ' int.
            Return Math.Floor(Convert.ToDouble(a(0), Inv))
        End Function
    End Class

    <SqliteFunction(Name:="CEILING", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class FCeiling : Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a As Object()) As Object
            If TypeOf a(0) Is DBNull Then Return DBNull.Value
            ' Always Double here as well, but SQL Server's CEILING keeps the input type.
            Return Math.Ceiling(Convert.ToDouble(a(0), Inv))
        End Function
    End Class
End Module
