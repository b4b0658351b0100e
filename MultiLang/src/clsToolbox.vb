''' <summary>
''' Wraps a culture with the tree columns it occupies and the font used to show its texts, and keeps
''' a collection of such cultures that mirrors a Languages table. Each wrapper reads its font from a
''' per-user registry key named by LCID when built, and writes it back whenever Font is set, keeping
''' a matching OLE font. The collection adds cultures by LCID or name without duplicates, writes or
''' deletes database rows through an ADO connection, and loads itself from the Languages table.
''' </summary>
Public Class MyCultureInfo
    Private Const RegLangFonts As String = "Software\Solritec\LanguageFonts"
    ''' <summary>
    ''' Each instance makes its own default font, which is kept when the registry has no stored name
    ''' for the culture.
    ''' </summary>
    Private DefaultFont As New Font("MS Sans Serif", 8, FontStyle.Regular)

    Public Enum enumCultureName
        cnSystem
        cnEnglish
        cnNative
        cnRfc1766
    End Enum

    ''' <summary>
    ''' Shared by all instances, so changing it changes the caption of every culture in every list.
    ''' </summary>
    Public Shared mNameMode As enumCultureName = enumCultureName.cnSystem
    Private mCultureInfo As Globalization.CultureInfo
    Private mControlsColumn, mSourceColumn As Integer
    Private mFont As Font
    Private mOleFont As stdole.StdFont
    Public Sub New(ByVal ci As Globalization.CultureInfo)
        mCultureInfo = ci
        ' -1 means no column is assigned; GetByControlsColumn(-1) would return the first
        ' unassigned culture.
        mControlsColumn = -1
        mSourceColumn = -1
        mFont = DefaultFont
        ' The stored font is read before the OLE font is built, so the OLE font matches the font
        ' actually in use.
        GetStoredLanguageFont()
        mOleFont = OLECvt.ToOLEFont(mFont)
    End Sub

    Public Property CultureInfo() As Globalization.CultureInfo
        Get
            Return mCultureInfo
        End Get
        Set(ByVal Value As Globalization.CultureInfo)
            mCultureInfo = Value
        End Set
    End Property
    Public Overrides Function ToString() As String
        Dim s As String
        ' The invariant culture always gets the fixed (Default) caption, whatever the name mode.
        If mCultureInfo.Equals(Globalization.CultureInfo.InvariantCulture) Then
            s = ml_string(356, "(Default)")
        Else
            Select Case mNameMode
                Case enumCultureName.cnEnglish
                    s = mCultureInfo.EnglishName
                Case enumCultureName.cnSystem
                    s = mCultureInfo.DisplayName
                Case enumCultureName.cnRfc1766
                    s = mCultureInfo.Name
                Case enumCultureName.cnNative
                    s = mCultureInfo.NativeName
            End Select
        End If
        Return s
    End Function

    Public Property ControlsColumn() As Integer
        Get
            Return mControlsColumn
        End Get
        Set(ByVal Value As Integer)
            mControlsColumn = Value
        End Set
    End Property

    Public Property SourceColumn() As Integer
        Get
            Return mSourceColumn
        End Get
        Set(ByVal Value As Integer)
            mSourceColumn = Value
        End Set
    End Property
    Public Property Font() As Font
        Get
            Return mFont
        End Get
        Set(ByVal Value As Font)
            mFont = Value
            ' Setting the font rebuilds the OLE font and saves the choice at once, so it is found
            ' again the next time this culture is wrapped.
            mOleFont = OLECvt.ToOLEFont(mFont)
            StoreLanguageFont()
        End Set
    End Property
    Public ReadOnly Property OleFont() As stdole.StdFont
        Get
            OleFont = mOleFont
        End Get
    End Property
    Private Sub StoreLanguageFont()
        ' Values are named by the LCID in decimal. For LCID 1031 the name is stored in value
        ' "1031" and the size in "1031size".
        Dim s As String = mCultureInfo.LCID
        Dim Key As Microsoft.Win32.RegistryKey
        Key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(RegLangFonts)
        Key.SetValue(s, mFont.Name)
        ' The Single size is rounded to a whole number, so 8.25 is stored as 8 and fractional
        ' sizes are lost.
        Dim size As Integer = mFont.Size
        Key.SetValue(s & "size", size)
        Key.Close()
    End Sub
    Private Function GetStoredLanguageFont()
        Dim s As String = mCultureInfo.LCID
        Dim FontName As String
        Dim Key As Microsoft.Win32.RegistryKey
        ' CreateSubKey opens the key and creates it if missing, so a first read still gets a key.
        Key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(RegLangFonts)
        FontName = Key.GetValue(s)
        If Not FontName Is Nothing Then
            Dim size As Integer = 8
            Try
                ' The default of 8 applies when only a name was stored, and also when the stored
                ' size cannot convert to Integer.
                size = Key.GetValue(s & "size", 8)
            Catch
            End Try
            mFont = New Font(FontName, size)
        End If
        Key.Close()
    End Function
