''' <summary>
''' Scans one statement starting at an edit point, in Visual Basic, C# or C++ syntax, and records
''' each string literal and each localization call as a SubStringInfo. It also records whether the
''' statement carries a comment and whether that comment contains the hide marker. Parse hands off
''' to the language scanner, which walks characters through a MyEditPoint cursor and then advances
''' the caller's edit point to the line after the statement, so repeated calls step through a file.
''' QuickSetHidden relies on the comment position and line numbers left by the latest Parse to add
''' or remove the marker comment on the statement's last line.
''' </summary>
Public Class clsSourceParser2
    'This class can replace clsSourceParser

    Private mEpStart As EnvDTE.EditPoint
    ''' <summary>
    ''' Holds the text from the statement's first scanned position to where scanning stopped.
    ''' </summary>
    Private mOriginalString As String
    ''' <summary>
    ''' Refilled on every Parse, with strings in the order they were found; the indexed properties
    ''' read from it.
    ''' </summary>
    Private mSubStrings As New ArrayList()
    Private mEnableLoadResString As Boolean
    Private mParserLanguage As enumProgrammingLanguage = enumProgrammingLanguage.clVisualBasic
    ''' <summary>
    ''' True when the last comment seen contains the marker text; QuickSetHidden compares the
    ''' requested state against it.
    ''' </summary>
    Private mIsHidden As Boolean
    Private mHasComment As Boolean
    ''' <summary>
    ''' Start of the last comment found (the quote in VB, the first slash in C# and C++); Nothing
    ''' when no comment was seen.
    ''' </summary>
    Private mCommentPos As EnvDTE.EditPoint
    Private mStartLine As Integer, mEndLine As Integer
    ''' <summary>
    ''' The bare marker and its VB and C-style comment forms; the MlHideString setter keeps all
    ''' three in step.
    ''' </summary>
    Private mMlHideString As String = "MLHIDE"
    Private mMlHideStringVB As String = "'MLHIDE"
    Private mMlHideStringC As String = "//MLHIDE"

    Public Property ParserLanguage() As enumProgrammingLanguage
        Get
            Return mParserLanguage
        End Get
        Set(ByVal Value As enumProgrammingLanguage)
            mParserLanguage = Value
        End Set
    End Property
    ''' <summary>
    ''' Default indexer over the strings found; Item and Statement are aliases of it.
    ''' </summary>
    Default Public ReadOnly Property SubString(ByVal Index As Integer) As SubStringInfo
        Get
            Return CType(mSubStrings(Index), SubStringInfo)
        End Get
    End Property
    Public ReadOnly Property Item(ByVal Index As Integer) As SubStringInfo
        Get
            Return SubString(Index)
        End Get
    End Property
    Public ReadOnly Property Statement(ByVal Index As Integer) As SubStringInfo
        Get
            Return SubString(Index)
        End Get
    End Property
    Public Property IsHidden() As Boolean
        Get
            Return mIsHidden
        End Get
        Set(ByVal Value As Boolean)
            mIsHidden = Value
        End Set
    End Property
    Public ReadOnly Property OriginalSourceLine() As String
        Get
            Return mOriginalString
        End Get
    End Property
    Public ReadOnly Property StartLine() As Integer
        Get
            Return mStartLine
        End Get
    End Property
    Public ReadOnly Property EndLine() As Integer
        Get
            Return mEndLine
        End Get
    End Property

    Public Property MlHideString() As String
        Get
            Return mMlHideString
        End Get
        Set(ByVal Value As String)
            ' Rebuilds both comment forms; e.g. setting "HIDE" gives "'HIDE" and "//HIDE".
            mMlHideString = Value
            mMlHideStringVB = "'" + mMlHideString
            mMlHideStringC = "//" + mMlHideString
        End Set
    End Property

    ''' <summary>
    ''' Returns the number of strings found; for a language value not listed here the function falls
    ''' through, returns 0 and parses nothing.
    ''' </summary>
    Public Function Parse(ByVal epStart As EnvDTE.EditPoint) As Integer
        'This function replace exactly the same named function in clsSourceParser

        Select Case mParserLanguage
            Case enumProgrammingLanguage.clCSharp
                Return ParseCs(epStart)
            Case enumProgrammingLanguage.clVisualBasic
                Return ParseVB(epStart)
            Case enumProgrammingLanguage.clCpp
                Return ParseCpp(epStart)
        End Select
    End Function

    ''' <summary>
    ''' Needs a prior Parse, whose mEndLine, mHasComment and mCommentPos locate the statement's last
    ''' line and its comment. It edits the document only when the requested state differs from the
    ''' parsed one, and it leaves mIsHidden as it was.
    ''' </summary>
    Public Sub QuickSetHidden(ByVal NewHidden As Boolean)
        Dim ep As EnvDTE.EditPoint
        If NewHidden <> mIsHidden Then
            ep = mEpStart.CreateEditPoint()
            ep.MoveToLineAndOffset(mEndLine, 1)
            ep.EndOfLine()
            If NewHidden Then
                If mHasComment Then
                    Select Case mParserLanguage
                        Case enumProgrammingLanguage.clVisualBasic
                            ' Replaces everything from the comment start to the line end with the
                            ' marker, so the existing comment text is overwritten.
                            mCommentPos.ReplaceText(ep, mMlHideStringVB, 0)
                        Case enumProgrammingLanguage.clCpp, enumProgrammingLanguage.clCSharp
                            mCommentPos.ReplaceText(ep, mMlHideStringC, 0)
                    End Select
                Else
                    ' Pads so that the marker starts at column 71 at the earliest; e.g. a line
                    ' whose end is at offset 41 gets 30 spaces, and a line already past column 70
                    ' gets none.
                    While ep.LineCharOffset <= 70
                        ep.Insert(" ")
                    End While
                    Select Case mParserLanguage
                        Case enumProgrammingLanguage.clVisualBasic
                            ep.Insert(mMlHideStringVB)
                        Case enumProgrammingLanguage.clCpp, enumProgrammingLanguage.clCSharp
                            ep.Insert(mMlHideStringC)
                    End Select
                End If
            Else
                ' Unhiding deletes the whole comment from its start to the line end, not just the
                ' marker.
                mCommentPos.Delete(ep)
            End If
        End If
    End Sub

    Private Function ParseCpp(ByVal epStart As EnvDTE.EditPoint) As Integer
        mEpStart = epStart.CreateEditPoint()
        Dim ss As MyEditPoint = New MyEditPoint(epStart)
        Dim ch As Char

        mSubStrings.Clear()
        mIsHidden = False
        mHasComment = False
        mCommentPos = Nothing
        ' Resetting all per-statement state keeps the results of a previous Parse out of this one.
        mStartLine = epStart.Line
        mEndLine = mStartLine
        While Not ss.EOL
            Dim StartOffset As Integer
            Dim LineOffset As Integer


            ' Holds the line number; together with StartOffset it marks where a possible ML_STRING
            ' call begins, for the outer span.
            LineOffset = ss.LineNumber
            StartOffset = ss.LineOffset
            ch = ss.Peek()
            If Char.IsWhiteSpace(ch) Then
                ss.SkipWhiteSpace()
            ElseIf Char.IsLetterOrDigit(ch) Then
                ' Keywords are tested only at the start of a word, so in xDebug.WriteLine the
                ' whole word xDebug is skipped without a match.
                If ss.LineOffset = 0 OrElse Not Char.IsLetterOrDigit(ss.Prev) Then
                    ' Debug output strings are not collected, because the rest of the line is
                    ' skipped.
                    If ss.CheckFunctionName("Debug.WriteLine") Then
                        ss.GotoEndOfLine()
                    ElseIf ss.CheckFunctionName("ML_STRING") Then
                        ' Expected form is ML_STRING(id, [S][L]"text"). The entry is recorded only
                        ' when every part, including the closing parenthesis, is found, and id
                        ' stays -1 when no number is present.
                        Dim id As Integer = -1
                        If ss.CheckNextChar("("c) Then
                            ss.SkipWhiteSpace()
                            id = ss.ExtractInteger()
                            ss.SkipWhiteSpace()
                            If ss.CheckNextChar(",") Then
                                ss.SkipWhiteSpace()
                                ' S and L are tested in that order, so the prefixes S, L and SL
                                ' are recognized.
                                Dim SLiteral As Boolean = ss.CheckNextChar("S"c)
                                Dim LLiteral As Boolean = ss.CheckNextChar("L"c)
                                If ss.CheckNextChar("""") Then
                                    ' Begin of string found
                                    '
                                    Dim CresStr As String = ss.ExtractCString()
                                    ss.SkipWhiteSpace()
                                    If ss.CheckNextChar(")"c) Then
                                        ' The outer span runs from the start of the call name to
                                        ' just after ")"; the inner span comes from the string
                                        ' bounds set by ExtractCString.
                                        Dim s1 As EnvDTE.EditPoint = mEpStart.CreateEditPoint()
                                        Dim s2 As EnvDTE.EditPoint = ss.CurrentPosition()
                                        s1.MoveToLineAndOffset(LineOffset, StartOffset)
                                        Dim oStr As New SubStringInfo(CresStr, ss.mEpStringStart, ss.mEpStringEnd, mParserLanguage)
                                        oStr.StringId = id
                                        oStr.IsSLiteral = SLiteral
                                        oStr.IsLLiteral = LLiteral
                                        oStr.SetOuterPosStartEnd(s1, s2)
                                        oStr.StringType = enumStringType.stMlString
                                        mSubStrings.Add(oStr)
                                    End If
                                End If
                            End If
                        End If
                    ElseIf ch = "S"c OrElse ch = "L"c Then
                        ' An S or L word starts a prefixed literal only when a quote follows it
                        ' directly.
                        Dim str As String = ss.GetText(2)
                        If str = "S""" OrElse str = "L""" Then
                            ss.SkipN(2)
                            ' Begin of string found
                            '
                            Dim CresStr As String = ss.ExtractCString()
                            Dim oStr As New SubStringInfo(CresStr, ss.mEpStringStart, ss.mEpStringEnd, mParserLanguage)
                            If str = "S""" Then
                                oStr.IsSLiteral = True
                            Else
                                oStr.IsLLiteral = True
                            End If
                            mSubStrings.Add(oStr)
                        Else
                            ss.SkipAlNum()
                            ss.SkipWhiteSpace()
                        End If
                    Else
                        ss.SkipAlNum()
                        ss.SkipWhiteSpace()
                    End If
                Else
                    ss.SkipAlNum()
                    ss.SkipWhiteSpace()
                End If
            Else
                Select Case ch
                    ' For an ordinary literal the quote is consumed, so ExtractCString starts on
                    ' the first character inside it.
                    Case """"c
                        ss.Skip()
                        Dim CresStr As String = ss.ExtractCString()
                        Dim oStr As New SubStringInfo(CresStr, ss.mEpStringStart, ss.mEpStringEnd, mParserLanguage)
                        mSubStrings.Add(oStr)

                    Case "'"c
                        ' The character literals '\"' and '"' are consumed whole, so their quote
                        ' is not taken as the start of a string.
                        If Not ss.CheckString("'\""'") Then
                            If Not ss.CheckString("'""'") Then
                                ss.Skip()
                            End If
                        End If
                    Case "#"c
                        ' Preprocessor lines are skipped entirely, so strings on them, such as
                        ' #include paths, are not collected.
                        ss.GotoEndOfLine()
                    Case "/"c
                        Dim CommentStart As String = ss.GetText(2)

                        Select Case CommentStart
                            Case "//"
                                ' The marker is looked for from the comment start to the line end;
                                ' the comment position is saved before the cursor jumps to the
                                ' end.
                                mIsHidden = ss.IsStringOnLine(mMlHideString)
                                mHasComment = True
                                mCommentPos = ss.CurrentPosition
                                ss.GotoEndOfLine()
                            Case "/*"
                                ' A block comment may end on a later line, and that line then
                                ' becomes part of this statement.
                                ss.GotoEndOfComment("*/")
                            Case Else
                                ss.Skip()
                                ss.SkipWhiteSpace()
                        End Select

                    Case "("c, "+"c, "-"c, "."c, "*"c, "&"c, "$"c, ","c, "{"c, "}"c, "["c, "="c
                        ss.Skip()
                        ss.SkipWhiteSpace()

                    Case Else
                        ss.Skip()
                        ss.SkipWhiteSpace()

                End Select
            End If

        End While
        ' Records where scanning stopped, then moves the caller's edit point to the start of the
        ' following line so the next Parse begins there.
        mEndLine = ss.LineNumber
        epStart.MoveToLineAndOffset(ss.LineNumber, ss.LineOffset)
        mOriginalString = mEpStart.GetText(epStart)
        epStart.EndOfLine()
        epStart.CharRight()
        Return mSubStrings.Count

    End Function
    ''' <summary>
    ''' C# scanner, alike to the C++ one except that it looks for ml.ml_string and handles @
    ''' verbatim strings, which may span lines and so extend the statement.
    ''' </summary>
    Private Function ParseCs(ByVal epStart As EnvDTE.EditPoint) As Integer
        mEpStart = epStart.CreateEditPoint()
        Dim ss As MyEditPoint = New MyEditPoint(epStart)
        Dim ch As Char

        mSubStrings.Clear()
        mIsHidden = False
        mHasComment = False
        mCommentPos = Nothing
        mStartLine = epStart.Line
        mEndLine = mStartLine
        While Not ss.EOL
            Dim StartOffset As Integer
            Dim LineOffset As Integer


            LineOffset = ss.LineNumber
            StartOffset = ss.LineOffset
            ch = ss.Peek()
            If Char.IsWhiteSpace(ch) Then
                ss.SkipWhiteSpace()
            ElseIf Char.IsLetterOrDigit(ch) Then
                If ss.LineOffset = 0 OrElse Not Char.IsLetterOrDigit(ss.Prev) Then
                    If ss.CheckFunctionName("Debug.WriteLine") Then
                        ss.GotoEndOfLine()
                    ElseIf ss.CheckFunctionName("ml.ml_string") Then
                        Dim id As Integer = -1
                        If ss.CheckNextChar("("c) Then
                            ss.SkipWhiteSpace()
                            id = ss.ExtractInteger()
                            ss.SkipWhiteSpace()
                            If ss.CheckNextChar(",") Then
                                ss.SkipWhiteSpace()
                                ' An @ before the quote selects verbatim extraction, in which ""
                                ' is an embedded quote and backslashes are literal.
                                Dim IsVerbatim As Boolean = ss.CheckNextChar("@"c)
                                If ss.CheckNextChar("""") Then
                                    ' Begin of string found
                                    '
                                    Dim CresStr As String

                                    If IsVerbatim Then
                                        CresStr = ss.ExtractVerbatimString()
                                    Else
                                        CresStr = ss.ExtractCString()
                                    End If
                                    ss.SkipWhiteSpace()
                                    If ss.CheckNextChar(")"c) Then
                                        Dim s1 As EnvDTE.EditPoint = mEpStart.CreateEditPoint()
                                        Dim s2 As EnvDTE.EditPoint = ss.CurrentPosition()
                                        s1.MoveToLineAndOffset(LineOffset, StartOffset)
                                        Dim oStr As New SubStringInfo(CresStr, ss.mEpStringStart, ss.mEpStringEnd, mParserLanguage)
                                        oStr.StringId = id
                                        oStr.IsVerbatim = IsVerbatim
                                        oStr.SetOuterPosStartEnd(s1, s2)
                                        oStr.StringType = enumStringType.stMlString
                                        mSubStrings.Add(oStr)
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ss.SkipAlNum()
                        ss.SkipWhiteSpace()
                    End If
                Else
                    ss.SkipAlNum()
                    ss.SkipWhiteSpace()
                End If
            Else
                Select Case ch
                    Case """"c
                        ss.Skip()
                        Dim CresStr As String = ss.ExtractCString()
                        Dim oStr As New SubStringInfo(CresStr, ss.mEpStringStart, ss.mEpStringEnd, mParserLanguage)
                        mSubStrings.Add(oStr)
                    Case "'"c
                        If Not ss.CheckString("'\""'") Then
                            If Not ss.CheckString("'""'") Then
                                ss.Skip()
                            End If
                        End If
                    Case "@"c
                        ' An @ not followed by a quote is skipped as a single character.
                        If ss.CheckString("@""") Then
                            Dim CresStr As String = ss.ExtractVerbatimString()
                            Dim oStr As New SubStringInfo(CresStr, ss.mEpStringStart, ss.mEpStringEnd, mParserLanguage)
                            oStr.IsVerbatim = True
                            mSubStrings.Add(oStr)
                        Else
                            ss.Skip()
                        End If
                    Case "#"c
                        ss.GotoEndOfLine()
                    Case "/"c
                        Dim CommentStart As String = ss.GetText(2)

                        Select Case CommentStart
                            Case "//"
                                mIsHidden = ss.IsStringOnLine(mMlHideString)
                                mHasComment = True
                                mCommentPos = ss.CurrentPosition
                                ss.GotoEndOfLine()
                            Case "/*"
                                ss.GotoEndOfComment("*/")
                            Case Else
                                ss.Skip()
                                ss.SkipWhiteSpace()
                        End Select

                    Case Else
                        ss.Skip()
                        ss.SkipWhiteSpace()
                End Select
            End If
        End While
        mEndLine = ss.LineNumber
        epStart.MoveToLineAndOffset(ss.LineNumber, ss.LineOffset)
        mOriginalString = mEpStart.GetText(epStart)
        epStart.EndOfLine()
        epStart.CharRight()
        Return mSubStrings.Count

    End Function

    ''' <summary>
    ''' VB scanner: the VB variants of EOL, Peek and Skip follow "_" continuations, so one logical
    ''' statement may cover several lines.
    ''' </summary>
    Private Function ParseVB(ByVal epStart As EnvDTE.EditPoint) As Integer
        mEpStart = epStart.CreateEditPoint()
        Dim ss As MyEditPoint = New MyEditPoint(epStart)
        Dim ch As Char
        mSubStrings.Clear()
        mIsHidden = False
        mHasComment = False
        mCommentPos = Nothing
        mStartLine = epStart.Line
        mEndLine = mStartLine
        While Not ss.EOLVB
            Dim StartOffset As Integer
            Dim LineOffset As Integer


            LineOffset = ss.LineNumber
            StartOffset = ss.LineOffset
            ch = ss.PeekVB()
            If Char.IsWhiteSpace(ch) Then
                ss.SkipWhiteSpace()
            ElseIf Char.IsLetterOrDigit(ch) Then
                If ss.LineOffset = 0 OrElse Not Char.IsLetterOrDigit(ss.Prev) Then
                    ' Rem comments, Debug.WriteLine calls and Const declarations are skipped to
                    ' the end of the logical line, so their strings are never collected.
                    If ss.CheckFunctionName("Rem") Then
                        ss.GotoEndOfLineVB()
                    ElseIf ss.CheckFunctionName("Debug.WriteLine") Then
                        ss.GotoEndOfLineVB()
                    ElseIf ss.CheckFunctionName("Const") Then
                        ss.GotoEndOfLineVB()
                    ElseIf ss.CheckFunctionName("ml_string") Then
                        Dim id As Integer = -1
                        If ss.CheckNextChar("("c) Then
                            ss.SkipWhiteSpace()
                            id = ss.ExtractInteger()
                            ss.SkipWhiteSpace()
                            If ss.CheckNextChar(",") Then
                                ss.SkipWhiteSpace()
                                If ss.CheckNextChar("""") Then
                                    ' Begin of string found
                                    '
                                    Dim vbStr As String = ss.ExtractString()
                                    ss.SkipWhiteSpace()
                                    If ss.CheckNextChar(")"c) Then
                                        Dim s1 As EnvDTE.EditPoint = mEpStart.CreateEditPoint()
                                        Dim s2 As EnvDTE.EditPoint = ss.CurrentPosition()
                                        s1.MoveToLineAndOffset(LineOffset, StartOffset)
                                        Dim oStr As New SubStringInfo(vbStr, ss.mEpStringStart, ss.mEpStringEnd, mParserLanguage)
                                        oStr.StringId = id
                                        oStr.SetOuterPosStartEnd(s1, s2)
                                        oStr.StringType = enumStringType.stMlString
                                        mSubStrings.Add(oStr)
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ss.SkipAlNum()
                        ss.SkipWhiteSpace()
                    End If
                Else
                    ss.SkipAlNum()
                    ss.SkipWhiteSpace()
                End If
            Else
                Select Case ch
                    Case """"c
                        ss.SkipVB()
                        ' A VB string ends at the first quote that is not doubled; doubled quotes
                        ' stay in the returned text.
                        Dim vbStr As String = ss.ExtractString()
                        Dim oStr As New SubStringInfo(vbStr, ss.mEpStringStart, ss.mEpStringEnd, mParserLanguage)
                        mSubStrings.Add(oStr)
                    Case "'"c
                        ' A ' comment runs to the end of the logical line, and the marker test
                        ' searches only from the comment onward.
                        mIsHidden = ss.IsStringOnLine(mMlHideString)
                        mHasComment = True
                        mCommentPos = ss.CurrentPosition
                        ss.GotoEndOfLineVB()
                    Case "#"c
                        ss.GotoEndOfLineVB()

                    Case Else
                        ss.SkipVB()
                End Select
            End If

        End While
        mEndLine = ss.LineNumber
        epStart.MoveToLineAndOffset(ss.LineNumber, ss.LineOffset)
        mOriginalString = mEpStart.GetText(epStart)
        epStart.EndOfLine()
        epStart.CharRight()
        Return mSubStrings.Count

    End Function

End Class
