' Stand-in for SQL Server: TDS values in (RPC parameters) and out (result columns and rows).
Imports System.IO
Imports System.Text

Public Module TdsIn
    Private Function Plp(ByVal r As BinaryReader) As Byte()
        Dim total = r.ReadUInt64()
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = r.ReadUInt32()
            If n = 0 Then Exit Do
            ms.Write(r.ReadBytes(CInt(n)), 0, CInt(n))
        Loop
        Return ms.ToArray()
    End Function

    Private Function Str(ByVal b As Byte(), ByVal wide As Boolean) As Object
        If b Is Nothing Then Return DBNull.Value
        ' Non-Unicode text is always decoded as code page 1252 here, and the collation bytes
        ' skipped above are ignored; SQL Server decodes such text with the code page of the
        ' parameter's own collation.
        Return If(wide, Encoding.Unicode.GetString(b), Encoding.GetEncoding(1252).GetString(b))
    End Function

    Private Function Int(ByVal b As Byte()) As Object
        Select Case b.Length
            Case 0 : Return DBNull.Value
            Case 1 : Return CLng(b(0))
            Case 2 : Return CLng(BitConverter.ToInt16(b, 0))
            Case 4 : Return CLng(BitConverter.ToInt32(b, 0))
            Case Else : Return BitConverter.ToInt64(b, 0)
        End Select
    End Function

    Private Function DateOf(ByVal b As Byte()) As Object
        If b.Length = 0 Then Return DBNull.Value
        If b.Length = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
        Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) / 0.3))
    End Function

    Private Function Money(ByVal b As Byte()) As Object
        If b.Length = 0 Then Return DBNull.Value
        Dim v As Long = If(b.Length = 4, BitConverter.ToInt32(b, 0), (CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4))
        Return CDec(v) / 10000D
    End Function

    ' One parameter value after its TYPE_INFO; isText tells that the parameter is character data.
    Public Function ReadValue(ByVal r As BinaryReader, ByRef isText As Boolean) As Object
        Dim t = r.ReadByte()
        isText = False
        Select Case t
            Case &H1F : Return DBNull.Value
            Case &H30 : Return CLng(r.ReadByte())
            Case &H32 : Return CLng(r.ReadByte())
            Case &H34 : Return CLng(r.ReadInt16())
            Case &H38 : Return CLng(r.ReadInt32())
            Case &H7F : Return r.ReadInt64()
            Case &H3B : Return CDbl(r.ReadSingle())
            Case &H3E : Return r.ReadDouble()
            Case &H3C : Return Money(r.ReadBytes(8))
            Case &H7A : Return Money(r.ReadBytes(4))
            Case &H3D : Return DateOf(r.ReadBytes(8))
            Case &H3A : Return DateOf(r.ReadBytes(4))
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                r.ReadByte()
                Dim b = r.ReadBytes(r.ReadByte())
                Select Case t
                    Case &H26 : Return Int(b)
                    Case &H68 : Return If(b.Length = 0, DBNull.Value, CObj(CLng(b(0))))
                    Case &H6D : Return If(b.Length = 0, DBNull.Value, If(b.Length = 4, CObj(CDbl(BitConverter.ToSingle(b, 0))), CObj(BitConverter.ToDouble(b, 0))))
                    Case &H6E : Return Money(b)
                    Case &H6F : Return DateOf(b)
                    Case Else : Return If(b.Length = 0, DBNull.Value, CObj(New Guid(b).ToString()))
                End Select
            Case &H6A, &H6C
                r.ReadByte() : r.ReadByte()
                Dim scale = r.ReadByte()
                Dim n = r.ReadByte()
                If n = 0 Then Return DBNull.Value
                Dim sign = r.ReadByte()
                Dim b = r.ReadBytes(n - 1)
                Dim mag As Decimal = 0
                For i = b.Length - 1 To 0 Step -1
                    mag = mag * 256D + b(i)
                Next
                For i = 1 To scale
                    mag /= 10D
                Next
                Return If(sign = 1, mag, -mag)
            Case &H28
                Dim n = r.ReadByte()
                If n = 0 Then Return DBNull.Value
                Dim b = r.ReadBytes(3)
                Return New DateTime(1, 1, 1).AddDays(b(0) Or (b(1) << 8) Or (b(2) << 16))
            Case &H2A
                Dim scale = r.ReadByte()
                Dim n = r.ReadByte()
                If n = 0 Then Return DBNull.Value
                Dim b = r.ReadBytes(n)
                Dim tl = n - 3
                Dim ticks As Long = 0
                For i = tl - 1 To 0 Step -1
                    ticks = ticks * 256 + b(i)
                Next
                For i = scale To 6
                    ticks *= 10
                Next
                Dim days = b(tl) Or (b(tl + 1) << 8) Or (b(tl + 2) << 16)
                Return New DateTime(1, 1, 1).AddDays(days).AddTicks(ticks)
            Case &HA5, &HAD, &HA7, &HAF, &HE7, &HEF
                Dim max = r.ReadUInt16()
                Dim ch = t = &HA7 OrElse t = &HAF OrElse t = &HE7 OrElse t = &HEF
                If ch Then r.ReadBytes(5)
                Dim b As Byte()
                If max = &HFFFF Then
                    b = Plp(r)
                Else
                    Dim n = r.ReadUInt16()
                    b = If(n = &HFFFF, Nothing, r.ReadBytes(n))
                End If
                If Not ch Then Return If(b Is Nothing, DBNull.Value, CObj(b))
                isText = True
                Return Str(b, t = &HE7 OrElse t = &HEF)
            Case &H22, &H23, &H63
                r.ReadInt32()
                If t <> &H22 Then r.ReadBytes(5)
                Dim n = r.ReadInt32()
                Dim b = If(n = -1, Nothing, r.ReadBytes(n))
                If t = &H22 Then Return If(b Is Nothing, DBNull.Value, CObj(b))
                isText = True
                Return Str(b, t = &H63)
        End Select
        ' Any parameter type not handled above throws here, while SQL Server also accepts types
        ' such as time, datetimeoffset, xml and sql_variant.
        Throw New NotSupportedException("parameter type 0x" & t.ToString("X2"))
    End Function
