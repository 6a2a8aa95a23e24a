' Stands in for Microsoft SQL Server: the TDS data types and the reply tokens it writes (result
' sets, DONE counts, return status, output parameters, errors, login acknowledgement).
Imports System.IO
Imports System.Text

''' <summary>A TDS type as sent in a parameter or column description.</summary>
Public Class TdsType
    Public Code As Byte
    Public Size As Integer
    Public Collation As Byte()

    ' Latin1 (code page 1252), case-insensitive: the collation the login announces.
    Public Shared ReadOnly Latin1 As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    ''' <summary>The nullable type SQL Server sends for a column of this kind.</summary>
    Public Shared Function ForCategory(cat As String, length As Integer) As TdsType
        Select Case cat
            Case "int" : Return New TdsType With {.Code = &H26, .Size = 4}
            Case "bigint" : Return New TdsType With {.Code = &H26, .Size = 8}
            Case "float" : Return New TdsType With {.Code = &H6D, .Size = 8}
            Case "bit" : Return New TdsType With {.Code = &H68, .Size = 1}
            Case "datetime" : Return New TdsType With {.Code = &H6F, .Size = 8}
        End Select
        Return New TdsType With {.Code = &HA7, .Size = Math.Max(1, Math.Min(length, 8000)), .Collation = Latin1}
    End Function

    ''' <summary>The T-SQL type name of a parameter sent with this type.</summary>
    Public Function TypeName() As String
        Select Case Code
            Case &H26 : Return If(Size = 8, "BIGINT", "INT")
            Case &H68 : Return "BIT"
            Case &H6D : Return "FLOAT"
            Case &H6F : Return "DATETIME"
            Case &HA7, &HAF, &H23 : Return If(Size = &HFFFF OrElse Code = &H23, "VARCHAR", "VARCHAR(" & Size & ")")
            Case &H63 : Return "NVARCHAR"
            Case &HE7, &HEF : Return If(Size = &HFFFF, "NVARCHAR", "NVARCHAR(" & Size \ 2 & ")")
        End Select
        Return "VARBINARY"
    End Function
End Class

''' <summary>A result set column: its name and type.</summary>
Public Class Column
    Public Name As String
    Public Type As TdsType
End Class

