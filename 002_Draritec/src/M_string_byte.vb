' Cuts a string to at most a given number of Shift_JIS bytes. It drops the last character when the
' cut leaves a trailing NUL or when re-encoding shows a byte too many.
Option Explicit On
Option Strict Off

'①文字列を決められたByte数で切る関数 
'②文字列がバイト数より収まる場合はその文字列を返す 
'③指定外、又は文字列がNothing、又は空文字の場合は空文字を返す
'④バイト数が文字列数より大きい場合は文字列数がバイト数とする
Module M_string_byte

    Public Function CutByte(ByVal strMoji As String, ByVal intByte As Integer) As String

        Dim b() As Byte
        Dim s, s2 As String
        Dim blen As Integer
        ' strMojiがNothingまたは、空文字の場合は真とする
        On Error GoTo err


        If strMoji = "" Then

            Return ""

        End If

        'intByteが0、またはstrMojiがintByteより小さい場合
        Dim byt As Integer
        Dim slen As Integer
        byt = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(strMoji)
        ' An intByte of 0 or larger than the string's byte count means no cut. For example, "abc"
        ' with intByte 10 returns "abc".
        If intByte = 0 OrElse intByte > byt Then
            intByte = byt


        End If

        Dim bt As System.Text.Encoding
        'バイト数分の配列を用意し、バイト数分指定された文字列を格納
        bt = System.Text.Encoding.GetEncoding("Shift-JIS")
        ' A negative intByte makes this call fail, and the error path then returns s2, which is
        ' still Nothing.
        b = System.Array.CreateInstance(GetType(Byte), intByte)
        System.Array.Copy(bt.GetBytes(strMoji), 0, b, 0, intByte)
        s = bt.GetString(b)
        slen = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(s)
        blen = intByte

        ' A trailing NUL is removed. Otherwise, when the decoded text re-encodes to one byte more
        ' than intByte, the last character is treated as a split double-byte character and
        ' dropped.
        If Asc(Microsoft.VisualBasic.Right(s, 1)) = 0 Then
            s2 = s.Substring(0, s.Length - 1)
            Return s2
        ElseIf blen = slen - 1 Then
            s2 = s.Substring(0, s.Length - 1)
            Return s2
        Else
            s2 = s
            Return s2
        End If

err:

        On Error Resume Next

        Return s2

    End Function

End Module
