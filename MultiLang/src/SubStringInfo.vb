''' <summary>
''' Describes one string literal in the editor. The inner points bound the text between the
''' quotes. The outer points also cover the quotes and any prefix, and quick operations replace
''' exactly that outer range.
''' </summary>
Public Class SubStringInfo
    Private mProgLang As enumProgrammingLanguage
    Private mText As String
    Private mEpInnerPos As EnvDTE.EditPoint
    Private mEpOuterPos As EnvDTE.EditPoint
    Private mEpInnerEnd As EnvDTE.EditPoint
    Private mEpOuterEnd As EnvDTE.EditPoint
    Private mStringID As Integer
    Private mStringType As enumStringType
  Private mIsVerbatim As Boolean
  Private mIsSLiteral As Boolean
  Private mIsLLiteral As Boolean

    '---CTor---
    Public Sub New(ByVal Text As String, ByVal epStart As EnvDTE.EditPoint, ByVal epEnd As EnvDTE.EditPoint, ByVal ProgLang As enumProgrammingLanguage)
        mProgLang = ProgLang
        mText = Text
        mEpInnerPos = epStart.CreateEditPoint
        mEpInnerEnd = epEnd.CreateEditPoint
        mEpOuterPos = epStart.CreateEditPoint
        ' The outer start is one character left of the inner start, on the opening quote. A
        ' prefix is taken into account only when a flag setter calls AdjustOuterPos.
        mEpOuterPos.CharLeft(1)
        mEpOuterEnd = epEnd.CreateEditPoint
        mEpOuterEnd.CharRight(1)
        ' -1 means the string has no ID yet.
        mStringID = -1
        mStringType = enumStringType.stOriginalString
        mIsVerbatim = False
        mIsSLiteral = False
        mIsLLiteral = False
    End Sub

    '---read-only Properties---
    Public ReadOnly Property InnerEditPoint() As EnvDTE.EditPoint
        Get
            ' A new EditPoint is returned so that moving it does not shift the stored position.
            Return mEpInnerPos.CreateEditPoint
        End Get
    End Property
    Public Property Text() As String
        'NOTE: in properties which convert from a representation to another
        '      the opposite convertion has to be done to keep the meaning
        '      of the code;
        '      e.g: id the VB properties is done double quotes re-escaping DOUBLE;
        '           if the re-escaping woould be done once, the program would fail
        '           compilation because unclosed strings
        Get
            Select Case mProgLang
                Case enumProgrammingLanguage.clVisualBasic
                    ' mText holds the text as written in the source. Doubled quotes are undone
                    ' here, so a""b reads as a"b, and the setter doubles them again.
                    Return Me.mText.Replace("""""", """")
                Case enumProgrammingLanguage.clCSharp
                    If mIsVerbatim Then
                      Return Me.mText.Replace("""""", """")
                    Else
                      Return Me.mText
                    End If
                Case enumProgrammingLanguage.clCpp
                    'CPP doesn't need re-escaping, just a processing of hex/oct codes
                    Return ReEscapeCPP(Me.mText)
              Case Else
                Return Me.mText
            End Select
        End Get
        Set(ByVal Value As String)
            Select Case mProgLang
                Case enumProgrammingLanguage.clVisualBasic
                    Me.mText = Value.Replace("""", """""")
                Case enumProgrammingLanguage.clCSharp
                    If mIsVerbatim Then
                      Me.mText = Value.Replace("""", """""")
                    Else
                      Me.mText = Value
                    End If
              Case enumProgrammingLanguage.clCpp
                Me.mText = Value
                Case Else
                  Me.mText = Value
            End Select
        End Set
    End Property

    Public ReadOnly Property RawText() As String
        Get
            Return mText
        End Get
    End Property

    Public ReadOnly Property OuterEditPoint() As EnvDTE.EditPoint
        Get
            Return mEpOuterPos.CreateEditPoint
        End Get
    End Property

    '---read-write properties---
    Public Property StringId() As Integer
        Get
            Return mStringID
        End Get
        Set(ByVal Value As Integer)
            mStringID = Value
            ' Setting -1 resets the type to an original string. Any other ID changes an original
            ' string into an ML string but leaves other types as they are.
            If Value = -1 Then
              mStringType = enumStringType.stOriginalString
            ElseIf mStringType = enumStringType.stOriginalString Then
              mStringType = enumStringType.stMlString
            End If
        End Set
    End Property
    Public Property StringType() As enumStringType
        Get
            Return mStringType
        End Get
        Set(ByVal Value As enumStringType)
            mStringType = Value
        End Set
    End Property
    Public Property IsVerbatim() As Boolean
        Get
            Return mIsVerbatim
        End Get
        Set(ByVal Value As Boolean)
            mIsVerbatim = Value
            'The outer position is adjusted
            AdjustOuterPos()
        End Set
    End Property
  ''' <summary>
  ''' The language sepcific flag showing if the string is S-literal
  ''' </summary>
  Public Property IsSLiteral As Boolean
    Get
      Return mIsSLiteral
    End Get
    Set(value As Boolean)
      mIsSLiteral = value
      'The outer position is adjusted
      AdjustOuterPos()
    End Set
  End Property
  ''' <summary>
  ''' The language sepcific flag showing if the string is L-literal
  ''' </summary>
  Public Property IsLLiteral As Boolean
    Get
      Return mIsLLiteral
    End Get
    Set(value As Boolean)
      mIsLLiteral = value
      'The outer position is adjusted
      AdjustOuterPos()
    End Set
  End Property
  ''' <summary>
  ''' Internal function to allow 'switching' of boundary encapsulating positions
  ''' EditPoint() is not enough, necesary especially in MC
  ''' Encapsulating edit points should be implemented as TextRanges.
  ''' Good implementation is almost impossible
  ''' Resolution: Setup internal m_epOuterPos and m_epOuterEnd variables
  ''' to the external EditPoints.
  ''' </summary>
  ''' <param name="epOuterPosStart">Outer Start (encapsulating start)</param>
  ''' <param name="epOuterPosEnd">Outer End (encapsulating end)</param>
  ''' <remarks>Required mainly for MC project (when ML_STRING() macro used)
  ''' Should ultimately be reconstructed (together with SubstringInfo class)
  ''' to proper values</remarks>
  Public Sub SetOuterPosStartEnd(ByVal epOuterPosStart As EnvDTE.EditPoint, _
                                  ByVal epOuterPosEnd As EnvDTE.EditPoint)
      ' Copies are stored, so later moves of the caller's points do not change these bounds.
      mEpOuterPos = epOuterPosStart.CreateEditPoint
      mEpOuterEnd = epOuterPosEnd.CreateEditPoint
  End Sub

  '---for quick operations---
  Public Sub QuickInsertMlString(ByVal NewStringID As Integer)
      Dim sNewText As String
      ' -1 writes back a plain literal with its prefix. The flags are checked in the order
      ' verbatim, S, L, so only the first true flag is used.
      If NewStringID = -1 Then
          'No ID, simple string replacement
          If mIsVerbatim Then
            sNewText = String.Format("@""{0}""", mText)
          ElseIf mIsSLiteral Then
            sNewText = String.Format("S""{0}""", mText)     'Somehow ok, but win32 API UI functions won't take it...
          ElseIf mIsLLiteral Then
            sNewText = String.Format("L""{0}""", mText)
          Else
            sNewText = String.Format("""{0}""", mText)
          End If
      Else
          'Insert id (function call that is OK with the given language)
          Select Case mProgLang
              Case enumProgrammingLanguage.clVisualBasic
                  ' mText is inserted unconverted because it is already escaped for the target
                  ' language.
                  sNewText = String.Format("ml_string({0},""{1}"")", NewStringID, mText)
              Case enumProgrammingLanguage.clCSharp
                  If mIsVerbatim Then
                      sNewText = String.Format("ml.ml_string({0}, @""{1}"")", NewStringID, mText)
                  Else
                    sNewText = String.Format("ml.ml_string({0}, ""{1}"")", NewStringID, mText)
                  End If
              Case enumProgrammingLanguage.clCpp
                If mIsSLiteral Then
                  sNewText = String.Format("ML_STRING({0}, S""{1}"")", NewStringID, mText)
                ElseIf mIsLLiteral Then
                  sNewText = String.Format("ML_STRING({0}, L""{1}"")", NewStringID, mText)
                Else
                  sNewText = String.Format("ML_STRING({0}, ""{1}"")", NewStringID, mText)
                End If
          End Select
      End If
      ' Everything from the outer start to the outer end, including quotes and prefix, is
      ' replaced.
      mEpOuterPos.ReplaceText(mEpOuterEnd, sNewText, 0)
  End Sub

  ''' <summary>
  ''' NewString is inserted without escaping, so it must already be valid inside a literal of the
  ''' target language.
  ''' </summary>
  Public Sub QuickUpdateString(ByVal NewString As String)
      Dim sNewText As String
      Select Case mStringType
          Case enumStringType.stOriginalString
            If mIsVerbatim Then
              sNewText = String.Format("@""{0}""", NewString)       'Due to previous processing with double-joint text
            ElseIf mIsSLiteral Then
              sNewText = String.Format("S""{0}""", NewString)     'Somehow ok, but win32 API UI functions won't take it...
            ElseIf mIsLLiteral Then
              sNewText = String.Format("L""{0}""", NewString)
            Else
              sNewText = String.Format("""{0}""", NewString)
            End If
          Case enumStringType.stMlString
              'The outer prosition however should not chage
              Select Case mProgLang
                  Case enumProgrammingLanguage.clVisualBasic
                      sNewText = String.Format("ml_string({0}, ""{1}"")", mStringID, NewString)
                  Case enumProgrammingLanguage.clCSharp
                    If mIsVerbatim Then
                      sNewText = String.Format("ml.ml_string({0}, @""{1}"")", mStringID, NewString)
                    Else
                      sNewText = String.Format("ml.ml_string({0}, ""{1}"")", mStringID, NewString)
                    End If
                  Case enumProgrammingLanguage.clCpp
                    If mIsSLiteral Then
                      sNewText = String.Format("ML_STRING({0}, S""{1}"")", mStringID, NewString)
                    ElseIf mIsLLiteral Then
                      sNewText = String.Format("ML_STRING({0}, L""{1}"")", mStringID, NewString)
                    Else
                      sNewText = String.Format("ML_STRING({0}, ""{1}"")", mStringID, NewString)
                    End If
              End Select
      End Select
      mEpOuterPos.ReplaceText(mEpOuterEnd, sNewText, 0)
  End Sub

  Private Sub AdjustOuterPos()
      'adjust the outer positions to the new verb. setting
      mEpOuterPos = mEpInnerPos.CreateEditPoint
      ' Verbatim and S strings have a one-character prefix, so the outer start moves two
      ' characters left: for @"abc" it moves from a back to @.
      If mIsVerbatim OrElse mIsSLiteral Then
        'A verbatim string has one more character at the begining
        mEpOuterPos.CharLeft(2)
      ElseIf mIsLLiteral Then
        'An L-literal has one more character at the begining
        mEpOuterPos.CharLeft(2)
      Else 'Standard string
          mEpOuterPos.CharLeft(1)
      End If

  End Sub

  ''' <summary>
  ''' Rewrites octal and hex escapes as \X with four hex digits and keeps every other escape with
  ''' its backslash. For example, \101 and \x41 both become \X0041. A backslash at the very end of
  ''' the input is dropped.
  ''' </summary>
  Private Function ReEscapeCPP(ByVal InputString As String) As String
      'For CPP we need re-escaping not of amost all but the hex and oct codes

      Dim [cChar] As Char
    Dim sHexStr As String
    Dim iIdx2, iIdxStr As Integer
      Dim sb As New System.Text.StringBuilder
    iIdxStr = 0
    'S and L literals take up to four hex digits, other strings only two
    Dim maxHexDigitsAccepted As Integer = CInt(IIf(Me.IsSLiteral Or Me.IsLLiteral, 4, 2))

    Do While iIdxStr < InputString.Length

      [cChar] = InputString.Chars(iIdxStr)
      iIdxStr = iIdxStr + 1
      Select Case [cChar]
        Case "\"c
          If iIdxStr < InputString.Length Then
            [cChar] = InputString.Chars(iIdxStr)
            iIdxStr = iIdxStr + 1
            Select Case [cChar]
              ' Only 0 to 3 start an octal run; \4 to \7 go to Case Else and are kept as
              ' written.
              Case "0"c To "3"c ' In VC octal code has not more than 3 digits
                ' Octal code has begun: backtrace for beginning
                iIdxStr = iIdxStr - 1
                ' read the octal chars, then convert to unicode
                If iIdxStr < InputString.Length AndAlso "01234567".IndexOf(InputString.Chars(iIdxStr)) <> -1 Then
                  For iIdx2 = 1 To 2 ' Octal code has not more than 3 digits, therfore index shall run to 2
                    If (iIdxStr + iIdx2) >= InputString.Length OrElse "01234567".IndexOf(InputString.Chars(iIdxStr + iIdx2)) = -1 Then Exit For
                  Next
                  sHexStr = InputString.Substring(iIdxStr, iIdx2)
                  iIdxStr = iIdxStr + iIdx2
                  sb.AppendFormat("\X{0:X4}", CLng("&O" & sHexStr))
                End If
              Case "x"c
                ' Hex digits left after one group start another group.
                While (iIdxStr < InputString.Length AndAlso [Uri].IsHexDigit(InputString.Chars(iIdxStr)))
                  For iIdx2 = 1 To maxHexDigitsAccepted - 1
                    If (iIdxStr + iIdx2) >= InputString.Length OrElse Not [Uri].IsHexDigit(InputString.Chars(iIdxStr + iIdx2)) Then Exit For
                  Next
                  sHexStr = InputString.Substring(iIdxStr, iIdx2)
                  iIdxStr = iIdxStr + iIdx2
                  sb.AppendFormat("\X{0:X4}", CLng("&H" & sHexStr))
                End While
              Case Else
                ' We have to reescape it!
                sb.Append("\")
                sb.Append([cChar])
            End Select
          End If
        Case Else
          sb.Append([cChar])
      End Select
    Loop

    Return sb.ToString
  End Function

End Class