''' <summary>Builds a TDS token stream in memory; the session sends it once complete.</summary>
Public Class TdsWriter
    Public Const Done As Byte = &HFD
    Public Const DoneProc As Byte = &HFE
    Public Const DoneInProc As Byte = &HFF
    Public Const DoneMore As Integer = &H1
    Public Const DoneError As Integer = &H2
    Public Const DoneCount As Integer = &H10

    Public Shared ReadOnly Ansi As Encoding = GetAnsi()
    Public ReadOnly Buf As New MemoryStream
    Private ReadOnly W As New BinaryWriter(Buf)
    Private LastDoneEnd As Long = -1

    Private Shared Function GetAnsi() As Encoding
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        Return Encoding.GetEncoding(1252)
    End Function

    Public Sub U8(b As Integer)
        W.Write(CByte(b))
    End Sub

    Public Sub U16(v As Integer)
        W.Write(CUShort(v))
    End Sub

    Public Sub I32(v As Integer)
        W.Write(v)
    End Sub

    Public Sub Raw(b As Byte())
        W.Write(b)
    End Sub

    ''' <summary>A string with a one-byte length in characters.</summary>
    Public Sub BVarChar(s As String)
        U8(s.Length)
        W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>A string with a two-byte length in characters.</summary>
    Public Sub UsVarChar(s As String)
        U16(s.Length)
        W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub DoneToken(token As Byte, status As Integer, curCmd As Integer, count As Long)
        U8(token)
        U16(status)
        U16(curCmd)
        W.Write(count)
        LastDoneEnd = Buf.Length
    End Sub

    ''' <summary>Ends a reply: the last DONE loses its "more" flag, or a final DONE is added.</summary>
    Public Sub Finish()
        If LastDoneEnd = Buf.Length Then
            Dim b As Byte() = Buf.GetBuffer()
            b(CInt(LastDoneEnd) - 12) = CByte(b(CInt(LastDoneEnd) - 12) And Not DoneMore)
        Else
            DoneToken(Done, 0, 0, 0)
        End If
    End Sub

    Public Sub ColMetadata(cols As List(Of Column))
        U8(&H81)
        U16(cols.Count)
        For Each c As Column In cols
            I32(0)
            U16(1) ' nullable: values go with their own length, NULL as length 0
            TypeInfo(c.Type)
            BVarChar(c.Name)
        Next
    End Sub

    Public Sub Row(cols As List(Of Column), values As Object())
        U8(&HD1)
        For c As Integer = 0 To cols.Count - 1
            Value(cols(c).Type, values(c))
        Next
    End Sub

    Public Sub ReturnStatus(v As Integer)
        U8(&H79)
        I32(v)
    End Sub

    ''' <summary>An output parameter, under the name and type the client sent.</summary>
    Public Sub ReturnValue(ordinal As Integer, name As String, t As TdsType, v As Object)
        U8(&HAC)
        U16(ordinal)
        BVarChar(name)
        U8(1)
        I32(0)
        U16(1)
        TypeInfo(t)
        Value(t, v)
    End Sub

    Public Sub ErrorToken(number As Integer, severity As Integer, msg As String, procName As String)
        If msg.Length > 4000 Then msg = msg.Substring(0, 4000)
        U8(&HAA)
        U16(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + 18 + 1 + procName.Length * 2 + 4)
        I32(number)
        U8(1)
        U8(severity)
        UsVarChar(msg)
        BVarChar("localhost")
        BVarChar(procName)
        I32(1)
    End Sub

    Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        U8(&HE3)
        U16(1 + 1 + newValue.Length * 2 + 1 + oldValue.Length * 2)
        U8(type)
        BVarChar(newValue)
        BVarChar(oldValue)
    End Sub

    Public Sub TypeInfo(t As TdsType)
        U8(t.Code)
        Select Case t.Code
            Case &H26, &H68, &H6D, &H6F : U8(t.Size)
            Case &HA7, &HAF, &HE7, &HEF : U16(t.Size) : Raw(If(t.Collation, TdsType.Latin1))
            Case &HA5, &HAD : U16(t.Size)
        End Select
    End Sub

    ''' <summary>A value in the layout of its type; Nothing is NULL.</summary>
    Public Sub Value(t As TdsType, v As Object)
        Dim bytes As Byte() = Nothing
        Select Case t.Code
            Case &HA7, &HAF : If v IsNot Nothing Then bytes = Ansi.GetBytes(CStr(v))
            Case &HE7, &HEF : If v IsNot Nothing Then bytes = Encoding.Unicode.GetBytes(CStr(v))
            Case &HA5, &HAD : bytes = v
            Case Else
                If v Is Nothing Then
                    U8(0)
                    Return
                End If
                U8(t.Size)
                Select Case t.Code
                    Case &H26
                        Dim n As Long = CLng(v)
                        Select Case t.Size
                            Case 1 : U8(CInt(n))
                            Case 2 : W.Write(CShort(n))
                            Case 4 : W.Write(CInt(n))
                            Case Else : W.Write(n)
                        End Select
                    Case &H68 : U8(If(CBool(v), 1, 0))
                    Case &H6D : If t.Size = 4 Then W.Write(CSng(v)) Else W.Write(CDbl(v))
                    Case &H6F
                        ' Days since 1900-01-01, then 1/300 seconds since midnight.
                        Dim d As Date = CDate(v)
                        Dim days As Integer = (d.Date - #1/1/1900#).Days
                        Dim ticks As Long = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                        If ticks >= 25920000 Then days += 1 : ticks = 0
                        W.Write(days)
                        W.Write(CUInt(ticks))
                    Case Else
                        Throw New SqlError(8114, "The stand-in cannot send a value of TDS type 0x" & t.Code.ToString("X2") & ".")
                End Select
                Return
        End Select
        If t.Size = &HFFFF Then
            ' (max) types go in chunks: total length, one chunk, end marker.
            If bytes Is Nothing Then
                W.Write(ULong.MaxValue)
            Else
                W.Write(CULng(bytes.Length))
                If bytes.Length > 0 Then I32(bytes.Length) : W.Write(bytes)
                I32(0)
            End If
        ElseIf bytes Is Nothing Then
            U16(&HFFFF)
        Else
            If bytes.Length > t.Size Then Array.Resize(bytes, t.Size)
            U16(bytes.Length)
            W.Write(bytes)
        End If
    End Sub
End Class
