Option Strict Off
Option Explicit On
Module modEscape
	''' <summary>
	''' Reads the input once with index i, copying ordinary characters and replacing each backslash
	''' sequence by the character it names. An escape letter not listed below, such as "\q", is
	''' dropped together with its backslash, and a backslash at the very end is dropped too.
	''' </summary>
	Public Function UnEscapeCS(ByVal InputString As String) As String
        Dim textChar As Char
		
		Dim Result As New System.Text.StringBuilder
		Dim i As Integer
		i = 0
		While i < InputString.Length
            textChar = InputString.Chars(i)
            ' i is advanced right after each read, so in the escape branches it always points at
            ' the first character not yet consumed.
            i = i + 1
            If textChar = "\"c Then
                If i < InputString.Length Then
                    textChar = InputString.Chars(i)
                    i = i + 1
                    Select Case textChar
                        Case "'"c
                            Result.Append(textChar)
                        ' Chr(34) is the double quote, so \" and \' each yield the quote character
                        ' itself.
                        Case Chr(34)
                            Result.Append(textChar)
                        Case "\"c
                            Result.Append(textChar)
                        Case "a"c
                            Result.Append(Chr(7))
                        Case "b"c
                            Result.Append(vbBack)
                        Case "f"c
                            Result.Append(vbFormFeed)
                        Case "n"c
                            Result.Append(vbLf)
                        Case "r"c
                            Result.Append(vbCr)
                        Case "t"c
                            Result.Append(vbTab)
                        Case "v"c
                            Result.Append(vbVerticalTab)
                        Case "0"c
                            Result.Append(Chr(0))
                        Case "x"c
                            ' \x takes one to four hex digits, as many as follow: "\x41" gives
                            ' "A", and in "\x41BZ" the run is "41B", giving U+041B. With no hex
                            ' digit after the x, nothing is appended.
                            If i < InputString.Length AndAlso System.Uri.IsHexDigit(InputString.Chars(i)) Then
                                Dim n As Integer
                                n = 1
                                While n < 4 AndAlso i + n < InputString.Length AndAlso System.Uri.IsHexDigit(InputString.Chars(i + n))
                                    n = n + 1
                                End While
                                Dim hexString As String = InputString.Substring(i, n)
                                i = i + n
                                Result.Append(ChrW(CLng("&H" & hexString)))
                            End If
                        Case "u"c
                            If i + 3 < InputString.Length Then
                                Dim n As String
                                n = InputString.Substring(i, 4)
                                i = i + 4
                                Result.Append(ChrW(CLng("&H" & n)))
                            End If
                        Case "U"c
                            ' \U needs eight characters; Char.ConvertFromUtf32 returns a surrogate
                            ' pair above U+FFFF and throws for values past U+10FFFF or inside the
                            ' surrogate range.
                            If i + 7 < InputString.Length Then
                                Dim n As String
                                n = InputString.Substring(i, 8)
                                i = i + 8
                                Result.Append(Char.ConvertFromUtf32(CInt("&H" & n)))
                            End If
                    End Select
                End If
            Else
                Result.Append(textChar)
            End If
        End While
		Return Result.ToString
	End Function
	Public Function UnEscapeCPP(ByVal InputString As String) As String
        Dim textChar As Char
        Dim Result As New System.Text.StringBuilder
		Dim i As Integer
		i = 0
		While i < InputString.Length
            textChar = InputString.Chars(i)
            i = i + 1
            If textChar = "\"c Then
                If i < InputString.Length Then
                    textChar = InputString.Chars(i)
                    i = i + 1
                    Select Case textChar
                        Case "'"c
                            Result.Append(textChar)
                        Case Chr(34)
                            Result.Append(textChar)
                        Case "\"c
                            Result.Append(textChar)
                        Case "a"c
                            Result.Append(Chr(7))
                        Case "b"c
                            Result.Append(vbBack)
                        Case "f"c
                            Result.Append(vbFormFeed)
                        Case "n"c
                            Result.Append(vbLf)
                        Case "r"c
                            Result.Append(vbCr)
                        Case "t"c
                            Result.Append(vbTab)
                        Case "v"c
                            Result.Append(vbVerticalTab)
                        Case "0"c, "1"c, "2"c, "3"c
                            ' Steps back so the digit just read starts the octal run; up to three
                            ' octal digits are taken, so "\101" gives 65, "A", and "\0" alone
                            ' gives Chr(0). A backslash before 4 to 7 matches no case and is
                            ' dropped.
                            i = i - 1
                            If i < InputString.Length AndAlso "01234567".IndexOf(InputString.Chars(i)) <> -1 Then
                                Dim n As Integer
                                n = 1
                                While n < 3 AndAlso i + n < InputString.Length AndAlso "01234567".IndexOf(InputString.Chars(i + n)) <> -1
                                    n = n + 1
                                End While
                                Dim octalString As String = InputString.Substring(i, n)
                                i = i + n
                                Result.Append(ChrW(CLng("&O" & octalString)))
                            End If
                        Case "x"c, "X"c
                            ' Hex run of one to four digits, read exactly as in UnEscapeCS.
                            If i < InputString.Length AndAlso System.Uri.IsHexDigit(InputString.Chars(i)) Then
                                Dim n As Integer
                                n = 1
                                While n < 4 AndAlso i + n < InputString.Length AndAlso System.Uri.IsHexDigit(InputString.Chars(i + n))
                                    n = n + 1
                                End While
                                Dim hexString As String = InputString.Substring(i, n)
                                i = i + n
                                Result.Append(ChrW(CLng("&H" & hexString)))
                            End If
                    End Select
                End If
            Else
                Result.Append(textChar)
            End If
        End While
		Return Result.ToString
	End Function
	''' <summary>
	''' True when the text holds any backslash, whether or not it starts a recognised escape.
	''' </summary>
	Public Function ContainsEscapeCharacter(ByVal Text As String) As Boolean
		Dim dummy As Integer
		dummy = Text.IndexOf("\")
		Return (dummy <> -1)
	End Function
End Module