End Module

Public Enum ColKind
    Int
    BigInt
    Dec
    Float
    [Date]
    Bit
    Str
    Bin
End Enum

Public Class ResultCol
    Public Name As String
    Public Kind As ColKind
    Public Scale As Integer
    Public IsLong As Boolean
End Class

Partial Public Class Session
    Private Shared ReadOnly Epoch As New DateTime(1900, 1, 1)

    Private Sub ColMetadata(ByVal cols As List(Of ResultCol))
        W.Write(CByte(&H81)) : W.Write(CUShort(cols.Count))
        For Each c In cols
            W.Write(0) : W.Write(CUShort(&H9))
            Select Case c.Kind
                Case ColKind.Int : W.Write(CByte(&H26)) : W.Write(CByte(4))
                Case ColKind.BigInt : W.Write(CByte(&H26)) : W.Write(CByte(8))
                ' Decimal columns are always described with precision 38 and only the column's
                ' scale varies, whereas SQL Server reports each column's declared precision.
                Case ColKind.Dec : W.Write(CByte(&H6C)) : W.Write(CByte(17)) : W.Write(CByte(38)) : W.Write(CByte(c.Scale))
                Case ColKind.Float : W.Write(CByte(&H6D)) : W.Write(CByte(8))
                Case ColKind.Date : W.Write(CByte(&H6F)) : W.Write(CByte(8))
                Case ColKind.Bit : W.Write(CByte(&H68)) : W.Write(CByte(1))
                Case ColKind.Str
                    W.Write(CByte(&HE7)) : W.Write(If(c.IsLong, CUShort(&HFFFF), CUShort(8000)))
                    W.Write(New Byte() {9, 4, &HD0, 0, &H34})
                Case ColKind.Bin : W.Write(CByte(&HA5)) : W.Write(CUShort(&HFFFF))
            End Select
            BVar(c.Name)
        Next
    End Sub

    Private Sub PlpOut(ByVal b As Byte())
        If b Is Nothing Then W.Write(&HFFFFFFFFFFFFFFFFUL) : Return
        W.Write(CULng(b.Length))
        If b.Length > 0 Then W.Write(b.Length) : W.Write(b)
        W.Write(0)
    End Sub

    Private Sub RowOut(ByVal cols As List(Of ResultCol), ByVal row As Object())
        W.Write(CByte(&HD1))
        For i = 0 To cols.Count - 1
            Dim c = cols(i), v = row(i)
            Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
            Select Case c.Kind
                Case ColKind.Int : If isNull Then W.Write(CByte(0)) Else W.Write(CByte(4)) : W.Write(CInt(v))
                Case ColKind.BigInt : If isNull Then W.Write(CByte(0)) Else W.Write(CByte(8)) : W.Write(CLng(v))
                Case ColKind.Float : If isNull Then W.Write(CByte(0)) Else W.Write(CByte(8)) : W.Write(CDbl(v))
                Case ColKind.Bit : If isNull Then W.Write(CByte(0)) Else W.Write(CByte(1)) : W.Write(If(CBool(v), CByte(1), CByte(0)))
                Case ColKind.Date
                    If isNull Then
                        W.Write(CByte(0))
                    Else
                        Dim d = CDate(v)
                        W.Write(CByte(8)) : W.Write(CInt((d.Date - Epoch).TotalDays)) : W.Write(CUInt(Math.Min(25919999, Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))))
                    End If
                Case ColKind.Dec
                    If isNull Then
                        W.Write(CByte(0))
                    Else
                        Dim d = Math.Round(CDec(v), c.Scale, MidpointRounding.AwayFromZero)
                        For k = 1 To c.Scale
                            d *= 10D
                        Next
                        Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(d)))
                        W.Write(CByte(17)) : W.Write(If(d < 0, CByte(0), CByte(1)))
                        W.Write(bits(0)) : W.Write(bits(1)) : W.Write(bits(2)) : W.Write(0)
                    End If
                Case ColKind.Str
                    Dim b = If(isNull, Nothing, Encoding.Unicode.GetBytes(CStr(v)))
                    If c.IsLong Then
                        PlpOut(b)
                    ElseIf b Is Nothing Then
                        W.Write(CUShort(&HFFFF))
                    Else
                        W.Write(CUShort(b.Length)) : W.Write(b)
                    End If
                Case ColKind.Bin : PlpOut(If(isNull, Nothing, CType(v, Byte())))
            End Select
        Next
    End Sub
End Class
