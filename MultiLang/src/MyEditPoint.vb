''' <summary>
''' Wraps an EnvDTE edit point as a cursor over one source line, so the parsers can peek, skip and
''' match characters by index into a cached copy of the line instead of moving the edit point
''' itself. Init copies the line text with trailing whitespace trimmed and resets a zero-based
''' Offset to the line start. The scan methods move Offset only within that copy, clamped at
''' LineLength. Moving to another line (NextLine, the VB continuation helpers, comment and
''' verbatim-string scanning) reloads the cache through Init, which resets Offset to zero. The
''' Extract methods also leave edit points on the extracted string's bounds in two public fields for
''' the caller to read.
''' </summary>
Public Class MyEditPoint

    Private mLineNumber As Integer
    ''' <summary>
    ''' Zero-based index into CodeLine; LineOffset reports it one-based, as EnvDTE offsets expect.
    ''' </summary>
    Private Offset As Integer
    ''' <summary>
    ''' Length of the trimmed line, so EOL turns true right after the last non-whitespace character.
    ''' </summary>
    Private LineLength As Integer
    Private CodeLine As String
    Private mEp As EnvDTE.EditPoint
    Sub Init(ByVal ep As EnvDTE.EditPoint)
        ' Works on a new edit point, so moving this cursor does not move the caller's one; it is
        ' put at the start of the line, which makes Offset zero.
        mEp = ep.CreateEditPoint
        mEp.StartOfLine()
        mLineNumber = mEp.Line
        Offset = mEp.LineCharOffset - 1
        ' The end line of GetLines is exclusive, so this reads just line mLineNumber; TrimEnd
        ' drops trailing spaces and any trailing line break.
        CodeLine = mEp.GetLines(mLineNumber, mLineNumber + 1)
        CodeLine = CodeLine.TrimEnd()
        LineLength = CodeLine.Length
    End Sub
    ''' <summary>
    ''' LineDown followed by Init re-reads the new line and restarts at its first character.
    ''' </summary>
    Sub NextLine()
        mEp.LineDown()
        Init(mEp)
    End Sub
    ReadOnly Property LineOffset() As Integer
        Get
            Return Offset + 1
        End Get
    End Property
    ReadOnly Property LineNumber() As Integer
        Get
            Return mLineNumber
        End Get
    End Property
    ReadOnly Property EditPoint() As EnvDTE.EditPoint
        Get
            Return mEp
        End Get
    End Property

    ReadOnly Property EOL() As Boolean
        Get
            Return Offset >= LineLength
        End Get
    End Property
    ''' <summary>
    ''' This getter has a side effect: while the cursor sits on a trailing "_" it advances to the
    ''' following line, so a VB statement continued over several lines reads as one. Example: the
    ''' trimmed line "x = a _" has LineLength 7; at Offset 6 the "_" triggers NextLine and scanning
    ''' resumes at column 0 of the next line.
    ''' </summary>
    ReadOnly Property EOLVB() As Boolean
        Get
            While Offset = (LineLength - 1) AndAlso CodeLine(Offset) = "_"c
                NextLine()
            End While
            Return EOL
        End Get
    End Property

    ''' <summary>
    ''' Returns a new edit point at the cursor, so positions can be recorded without disturbing mEp,
    ''' which stays at the start of the line.
    ''' </summary>
    ReadOnly Property CurrentPosition() As EnvDTE.EditPoint
        Get
            Dim ep As EnvDTE.EditPoint
            ep = mEp.CreateEditPoint()
            ep.MoveToLineAndOffset(mLineNumber, Offset + 1)
            Return ep
        End Get
    End Property
    Sub Skip()
        If Not EOL Then Offset += 1
    End Sub
    Sub SkipVB()
        If Not EOLVB Then Offset += 1
    End Sub
    ''' <summary>
    ''' Clamps to the characters left on the line; e.g. with LineLength 10, Offset 8 and Count 5 it
    ''' advances by 2 to the line end.
    ''' </summary>
    Sub SkipN(ByVal Count As Long)
        If Count > LineLength - Offset Then Count = LineLength - Offset
        Offset += Count
    End Sub
    Function Peek() As Char
        If EOL Then Return vbNullChar
        Return CodeLine(Offset)
    End Function
    Function PeekVB() As Char
        If EOLVB Then Return vbNullChar
        Return CodeLine(Offset)
    End Function
    ''' <summary>
    ''' Returns the character just before the cursor, or a null char at column zero; the parsers use
    ''' it to tell whether a word starts at the cursor.
    ''' </summary>
    Function Prev() As Char
        If Offset = 0 Then Return vbNullChar
        Return CodeLine(Offset - 1)
    End Function
    ''' <summary>
    ''' Callers check EOL first, because the character is indexed before Skip applies its bound
    ''' check.
    ''' </summary>
    Public Function GetChar() As Char
        Dim ch As Char
        ch = CodeLine(Offset)
        Skip()
        Return ch
    End Function
    Sub SkipWhiteSpace()
        While Not EOL AndAlso Char.IsWhiteSpace(Peek())
            Skip()
        End While
    End Sub
    Sub SkipAlNum()
        While Not EOL AndAlso Char.IsLetterOrDigit(Peek())
            Skip()
        End While
    End Sub
    Public Function GetText(ByVal Count As Integer)
        'use GetText instead of integrated EditPoint.GetText
        'Position of EditPoint mEp is hard to calculate
        If Count > (LineLength - Offset) Then Count = LineLength - Offset
        Return CodeLine.Substring(Offset, Count)
    End Function
    ''' <summary>
    ''' Consumes the character only on a match, so a failed check leaves the cursor unchanged.
    ''' </summary>
    Function CheckNextChar(ByVal Expected As Char) As Boolean
        If Peek() = Expected Then Skip() : Return True

        Return False
    End Function
    ''' <summary>
    ''' Case-insensitive match of Name at the cursor; on success Offset moves past it, otherwise
    ''' nothing moves, including when Name would run past the line end.
    ''' </summary>
    Function CheckString(ByVal Name As String) As Boolean
        Dim Count As Integer, NewOffset As Integer
        '
        'Extract string from current offset to offset + length of name
        'If it is the same then return true.
        '
        Count = Name.Length
        NewOffset = Offset + Count
        CheckString = False
        If NewOffset <= LineLength Then
            Dim ss As String

            ss = CodeLine.Substring(Offset, Count)
            If String.Compare(ss, Name, True) = 0 Then CheckString = True : Offset = NewOffset
        End If
    End Function
    ''' <summary>
    ''' Like CheckString, but a match counts only when followed by a space, "(" or the line end, so
    ''' "Constant" does not match "Const". On success the following whitespace is skipped too,
    ''' leaving the cursor on "(" if one is present.
    ''' </summary>
    Function CheckFunctionName(ByVal Name As String) As Boolean
        Dim Count As Integer, NewOffset As Integer
        '
        'Extract string from current offset to offset + length of name
        'If it is the same then return true.
        '
        Count = Name.Length
        NewOffset = Offset + Count
        CheckFunctionName = False
        If NewOffset <= LineLength Then
            Dim ss As String

            ss = CodeLine.Substring(Offset, Count)
            If String.Compare(ss, Name, True) = 0 Then
                ' The empty branch accepts a space or the line end; any other following character
                ' except "(" rejects the match.
                If NewOffset = LineLength OrElse CodeLine(NewOffset) = " "c Then
                ElseIf CodeLine(NewOffset) <> "("c Then
                    Exit Function
                End If
                CheckFunctionName = True : Offset = NewOffset
                SkipWhiteSpace()
            End If
        End If
    End Function
    ''' <summary>
    ''' Searches only from the cursor to the line end and does not move the cursor.
    ''' </summary>
    Function IsStringOnLine(ByVal Pattern As String) As Boolean
        Return CodeLine.IndexOf(Pattern, Offset) <> -1
    End Function
    ''' <summary>
    ''' Returns -1 when no sign or digit is found, leaving the cursor after any whitespace; e.g. "
    ''' 42," yields 42 with the cursor on ",".
    ''' </summary>
    Function ExtractInteger() As Integer
        Dim Str As String, StartOfInteger As Integer
        '
        'Skip leading white space
        'Then gather number (including - sign) from start of integer to offset
        'Return value of integer.
        '
        SkipWhiteSpace()
        StartOfInteger = Offset
        If Not EOL AndAlso Peek() = "-"c Then Skip()
        While Not EOL AndAlso Char.IsDigit(Peek())
            Skip()
        End While
        If Offset = StartOfInteger Then ExtractInteger = -1 : Exit Function
        Str = CodeLine.Substring(StartOfInteger, Offset - StartOfInteger)
        Return Integer.Parse(Str)
    End Function

    ''' <summary>
    ''' Set by the Extract methods: the start is the first character inside the quotes and the end
    ''' is the closing quote.
    ''' </summary>
    Public mEpStringStart As EnvDTE.EditPoint
    Public mEpStringEnd As EnvDTE.EditPoint
    ''' <summary>
    ''' Expects the opening quote to be consumed already, and returns the raw text up to the closing
    ''' quote with doubled quotes kept as written. Example: after the opening quote of "a""b" the
    ''' loop stops past the last quote and returns a""b.
    ''' </summary>
    Public Function ExtractString() As String
        Dim StartOfString As Integer, ch As Char, ext As String
        '
        'Gather characters until "
        '
        StartOfString = Offset

        While Not EOL
            ch = GetChar()
            '
            'Embedded " within string is denoted by ""on vb
            '
            If ch = """"c Then
                If Peek() = """"c Then Skip() Else Exit While
            End If
        End While
        ' Offset is one past the closing quote, so subtracting one more leaves the quote out.
        ext = CodeLine.Substring(StartOfString, Offset - StartOfString - 1)
        mEpStringStart = mEp.CreateEditPoint
        mEpStringEnd = mEp.CreateEditPoint
        ' mEp is at column 1 of the line, so moving right by a zero-based offset lands on that
        ' character.
        mEpStringStart.CharRight(StartOfString)
        mEpStringEnd.CharRight(Offset - 1)
        Return ext
    End Function
    ''' <summary>
    ''' C-style counterpart: a backslash followed by a quote or a backslash consumes both, so \"
    ''' does not end the string; escapes are returned unconverted.
    ''' </summary>
    Function ExtractCString() As String
        Dim StartOfString As Integer, ch As Char, ext As String
        '
        'Gather characters until unescaped "
        '
        StartOfString = Offset
        While Not EOL
            ch = GetChar()
            If ch = "\"c Then
                If Peek() = """"c OrElse Peek() = "\"c Then Skip()
            ElseIf ch = """"c Then
                Exit While
            End If
        End While
        ext = CodeLine.Substring(StartOfString, Offset - StartOfString - 1)
        mEpStringStart = mEp.CreateEditPoint
        mEpStringEnd = mEp.CreateEditPoint
        mEpStringStart.CharRight(StartOfString)
        mEpStringEnd.CharRight(Offset - 1)
        Return ext
    End Function
    ''' <summary>
    ''' Reads a C# @ string that may span lines. Finished or blank lines are crossed with NextLine
    ''' until the document's last line, and "" counts as an embedded quote. The returned text runs
    ''' from the cursor to just before the closing quote, line breaks included, because it is taken
    ''' from the document rather than from the cached line.
    ''' </summary>
    Function ExtractVerbatimString() As String
        Dim ch As Char
        mEpStringStart = CurrentPosition
        While Not mEp.AtEndOfDocument
            While EOL AndAlso mLineNumber < mEp.Parent.EndPoint.Line
                NextLine()
            End While
            If EOL Then Exit While
            ch = GetChar()
            If ch = """" Then
                If Peek() = """" Then Skip() Else Exit While
            End If
        End While
        mEpStringEnd = CurrentPosition
        ' CurrentPosition is past the closing quote; one step left puts the end on the quote, so
        ' GetText leaves it out.
        mEpStringEnd.CharLeft()
        Return mEpStringStart.GetText(mEpStringEnd)
    End Function
    '
    'Goto end of pattern after current offset.
    '
    Sub GotoEndOfComment(ByVal Pattern As String)
        Dim NextOffset As Integer

        While Not mEp.AtEndOfDocument
            NextOffset = CodeLine.IndexOf(Pattern, Offset)
            If NextOffset = -1 Then
                If mLineNumber >= mEp.Parent.EndPoint.Line Then Offset = LineLength : Exit While
                NextLine()
                NextOffset = CodeLine.IndexOf(Pattern, Offset)
            Else
                Offset = NextOffset + Pattern.Length
                Exit While
            End If
        End While
    End Sub

    Sub GotoEndOfLine()
        Offset = LineLength
    End Sub

    ''' <summary>
    ''' Lands on the end of the logical VB line: each line ending in "_" pulls in the next one, and
    ''' the loop stops at the end of the document.
    ''' </summary>
    Sub GotoEndOfLineVB()
        Offset = LineLength
        While LineLength > 0 AndAlso CodeLine(LineLength - 1) = "_"c
            If mEp.AtEndOfDocument Then Exit While
            NextLine()
            Offset = LineLength
        End While
    End Sub

    Public Sub New(ByVal ep As EnvDTE.EditPoint)
        Init(ep)
    End Sub
End Class