End Class
Public Class MyCultureInfoCollection
    Inherits System.Collections.CollectionBase

    Public Sub New()
    End Sub
    Public Sub New(ByVal value As MyCultureInfoCollection)
        AddRange(value)
    End Sub
    Public Sub New(ByVal value As MyCultureInfo())
        AddRange(value)
    End Sub
    Default Public Property Item(ByVal index As Integer) As MyCultureInfo
        Get
            Return CType(List(index), MyCultureInfo)
        End Get
        Set(ByVal Value As MyCultureInfo)
            List(index) = Value
        End Set
    End Property
    Public Function Add(ByVal value As MyCultureInfo) As Integer
        Return List.Add(value)
    End Function
    Public Sub AddToPdb(ByVal value As MyCultureInfo, ByVal pdb As ADODB.Connection)
        ' Duplicates are judged only by LCID within this collection. If the culture is already
        ' listed nothing happens; otherwise one Languages row is inserted and the culture is
        ' appended.
        Dim LCID As Integer = value.CultureInfo.LCID
        Dim Caption As String = value.CultureInfo.DisplayName
        ' Single quotes are doubled so the name stays inside the quoted SQL literal.
        Dim Repl As String = Replace(Caption, "'", "''")
        Dim loDb As MyCultureInfo
        loDb = GetByLCID(LCID)
        If loDb Is Nothing Then
            pdb.Execute("INSERT INTO Languages ( LanguageID, LanguageName ) " & _
                "     VALUES ( " & LCID & ", '" & Repl & "')")
            Add(value)
        End If
    End Sub

    Public Function AddLCID(ByVal LCID As Integer) As MyCultureInfo
        Dim Ret As MyCultureInfo
        ' Adds at most one entry per LCID, so repeated calls return the same object.
        Ret = Me.GetByLCID(LCID)
        If Ret Is Nothing Then
            Dim ci As Globalization.CultureInfo
            ci = modCultureUtil.LcidToCulture(LCID)
            Ret = New MyCultureInfo(ci)
            Add(Ret)
        End If
        AddLCID = Ret
    End Function

    Public Function AddRfc1766Name(ByVal Rfc1766Name As String) As MyCultureInfo
        Dim Ret As MyCultureInfo
        Ret = Me.GetByRfc1766Name(Rfc1766Name)
        If Ret Is Nothing Then
            ' The CultureInfo constructor throws for an unknown name, and the exception reaches
            ' the caller.
            Dim ci As New Globalization.CultureInfo(Rfc1766Name)
            Ret = New MyCultureInfo(ci)
            Add(Ret)
        End If
        Return Ret
    End Function
    ' ====> MANIPULATION OF RUNTIME COLLECTION

    Public Function GetByLCID(ByVal LCID As Integer) As MyCultureInfo
        For Each lang As MyCultureInfo In Me
            If lang.CultureInfo.LCID = LCID Then Return lang
        Next
        Return Nothing
    End Function
    Public Function GetByRfc1766Name(ByVal Rfc1766Name As String) As MyCultureInfo
        For Each lang As MyCultureInfo In Me
            If lang.CultureInfo.Name = Rfc1766Name Then
                Return lang
            End If
        Next
        Return Nothing
    End Function
    Public Function ExistsByLCID(ByVal LCID As Integer) As Boolean
        For Each lang As MyCultureInfo In Me
            If lang.CultureInfo.LCID = LCID Then Return True
        Next
        Return False
    End Function
    Public Function ExistsByRfc1766Name(ByVal Rfc1766Name As String) As Boolean
        For Each lang As MyCultureInfo In Me
            If lang.CultureInfo.Name = Rfc1766Name Then Return True
        Next
        Return False
    End Function
    Public Function GetByControlsColumn(ByVal Column As Integer) As MyCultureInfo
        For Each lang As MyCultureInfo In Me
            If lang.ControlsColumn = Column Then Return lang
        Next
        Return Nothing
    End Function
    Public Function GetBySourceColumn(ByVal Column As Integer) As MyCultureInfo
        For Each lang As MyCultureInfo In Me
            If lang.SourceColumn = Column Then Return lang
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Unlike AddLCID, AddRange appends without checking for duplicates, both here and in the
    ''' constructors that call it.
    ''' </summary>
    Public Sub AddRange(ByVal value As MyCultureInfo())
        Dim cultureInfo As Integer
        For cultureInfo = 0 To value.Length - 1
            Me.Add(value(cultureInfo))
        Next cultureInfo
    End Sub
    Public Sub AddRange(ByVal value As MyCultureInfoCollection)
        Dim cultureInfo As Integer
        For cultureInfo = 0 To value.Count - 1
            Me.Add(value.Item(cultureInfo))
        Next cultureInfo
    End Sub
    Public Function Contains(ByVal value As MyCultureInfo) As Boolean
        Return List.Contains(value)
    End Function
    Public Sub CopyTo(ByVal array As MyCultureInfo(), ByVal index As Integer)
        List.CopyTo(array, index)
    End Sub
    Public Function IndexOf(ByVal value As MyCultureInfo) As Integer
        Return List.IndexOf(value)
    End Function
    Public Sub Insert(ByVal index As Integer, ByVal value As MyCultureInfo)
        List.Insert(index, value)
    End Sub
    ''' <summary>
    ''' Shadows the base enumerator so For Each over the collection yields typed MyCultureInfo
    ''' items.
    ''' </summary>
    Public Shadows Function GetEnumerator() As MyCultureInfoEnumerator
        Return New MyCultureInfoEnumerator(Me)
    End Function

    Public Class MyCultureInfoEnumerator
        Implements System.Collections.IEnumerator

        Private baseEnumerator As System.Collections.IEnumerator
        Private temp As System.Collections.IEnumerable

        Public Sub New(ByVal mappings As MyCultureInfoCollection)
            Me.temp = CType(mappings, System.Collections.IEnumerable)
            Me.baseEnumerator = temp.GetEnumerator()
        End Sub

        Public ReadOnly Property Current() As MyCultureInfo
            Get
                Return CType(baseEnumerator.Current, MyCultureInfo)
            End Get
        End Property

        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return baseEnumerator.Current
            End Get
        End Property

        Public Function MoveNext() As Boolean
            Return baseEnumerator.MoveNext()
        End Function
        Public Function IEnumerator_MoveNext() As Boolean
            Return baseEnumerator.MoveNext()
        End Function

        ''' <summary>
        ''' The interface members forward to the same base enumerator as the public ones, so both
        ''' views advance together.
        ''' </summary>
        Private Function System_Collections_IEnumerator_MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            Return Me.IEnumerator_MoveNext()
        End Function

        Public Sub Reset()
            baseEnumerator.Reset()
        End Sub

        Public Sub IEnumerator_Reset()
            baseEnumerator.Reset()
        End Sub

        Private Sub System_Collections_IEnumerator_Reset() Implements System.Collections.IEnumerator.Reset
            Me.IEnumerator_Reset()
        End Sub
    End Class

    Public Sub Remove(ByVal value As MyCultureInfo)
        List.Remove(value)
    End Sub
    Public Sub RemoveFromPdb(ByVal value As MyCultureInfo, ByVal pdb As ADODB.Connection)
        Dim LCID As Integer = value.CultureInfo.LCID
        ' Text rows are deleted before the language row, so none is left pointing to a removed
        ' LanguageID; only then is the object dropped from the list.
        pdb.Execute("DELETE FROM GeneralTexts WHERE LanguageID = " & _
            LCID)
        pdb.Execute("DELETE FROM Languages WHERE LanguageID = " & _
            LCID)
        List.Remove(value)
    End Sub

    Public Sub InitFromDatabase(ByVal pdb As ADODB.Connection)
        Dim rs As ADODB.Recordset
        rs = pdb.Execute("SELECT * FROM Languages")
        Do While Not rs.EOF
            ' AddLCID skips LCIDs already present, so repeated rows or an already filled
            ' collection add no duplicates.
            AddLCID(rs.Fields("LanguageID").Value)
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

End Class
