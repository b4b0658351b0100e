' Wraps one IDE project together with its companion Jet database, the project file whose name ends
' in _ml.mdb, which holds translated texts, per-project settings and scan results. The constructor
' fixes the device flag and the array bracket characters from the project kind.
' OpenExistingDatabase then finds and opens the database, repairs the GeneralTexts unique key and
' loads a few settings. Every other database method, and every property setter that writes
' through, uses the connection it opened, so OpenExistingDatabase must succeed first. Settings are
' name/value rows in GeneralAttributes, while StringIDs live in GeneralIDs with one text per
' language in GeneralTexts.
#Region "imports"

Imports System.Xml
Imports ADODB
Imports System.IO
Imports System.Windows.Forms
Imports VSLangProj

#End Region ' Imports

#Region "clsProject Class - represents a visual basic project in the ide"

''' <summary>
''' Holds one project and the connection to its database for as long as the project is in use;
''' CloseDatabase releases the connection but keeps the project reference.
''' </summary>
Friend Class clsProject

#Region "private variables"

    ''' <summary>
    ''' Set once in the constructor and never replaced; ToString and Equals read its Name and
    ''' UniqueName.
    ''' </summary>
    Private mProj As EnvDTE.Project     'Reference To the VB project the Add-In is actually operating on

    ''' <summary>
    ''' Filled with the full file path by FindProjectDb through its ByRef argument during
    ''' OpenExistingDatabase.
    ''' </summary>
    Private mProjectDatabaseName As String     'The name of the projects database.
    ''' <summary>
    ''' Taken from the file system ReadOnly attribute each time the database is opened, and used
    ''' only to choose which connect string is built.
    ''' </summary>
    Private mPdbReadOnly As Boolean            'Database is readonly
    ''' <summary>
    ''' Created in OpenExistingDatabase and released in CloseDatabase; the same connection is handed
    ''' to the language collection, the ADOX catalogs and the toolbox bitmap cache.
    ''' </summary>
    Private mPdbConnection As Connection  ' Connection to the project database (xx_ml.mdb)

    ''' <summary>
    ''' Persisted as the Dirty attribute; because the setter writes only when the value changes,
    ''' repeated Dirty = True calls from StoreText or GetNewStringID cost one database write.
    ''' </summary>
    Private mDirty As Boolean

    Private mShowHiddenProperties As Boolean

    Private mSmartDeviceProject As Boolean

    Private mLeftBracket As Char        'Indicates whether the project uses () or [] to enclose array indices
    Private mRightBracket As Char       '[] for C++ project / () for VB project
    ''' <summary>
    ''' Holds the same pair as mLeftBracket and mRightBracket, in that order, as one array.
    ''' </summary>
    Private mDelimiterBrackets() As Char

    ''' <summary>
    ''' These defaults stay in force whenever the database has no matching attribute row, because
    ''' the Get*Attribute methods assign their ByRef argument only when a row exists.
    ''' </summary>
    Private mAlwaysRescanControls As Boolean = True
    Private mAlwaysRescanSource As Boolean = True
    Private mFlatPropertiesList As Boolean = False
    Private mAlternativeSupport As Boolean = False
    Private mScanInitComp As Boolean = False

    Private mLanguages As MyCultureInfoCollection
    Private mBitmapCache As clsToolboxBitmapCache

    ''' <summary>
    ''' Nothing until InitAttributes resolves the stored OriginalLanguage LCID or the user picks a
    ''' language; OriginalLanguageID reports -1 in that state.
    ''' </summary>
    Private OriginalCulture As MyCultureInfo

    ''' <summary>
    ''' Default marker text, replaced only by the MlHideCommentString setter or by the stored value
    ''' read in OpenExistingDatabase.
    ''' </summary>
    Private mMlHideString As String = "MLHIDE"

#End Region ' private Variables
#Region "constructor"

    ''' <summary>
    ''' Derives two facts from prj.Kind: whether the project is a smart-device project, and which
    ''' bracket pair encloses array indices. No database work happens here; that waits for
    ''' OpenExistingDatabase.
    ''' </summary>
    Public Sub New(ByVal prj As EnvDTE.Project)

        mProj = prj
        mLanguages = New MyCultureInfoCollection()

        ' One kind GUID appears in both Select blocks, so the two choices are independent: kind
        ' {CB4CE8C6-...} is a device project with parentheses, while kind {20D4826A-...} is a
        ' device project with square brackets.
        Select Case prj.Kind
            Case "{20D4826A-C6FA-45db-90F4-C717570B9F32}", "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                mSmartDeviceProject = True
            Case Else
                mSmartDeviceProject = False
        End Select

        Select Case prj.Kind
            Case "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}", "{CB4CE8C6-1BDB-4dc7-A4D3-65A1999772F8}"
                mLeftBracket = "("c
                mRightBracket = ")"c

                mDelimiterBrackets = "()".ToCharArray()
            Case "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}", "{20D4826A-C6FA-45db-90F4-C717570B9F32}", "{8BC9CEB8-8B4A-11D0-8D11-00A0C91BC942}"
                mLeftBracket = "["c
                mRightBracket = "]"c
                mDelimiterBrackets = "[]".ToCharArray()
            ' Any kind not listed falls back to parentheses, the same result as the first case.
            Case Else
                mLeftBracket = "("c
                mRightBracket = ")"c
                mDelimiterBrackets = "()".ToCharArray()
        End Select

    End Sub

#End Region ' Constructor
#Region "Properties"

    Public ReadOnly Property Project() As EnvDTE.Project
        Get
            Project = mProj
        End Get
    End Property

    Public ReadOnly Property SmartDeviceProject() As Boolean
        Get
            SmartDeviceProject = mSmartDeviceProject
        End Get
    End Property

    Public ReadOnly Property PdbReadOnly() As Boolean
        Get
            PdbReadOnly = mPdbReadOnly
        End Get
    End Property

    ''' <summary>
    ''' Nothing before OpenExistingDatabase and after CloseDatabase; the StringID helpers below use
    ''' it directly, so they need an open database.
    ''' </summary>
    Public ReadOnly Property Pdb() As Connection
        Get
            Pdb = mPdbConnection
        End Get
    End Property

    Public ReadOnly Property Languages() As MyCultureInfoCollection
        Get
            Languages = mLanguages
        End Get
    End Property

    Public ReadOnly Property OriginalLanguage() As MyCultureInfo
        Get
            OriginalLanguage = OriginalCulture
        End Get
    End Property

    ''' <summary>
    ''' Gives -1 instead of failing when no original language has been set yet, so callers can test
    ''' for that state without a Nothing check.
    ''' </summary>
    Public ReadOnly Property OriginalLanguageID() As Integer
        Get
            If OriginalCulture Is Nothing Then
                Return -1
            Else
                Return OriginalCulture.CultureInfo.LCID
            End If
        End Get
    End Property

    ''' <summary>
    ''' Assigning the current value does nothing; a real change is written at once through
    ''' SaveBoolAttribute, so the database must be open before this is set.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return mDirty
        End Get
        Set(ByVal Value As Boolean)
            If mDirty <> Value Then
                mDirty = Value
                SaveBoolAttribute("Dirty", mDirty)
            End If
        End Set
    End Property

    Public Property ShowHiddenProperties() As Boolean
        Get
            Return mShowHiddenProperties
        End Get
        Set(ByVal Value As Boolean)
            If mShowHiddenProperties <> Value Then
                mShowHiddenProperties = Value
                SaveBoolAttribute("ShowHiddenProperties", mShowHiddenProperties)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing until CreateToolboxBitmapCache runs.
    ''' </summary>
    Public ReadOnly Property ToolboxBitmaps() As clsToolboxBitmapCache
        Get
            Return mBitmapCache
        End Get
    End Property

    ''' <summary>
    ''' Stored in TextValue with NumValue 0, which is the column GetTextAttribute reads back in
    ''' OpenExistingDatabase.
    ''' </summary>
    Public Property MlHideCommentString() As String
        Get
            Return mMlHideString
        End Get
        Set(ByVal Value As String)
            If Value <> mMlHideString Then
                mMlHideString = Value
                SaveAttribute("MlHideCommentString", Value, 0)
            End If
        End Set
    End Property

    Public ReadOnly Property LeftBracket() As Char
        Get
            Return mLeftBracket
        End Get
    End Property

    Public ReadOnly Property RightBracket() As Char
        Get
            Return mRightBracket
        End Get
    End Property

    Public ReadOnly Property DelimiterBrackets() As Char()
        Get
            Return mDelimiterBrackets
        End Get
    End Property

    ''' <summary>
    ''' This and the flag properties after it share one pattern: write-through only on change,
    ''' stored as "True"/"False" text plus 1/0 number, and reloaded by InitAttributes.
    ''' </summary>
    Public Property AlwaysRescanControls() As Boolean
        Get
            Return mAlwaysRescanControls
        End Get
        Set(ByVal Value As Boolean)
            If mAlwaysRescanControls <> Value Then
                mAlwaysRescanControls = Value
                SaveBoolAttribute("AlwaysRescanControls", mAlwaysRescanControls)
            End If
        End Set
    End Property

    Public Property AlwaysRescanSource() As Boolean
        Get
            Return mAlwaysRescanSource
        End Get
        Set(ByVal Value As Boolean)
            If mAlwaysRescanSource <> Value Then
                mAlwaysRescanSource = Value
                SaveBoolAttribute("AlwaysRescanSource", mAlwaysRescanSource)
            End If
        End Set
    End Property

    Public Property FlatPropertiesList() As Boolean
        Get
            Return mFlatPropertiesList
        End Get
        Set(ByVal Value As Boolean)
            If mFlatPropertiesList <> Value Then
                mFlatPropertiesList = Value
                SaveBoolAttribute("FlatPropertiesList", mFlatPropertiesList)
            End If
        End Set
    End Property

    ''' <summary>
    ''' For smart-device projects InitAttributes forces the field to True and never reads the stored
    ''' value, so a value set here only takes effect on other project kinds.
    ''' </summary>
    Public Property AlternativeSupport() As Boolean
        Get
            Return mAlternativeSupport
        End Get
        Set(ByVal Value As Boolean)
            If mAlternativeSupport <> Value Then
                mAlternativeSupport = Value
                SaveBoolAttribute("AlternativeSupport", mAlternativeSupport)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Saved under the name ScanInitializeComponents, which InitAttributes uses to read it back;
    ''' device projects get True whatever is stored.
    ''' </summary>
    Public Property ScanInitializeComponents() As Boolean
        Get
            Return mScanInitComp
        End Get
        Set(ByVal Value As Boolean)
            If mScanInitComp <> Value Then
                mScanInitComp = Value
                SaveBoolAttribute("ScanInitializeComponents", mScanInitComp)
            End If
        End Set
    End Property

#End Region ' Properties
#Region "Methods"

    ''' <summary>
    ''' Returns True only when a single-file project item ending in _ml.mdb exists and its
    ''' connection opens. If opening fails, a message is shown, False is returned, and
    ''' mPdbConnection holds an unopened Connection, which CloseDatabase can still handle through
    ''' its state check.
    ''' </summary>
    Public Function OpenExistingDatabase() As Boolean

        Dim ConnectionString As String

        OpenExistingDatabase = False

        ' Reset before the search so a call that finds no database, or fails to open it, still
        ' leaves these three at their defaults.
        mPdbReadOnly = False
        mDirty = False
        mShowHiddenProperties = True

        If FindProjectDb(mProjectDatabaseName) Then

            ' ReadOnly is one bit among the file attributes, so it is isolated with And; for
            ' example ReadOnly together with Archive gives a non-zero result and therefore True.
            mPdbReadOnly = ((File.GetAttributes(mProjectDatabaseName) And FileAttributes.ReadOnly) <> 0)
            If mPdbReadOnly Then
                ConnectionString = MakeReadOnlyConnectString(mProjectDatabaseName)
            Else
                ConnectionString = MakeConnectString(mProjectDatabaseName)
            End If

            mPdbConnection = New Connection
            Try
                mPdbConnection.Open(ConnectionString)          'Open database
                ' A client-side cursor makes RecordCount exact on the recordsets opened later,
                ' which SaveAttribute, StoreText and the duplicate check in
                ' CheckFor_UniqueLanguageString_Constraint all test.
                mPdbConnection.CursorLocation = CursorLocationEnum.adUseClient
                OpenExistingDatabase = True
            Catch ex As System.Exception
                clsMessage.ShowMessage(ml_string(218, "Failed to open project Database") & vbCrLf & Err.Description, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

            If OpenExistingDatabase Then

                ' Runs on every successful open and before any setting is read, so duplicate texts
                ' are merged before later code reads one text per StringID and language.
                CheckFor_UniqueLanguageString_Constraint()                          'Project with unique constraint

                'Update some project specific options
                GetBoolAttribute("Dirty", mDirty)
                ' A missing row keeps the values reset above: Dirty False and ShowHiddenProperties
                ' True.
                GetBoolAttribute("ShowHiddenProperties", mShowHiddenProperties)

                ' Reset first because GetTextAttribute leaves its argument untouched when no
                ' MlHideCommentString row exists, so a value from an earlier database would
                ' otherwise remain.
                mMlHideString = "MLHIDE"
                GetTextAttribute("MlHideCommentString", mMlHideString)

            End If

        End If
    End Function

    ''' <summary>
    ''' Can be called more than once: the Nothing test and the state test skip work that is already
    ''' done, and clearing the field makes later calls do nothing.
    ''' </summary>
    Public Sub CloseDatabase()

        If Not mPdbConnection Is Nothing Then
            If mPdbConnection.State <> ObjectStateEnum.adStateClosed Then
                mPdbConnection.Close()
            End If
            mPdbConnection = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Uses the project Name, not UniqueName, so two projects with the same name print the same
    ''' even though Equals tells them apart.
    ''' </summary>
    Public Overrides Function ToString() As String
        ToString = mProj.Name
    End Function

    ''' <summary>
    ''' Equality is by UniqueName. An EnvDTE.Project argument is compared the same way as another
    ''' clsProject, so a list of wrappers can be searched with the bare project; Nothing or any
    ''' other type is unequal.
    ''' </summary>
    Public Overloads Overrides Function Equals(ByVal obj As Object) As Boolean
        If obj Is Nothing Then
            Equals = False
        ElseIf TypeOf obj Is clsProject Then
            Dim other As clsProject = CType(obj, clsProject)
            Equals = mProj.UniqueName = other.Project.UniqueName
        ElseIf TypeOf obj Is EnvDTE.Project Then
            Equals = mProj.UniqueName = obj.UniqueName
        Else
            Equals = False
        End If
    End Function

#Region "Database type stuff"

    ''' <summary>
    ''' Upsert on GeneralAttributes keyed by Name: an existing row is updated in place, otherwise a
    ''' row is added, and TextValue and NumValue are both overwritten every time. Single quotes in
    ''' Name are doubled for the SQL literal, so it's becomes it''s.
    ''' </summary>
    Public Sub SaveAttribute(ByVal Name As String, ByVal TextVal As String, ByVal NumVal As Integer)

        Dim rs As Recordset = New Recordset
        rs.Open("SELECT *  FROM GeneralAttributes WHERE Name = '" & Replace(Name, "'", "''") & "'", _
                mPdbConnection, _
                CursorTypeEnum.adOpenStatic, _
                LockTypeEnum.adLockOptimistic)


        ' When more than one row shares the Name, only the first row of the recordset is updated.
        If rs.RecordCount = 0 Then
            rs.AddNew()
            rs.Fields("Name").Value = Name
        End If

        rs.Fields("TextValue").Value = TextVal
        rs.Fields("NumValue").Value = NumVal
        rs.Update()
        rs.Close()
        rs = Nothing

    End Sub

    ''' <summary>
    ''' Returns False and leaves NumVal unchanged when no row matches. CheckDatabaseVersion relies
    ''' on this: it starts at 0, so a database without a DatabaseVersion row runs every conversion.
    ''' </summary>
    Public Function GetNumAttribute(ByVal Name As String, ByRef NumVal As Integer) As Boolean

        Dim rs As Recordset
        rs = mPdbConnection.Execute("SELECT *  FROM GeneralAttributes WHERE Name = '" & Replace(Name, "'", "''") & "'")
        If rs.EOF Then
            GetNumAttribute = False
        Else
            GetNumAttribute = True
            NumVal = CType(rs.Fields("NumValue").Value, Integer)
        End If
        rs = Nothing

    End Function

    ''' <summary>
    ''' Returns the stored TextValue and ignores NumValue; like the other getters, it leaves TextVal
    ''' as it was when the row is missing.
    ''' </summary>
    Public Function GetTextAttribute(ByVal Name As String, ByRef TextVal As String) As Boolean

        Dim rs As Recordset
        rs = mPdbConnection.Execute("SELECT *  FROM GeneralAttributes WHERE Name = '" & Replace(Name, "'", "''") & "'")
        If rs.EOF Then
            GetTextAttribute = False
        Else
            GetTextAttribute = True
            TextVal = CStr(rs.Fields("TextValue").Value)
        End If
        rs = Nothing

    End Function

    ''' <summary>
    ''' Stores the flag twice, as "True"/"False" in TextValue and 1/0 in NumValue; only NumValue is
    ''' read back, by GetBoolAttribute.
    ''' </summary>
    Public Sub SaveBoolAttribute(ByVal Name As String, ByVal BoolVal As Boolean)

        Dim rs As Recordset = New Recordset
        rs.Open("SELECT *  FROM GeneralAttributes WHERE Name = '" & Replace(Name, "'", "''") & "'", _
                mPdbConnection, _
                CursorTypeEnum.adOpenStatic, _
                LockTypeEnum.adLockOptimistic)


        If rs.RecordCount = 0 Then
            rs.AddNew()
            rs.Fields("Name").Value = Name
        End If

        rs.Fields("TextValue").Value = IIf(BoolVal, "True", "False")
        rs.Fields("NumValue").Value = IIf(BoolVal, 1, 0)
        rs.Update()
        rs.Close()
        rs = Nothing

    End Sub

    ''' <summary>
    ''' Any non-zero NumValue reads as True, so both 1 and -1 count as set; a missing row leaves
    ''' BoolVal unchanged and returns False.
    ''' </summary>
    Public Function GetBoolAttribute(ByVal Name As String, ByRef BoolVal As Boolean) As Boolean
        Dim rs As Recordset
        rs = mPdbConnection.Execute("SELECT *  FROM GeneralAttributes WHERE Name = '" & Replace(Name, "'", "''") & "'")
        If rs.EOF Then
            GetBoolAttribute = False
        Else
            GetBoolAttribute = True
            BoolVal = (rs.Fields("NumValue").Value <> 0)
        End If
        rs = Nothing
    End Function

    ''' <summary>
    ''' Needs an open database. Loads the scan flags, fills the language list from the database, and
    ''' sets up the original language, asking the user through frmOriginalLanguage when the stored
    ''' LCID is missing or not among the loaded languages.
    ''' </summary>
    Public Sub InitAttributes()

        Dim Exists As Boolean
        Dim OriginalLCID As Integer

        GetBoolAttribute("AlwaysRescanSource", mAlwaysRescanSource)
        GetBoolAttribute("AlwaysRescanControls", mAlwaysRescanControls)
        GetBoolAttribute("FlatPropertiesList", mFlatPropertiesList)
        ' Device projects ignore stored values: both options are forced on in memory only, and
        ' nothing is written back.
        If mSmartDeviceProject Then
            mAlternativeSupport = True
            mScanInitComp = True
        Else
            GetBoolAttribute("AlternativeSupport", mAlternativeSupport)
            GetBoolAttribute("ScanInitializeComponents", mScanInitComp)
        End If

        mLanguages.InitFromDatabase(mPdbConnection)

        ' The original language is kept as an LCID in NumValue; SaveAttribute below puts the
        ' display name in TextValue beside it.
        Exists = GetNumAttribute("OriginalLanguage", OriginalLCID)

        If Exists Then
            OriginalCulture = mLanguages.GetByLCID(OriginalLCID)
            ' An LCID that is stored but not found by GetByLCID is treated like a missing one, so
            ' the user is asked again.
            If OriginalCulture Is Nothing Then
                Exists = False
            End If
        End If

        If Not Exists Then
            Dim frm As New frmOriginalLanguage
            Dim qq As MyCultureInfo

            ' Any result other than OK leaves OriginalCulture Nothing and saves nothing, so
            ' OriginalLanguageID stays -1 and the dialog appears again on the next InitAttributes.
            Select Case frm.ShowLangDialog(qq)
                Case DialogResult.OK

                    ' The chosen language is added to the database's languages before its LCID is
                    ' saved as the original language.
                    mLanguages.AddToPdb(qq, mPdbConnection)
                    OriginalCulture = qq
                    With OriginalCulture.CultureInfo
                        SaveAttribute("OriginalLanguage", .DisplayName, .LCID)
                    End With

            End Select
        End If


    End Sub

#End Region '   Database type stuff
#Region "StringID handling"

    ''' <summary>
    ''' Allocates an id by inserting a GeneralIDs row and reading back the largest StringID, so the
    ''' id returned is the maximum at that moment. DontTranslate starts at 0, and SourceCodeString
    ''' takes Convert.ToInt32(ContainsEscape), which is 1 for True and 0 for False.
    ''' </summary>
    Public Function GetNewStringID(ByVal ContainsEscape As Boolean) As Integer
        Dim rs As Recordset

        rs = New Recordset
        mPdbConnection.Execute("INSERT INTO GeneralIds (DontTranslate,SourceCodeString) " & _
                               "    VALUES (0," & Convert.ToInt32(ContainsEscape) & ")")
        rs = mPdbConnection.Execute("Select Max(StringID) from generalids")
        GetNewStringID = CType(rs.Fields(0).Value, Integer)
        rs = Nothing

        ' Goes through the property, so GeneralAttributes is written only when Dirty changes from
        ' False to True.
        Dirty = True
    End Function

    ''' <summary>
    ''' Upsert on Properties keyed by Component and Name. ResourceName and Selected are set only on
    ''' a new row, so an existing row keeps its resource name and selection and only gets the new
    ''' StringID.
    ''' </summary>
    Public Sub StoreStringIdForProperty(ByVal CompName As String, _
                      ByVal PropName As String, _
                      ByVal ResourceName As String, _
                      ByVal StringID As Integer)

        Dim rs As Recordset = New Recordset
        rs.Open("SELECT *  FROM Properties WHERE Component = '" & Replace(CompName, "'", "''") & "'   AND Name = '" & Replace(PropName, "'", "''") & "'", _
                Pdb, _
                CursorTypeEnum.adOpenStatic, _
                LockTypeEnum.adLockOptimistic)


        If rs.RecordCount = 0 Then
            rs.AddNew()
            rs.Fields("Component").Value = CompName
            rs.Fields("Name").Value = PropName
            rs.Fields("ResourceName").Value = ResourceName
            rs.Fields("Selected").Value = True
        End If

        rs.Fields("StringID").Value = StringID
        rs.Update()
        rs.Close()
        rs = Nothing

    End Sub

    ''' <summary>
    ''' Creates a new StringID with the same SourceCodeString flag and copies every language text of
    ''' the given id to it, then returns the new id. For example, id 12 with texts in two languages
    ''' gives a new id with the same two text rows; an id with no texts gives a new id with none.
    ''' </summary>
    Public Function CloneStringId(ByVal StringID As Integer) As Integer

        Dim rs_Text_Dest As Recordset
        Dim rs_Text_Src As Recordset
        Dim ContainsEscape As Boolean

        ContainsEscape = IdContainsEscape(StringID)

        'Copy all existing text from the old stringid to the new StringId
        rs_Text_Src = Pdb.Execute("SELECT * FROM GeneralTexts WHERE StringId = " & StringID)
        CloneStringId = GetNewStringID(ContainsEscape)


        rs_Text_Dest = New Recordset
        ' WHERE 1=2 matches no rows, which opens an empty, updatable GeneralTexts recordset that
        ' serves only as a target for AddNew.
        rs_Text_Dest.Open("SELECT * FROM GeneralTexts WHERE 1=2", _
                         Pdb, _
                         CursorTypeEnum.adOpenStatic, _
                         LockTypeEnum.adLockOptimistic)

        Do While Not rs_Text_Src.EOF
            rs_Text_Dest.AddNew()
            rs_Text_Dest.Fields("StringID").Value = CloneStringId
            rs_Text_Dest.Fields("LanguageID").Value = rs_Text_Src.Fields("LanguageID").Value
            rs_Text_Dest.Fields("LanguageText").Value = rs_Text_Src.Fields("LanguageText").Value
            rs_Text_Dest.Update()
            rs_Text_Src.MoveNext()
        Loop

        rs_Text_Dest = Nothing
        rs_Text_Src = Nothing

    End Function

    ''' <summary>
    ''' Upsert keyed by StringID and LanguageId. When the row exists and holds the same text,
    ''' nothing is written and Dirty is left alone; otherwise the text is saved and the project is
    ''' marked dirty unless SetDirty is False.
    ''' </summary>
    Public Sub StoreText(ByVal StringID As Integer, _
                ByVal LangId As Integer, _
                ByVal Text As String, _
                Optional ByVal SetDirty As Boolean = True)


        Dim rs As Recordset = New Recordset
        Dim TextIsUnchanged As Boolean


        TextIsUnchanged = False

        rs.Open("SELECT *  FROM GeneralTexts WHERE StringID = " & StringID & "   AND LanguageId = " & LangId, _
                     Pdb, _
                     CursorTypeEnum.adOpenStatic, _
                     LockTypeEnum.adLockOptimistic)

        If rs.RecordCount = 0 Then
            'No StringID/LanguageID combination exists
            rs.AddNew()
            rs.Fields("StringID").Value = StringID
            rs.Fields("LanguageID").Value = LangId
        Else
            Dim OldText As String
            ' A Null LanguageText in an existing row makes this conversion throw instead of
            ' comparing.
            OldText = CType(rs.Fields("LanguageText").Value, String)
            If OldText = Text Then
                TextIsUnchanged = True
            End If

        End If

        If Not TextIsUnchanged Then
            rs.Fields("LanguageText").Value = Text
            rs.Update()
            If SetDirty Then Dirty = True
        End If
        rs.Close()
        rs = Nothing

    End Sub

    ''' <summary>
    ''' Deletes every GeneralTexts row for the pair. A pair with no rows is not an error, and Dirty
    ''' is still set in that case.
    ''' </summary>
    Public Sub DropText(ByVal StringID As Integer, _
    ByVal LangId As Integer, _
    Optional ByVal SetDirty As Boolean = True)

        Pdb.Execute("DELETE   FROM GeneralTexts WHERE StringID = " & StringID & "   AND LanguageId = " & LangId)
        If SetDirty Then Dirty = True

    End Sub

    ''' <summary>
    ''' Makes the project's stdafx.h include MLHeaderName. If the name already appears anywhere in
    ''' the file, nothing is inserted; otherwise an #include line is appended at the end. Without
    ''' stdafx.h the user is told to add the include by hand.
    ''' </summary>
    Public Function IncludeMlHeaderFile(ByVal MLHeaderName As String)

        Dim SdtAfxH_Pdti As EnvDTE.ProjectItem
        Dim tp, ep As EnvDTE.EditPoint

        SdtAfxH_Pdti = FindStdAfxH()

        If SdtAfxH_Pdti Is Nothing Then
            clsMessage.ShowMessage("The Multi-Language header file" & vbCrLf & _
                        MLHeaderName & vbCrLf & _
                        "has not been added to the project, because the Add-In" & vbCrLf & _
                        "could not find the file stdafx.h" & vbCrLf & vbCrLf & _
                        "You will have to add an include statement for this file.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Else
            ' The path is quoted so that a path containing spaces reaches File.OpenFile as one
            ' argument.
            oDte.ExecuteCommand("File.OpenFile """ & SdtAfxH_Pdti.FileNames(0) & """")

            ' The first code element only supplies an edit point; StartOfDocument and
            ' EndOfDocument then move it, so its starting position does not matter. A file with no
            ' code elements makes Item(1) fail.
            tp = SdtAfxH_Pdti.FileCodeModel.CodeElements.Item(1).StartPoint.CreateEditPoint()
            ep = tp.CreateEditPoint()

            ep.StartOfDocument()
            ' The search runs from the start of the document, so any occurrence of the name, even
            ' inside a comment, counts as already included.
            If Not ep.FindPattern(MLHeaderName) Then
                ep.EndOfDocument()
                ep.Insert(vbCrLf & "#include """ & MLHeaderName & """" & vbCrLf)
            End If

        End If

    End Function

    ''' <summary>
    ''' Reads back the SourceCodeString flag that GetNewStringID stored from ContainsEscape. An
    ''' unknown StringID leaves the recordset at EOF, and reading the field then raises an error.
    ''' </summary>
    Public Function IdContainsEscape(ByVal StringID As Integer) As Boolean
        Dim rs As Recordset = Pdb.Execute("SELECT SourceCodeString FROM GeneralIDs WHERE StringID = " & StringID)
        IdContainsEscape = CType(rs.Fields("SourceCodeString").Value, Boolean)
    End Function

#End Region ' StringID handling
#Region "ToolboxBitmaps"

    ''' <summary>
    ''' Hands the open connection to the cache; the ToolboxBitmapCache table exists only in
    ''' databases converted to version 9 or later.
    ''' </summary>
    Public Sub CreateToolboxBitmapCache()
        mBitmapCache = New clsToolboxBitmapCache(mPdbConnection)
    End Sub

#End Region ' ToolboxBitmaps
#Region "Verify database structure"

    ''' <summary>
    ''' Runs, in order, each conversion whose target is above the stored version. DbVersion is read
    ''' once, so the chain depends only on the starting value: a database at version 7 runs 7-to-8,
    ''' 8-to-9, 9-to-10 and 10-to-11, and one with no version row keeps 0 and runs all nine steps.
    ''' </summary>
    Public Sub CheckDatabaseVersion()
        Dim DbVersion As Integer = 0
        GetNumAttribute("DatabaseVersion", DbVersion)
        If (DbVersion < 3) Then
            ConvertDbFormat_2_to_3()
        End If
        If (DbVersion < 4) Then
            ConvertDbFormat_3_to_4()
        End If
        If (DbVersion < 5) Then
            ConvertDbFormat_4_to_5()
        End If
        If (DbVersion < 6) Then
            ConvertDbFormat_5_to_6()
        End If
        If (DbVersion < 7) Then
            ConvertDbFormat_6_to_7()
        End If
        If (DbVersion < 8) Then
            ConvertDbFormat_7_to_8()
        End If
        If (DbVersion < 9) Then
            ConvertDbFormat_8_to_9()
        End If
        If (DbVersion < 10) Then
            ConvertDbFormat_9_to_10()
        End If
        If (DbVersion < 11) Then
            ConvertDbFormat_10_to_11()
        End If
    End Sub


#End Region ' Verify database structure

#End Region ' Methods

#Region "private routines"
#Region "Database initialization"

    ''' <summary>
    ''' Walks the items of the project held by CurrentProject and takes the first single-file item
    ''' of the given kind whose path ends in _ml.mdb, compared in lower case. PdbName receives the
    ''' full path and is left untouched when nothing matches.
    ''' </summary>
    Private Function FindProjectDb(ByRef PdbName As String) As Boolean
        Dim fname As String
        Dim pi As EnvDTE.ProjectItem

        For Each pi In New clsProjectItemArray(CurrentProject.Project)
            If pi.Kind = "{6BB5F8EE-4483-11D3-8BCF-00C04F8EC28C}" AndAlso _
               pi.FileCount = 1 Then
                fname = pi.FileNames(0)
                If fname.ToLower.EndsWith("_ml.mdb") Then
                    PdbName = fname
                    Return True
                End If
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Same walk as FindProjectDb, but compares the item Name with Stdafx.h ignoring case, and
    ''' returns the first match or Nothing.
    ''' </summary>
    Private Function FindStdAfxH() As EnvDTE.ProjectItem

        Dim fname As String
        Dim pi As EnvDTE.ProjectItem

        For Each pi In New clsProjectItemArray(CurrentProject.Project)
            If pi.Kind = "{6BB5F8EE-4483-11D3-8BCF-00C04F8EC28C}" AndAlso _
               pi.FileCount = 1 Then
                fname = pi.Name
                If String.Compare(fname, "Stdafx.h", True) = 0 Then
                    FindStdAfxH = pi
                    Exit Function
                End If
            End If
        Next

        FindStdAfxH = Nothing

    End Function

    ''' <summary>
    ''' If GeneralTexts has no two-column unique key, merges duplicate rows per StringID and
    ''' LanguageID and then adds the unique key UniqueLanguageString on those two columns. A pair
    ''' that still has several distinct texts is reported to the user and left as it is, and in that
    ''' case the key is not added.
    ''' </summary>
    Private Sub CheckFor_UniqueLanguageString_Constraint()
        Dim PresentLangId As Integer
        Dim CorrectionSucceded As Boolean
        Dim UniqueConstraintExists As Boolean
        Dim cat As ADOX.Catalog
        Dim GeneralTexts As ADOX.Table
        Dim i As ADOX.Key
        Dim NewKey As ADOX.Key
        Dim PresentText As String
        Dim PresentStringid As Integer
        Dim rs As ADODB.Recordset
        Dim rs2 As ADODB.Recordset


        UniqueConstraintExists = False
        CorrectionSucceded = False
        cat = New ADOX.Catalog
        cat.ActiveConnection = mPdbConnection

        GeneralTexts = cat.Tables("GeneralTexts")

        ' Any unique key with exactly two columns counts as present, whichever columns it covers.
        For Each i In GeneralTexts.Keys
            If i.Columns.Count = 2 AndAlso _
           i.Type = ADOX.KeyTypeEnum.adKeyUnique Then

                UniqueConstraintExists = True

            End If

        Next i

        If (Not UniqueConstraintExists) Then
            ' After adding the Unique key, the database is always in AutoFix mode.
            '
            ' However if the database was imported from xml files, data integrity may still
            ' have been compromised by other users. Even if autofix was not in operation at the time
            ' of the corruption.
            '
            ' So when checking for UniqueKey, we nevertheless grind through the entire Texts table.

            rs = mPdbConnection.Execute("" & _
                                        "   SELECT StringID, " & _
                                        "                      LanguageID, " & _
                                        "                    Count(*) as CNT " & _
                                        "           FROM GeneralTexts " & _
                                        "          GROUP BY LanguageID, Stringid " & _
                                        "    HAVING COUNT(*) > 1 " & _
                                        "          ORDER BY COUNT(*) DESC        " & _
            "")

            ' Each row of rs is one StringID/LanguageID pair that has more than one text row, with
            ' the most duplicated pairs first.
            Do While (Not rs.EOF)

                PresentStringid = rs.Fields("StringID").Value
                PresentLangId = rs.Fields("LanguageID").Value
                'Examine the records with multiple texts for the same languageid
                rs2 = mPdbConnection.Execute("SELECT DISTINCT LanguageText " & _
                             "  FROM GeneralTexts " & _
                " WHERE StringID = " & PresentStringid & "   AND LanguageID = " & PresentLangId)
                ' With more than one distinct text, this pair's rows whose first 1024 characters
                ' match a text of the same StringID in another language are deleted, and the
                ' distinct texts are counted again. For example, if this language has both Open
                ' and Öffnen and another language already has Open, only Öffnen remains.
                If rs2.RecordCount > 1 Then
                    'Some dimwit entered the same text for the same string and language
                    'twice in succession - nothing to worry about.
                    'Remove all but one double records.

                    mPdbConnection.Execute( _
            "DELETE FROM GeneralTexts " & _
            " WHERE StringID = " & PresentStringid & "   AND LanguageID = " & PresentLangId & _
            "   AND Left(LanguageText,1024) in " & _
            "       ( SELECT Left(LanguageText,1024) " & _
            "           FROM GeneralTexts " & _
            "          WHERE StringID = " & PresentStringid & "            AND LanguageID <> " & PresentLangId & " )" & _
            "")

                    rs2 = mPdbConnection.Execute("SELECT DISTINCT LanguageText " & _
                         "  FROM GeneralTexts " & _
                    " WHERE StringID = " & PresentStringid & "   AND LanguageID = " & PresentLangId)

                End If

                ' If several distinct texts remain, the user is told, the rows stay, and the flag
                ' set here stops the key from being appended at the end. Otherwise a single
                ' distinct text is left, so every row for the pair is deleted and one row with
                ' that text is inserted.
                If rs2.RecordCount > 1 Then
                    'Multiple distinct texts for same string id and language id.
                    'Requires manual intervention.
                    clsMessage.ShowMessage(String.Format(ml_string(381, "Multiple distinct texts for StringID={0} and LanguageID={1}"), _
                                              PresentStringid, PresentLangId), _
                                              MessageBoxButtons.OK, _
                                              MessageBoxIcon.Exclamation)
                    CorrectionSucceded = True

                Else
                    'Regular error with two identical msgs for same stringid and language.
                    'Save the text
                    PresentText = CType(rs2.Fields("LanguageText").Value, String)

                    'Overwrite it with a "clever" value
                    mPdbConnection.Execute( _
                                            "DELETE FROM GeneralTexts " & _
                                            " WHERE StringID = " & PresentStringid & "   AND LanguageID = " & PresentLangId _
                                            )

                    'insert good value for present str and lang.
                    mPdbConnection.Execute( _
                                            "INSERT INTO GeneralTexts (StringID, LanguageID, LanguageText)     " & _
                                            "VALUES (" & PresentStringid & ", " & PresentLangId & ", '" & Replace(PresentText, "'", "''") & "' )" _
                                            )
                End If

                rs.MoveNext()

            Loop

            ' Skipped when any pair was left unresolved; the key is then still missing, so the
            ' whole check runs again at the next open.
            If Not CorrectionSucceded Then

                NewKey = New ADOX.Key
                With NewKey

                    .Name = "UniqueLanguageString"
                    .Type = ADOX.KeyTypeEnum.adKeyUnique
                    .Columns.Append("StringID")
                    .Columns.Append("LanguageID")

                End With

                GeneralTexts.Keys.Append(NewKey)

            End If
        End If
    End Sub

#End Region ' Database initialization
#Region "Project Database Conversions"

    ''' <summary>
    ''' Creates the SourceScanResults table with an autoincrement primary key, a nullable StringID
    ''' foreign key to GeneralIDs, and position and text columns, then stamps version 3. There is no
    ''' existence check, so this step expects the table not to exist yet.
    ''' </summary>
    Private Sub ConvertDbFormat_2_to_3()

        Dim cat As ADOX.Catalog
        Dim Tbl As ADOX.Table
        Dim Col As ADOX.Column

        cat = New ADOX.Catalog
        cat.ActiveConnection = mPdbConnection

        Tbl = New ADOX.Table
        Tbl.Name = "SourceScanResults"

        Col = New ADOX.Column
        With Col
            .Name = "SourceScanID"
            .Type = ADOX.DataTypeEnum.adInteger
            ' ParentCatalog is set before Properties is used, because provider properties such as
            ' Jet OLEDB:Allow Zero Length are only available on a column bound to a catalog.
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("AutoIncrement").Value = True
            .Properties("Description").Value = "Primary key for this table (for convenience - not really necessary)"
        End With
        Tbl.Columns.Append(Col)
        Tbl.Keys.Append("PK_SourceScanID", ADOX.KeyTypeEnum.adKeyPrimary, "SourceScanID")

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "ModuleName"
            .Type = ADOX.DataTypeEnum.adVarWChar
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Jet OLEDB:Allow Zero Length").Value = False
            .Properties("Description").Value = "Name of source code module"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "LineNumber"
            .Type = ADOX.DataTypeEnum.adInteger
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Description").Value = "Line number in file"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "ColumnNumber"
            .Type = ADOX.DataTypeEnum.adInteger
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Description").Value = "Column number"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "StringID"
            .Type = ADOX.DataTypeEnum.adInteger
            .ParentCatalog = cat
            .Properties("Nullable").Value = True
            .Properties("Description").Value = "StringID associated with the text, if any"
        End With
        Tbl.Columns.Append(Col)
        ' StringID is nullable, so a scan result row can exist without a string id while still
        ' being tied to GeneralIDs when it has one.
        Tbl.Keys.Append("FK_EditHistory_GeneralIDs", ADOX.KeyTypeEnum.adKeyForeign, "StringID", "GeneralIDs", "StringID")

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "OriginalText"
            .Type = ADOX.DataTypeEnum.adLongVarWChar
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Jet OLEDB:Allow Zero Length").Value = True
            .Properties("Description").Value = "Original text string"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "IsHidden"
            .Type = ADOX.DataTypeEnum.adBoolean
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Description").Value = "String is on a line marked as hidden (with MLHIDE)"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "IndexOnLine"
            .Type = ADOX.DataTypeEnum.adInteger
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Description").Value = "Index of text string on line (assuming there may be multiple text strings on the same line)"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "StartOfStatement"
            .Type = ADOX.DataTypeEnum.adInteger
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Description").Value = "Line number of first line of multiline statement (Visual Basic)"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "EndOfStatement"
            .Type = ADOX.DataTypeEnum.adInteger
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Description").Value = "Line number of last line of multiline statement (Visual Basic)"
        End With
        Tbl.Columns.Append(Col)

        ' Nothing is created in the database until the table is appended to the catalog; the
        ' columns and keys above only build it in memory.
        cat.Tables.Append(Tbl)
        Tbl = Nothing
        cat = Nothing

        ' The version is stored as both text and number; CheckDatabaseVersion reads only the
        ' number.
        SaveAttribute("DatabaseVersion", "3", 3)

    End Sub

    'Convert database format to database format number 4 or greater
    Private Sub ConvertDbFormat_3_to_4()

        ' Adds the Selected column to Properties only when it is missing, which is detected by the
        ' column lookup throwing. Every existing row is then set to True, matching what
        ' StoreStringIdForProperty sets for new rows.
        Dim cat As ADOX.Catalog
        Dim Tbl As ADOX.Table
        Dim Col As ADOX.Column

        cat = New ADOX.Catalog
        cat.ActiveConnection = mPdbConnection

        Tbl = cat.Tables("Properties")

        Try
            Col = Tbl.Columns("Selected")
        Catch
            Col = Nothing
        End Try

        If Col Is Nothing Then
            'Add Selected column to the properties table.

            Col = New ADOX.Column
            With Col
                .Name = "Selected"
                .Type = ADOX.DataTypeEnum.adBoolean
                .ParentCatalog = cat
                .Properties("Default").Value = "Yes"
                .Properties("Nullable").Value = False
                .Properties("Description").Value = "True if the property is to be translated."
            End With
            Tbl.Columns.Append(Col)

            mPdbConnection.Execute("UPDATE Properties SET Selected = True")

        End If

        Col = Nothing
        Tbl = Nothing
        cat = Nothing


        ' Stamped even when the column already existed, so a database that already had it still
        ' moves to version 4.
        SaveAttribute("DatabaseVersion", "4", 4)

    End Sub

    'Convert database format to database format number 5 or greater
    Private Sub ConvertDbFormat_4_to_5()

        ' Adds IsVerbatim and ContainsEscape to SourceScanResults, each only when missing, and
        ' sets every existing row to False for each column that is added.
        Dim cat As ADOX.Catalog
        Dim Tbl As ADOX.Table
        Dim Col As ADOX.Column

        cat = New ADOX.Catalog
        cat.ActiveConnection = mPdbConnection

        Tbl = cat.Tables("SourceScanResults")
        Try
            Col = Tbl.Columns("IsVerbatim")
        Catch
            Col = Nothing
        End Try

        'Add IsVerbatim column to the sourcecodeResults table.
        'This means that there are some verbatim strings in the table,
        'and that they are marked as such.
        If Col Is Nothing Then
            Col = New ADOX.Column
            With Col
                .Name = "IsVerbatim"
                .Type = ADOX.DataTypeEnum.adBoolean
                .ParentCatalog = cat
                .Properties("Default").Value = "No"
                .Properties("Nullable").Value = False
                .Properties("Description").Value = "True for verbatim strings."
            End With
            Tbl.Columns.Append(Col)

            mPdbConnection.Execute("UPDATE SourceScanResults SET IsVerbatim = False")
        End If

        ' Col is reused: the lookup either returns the existing column or the Catch resets it to
        ' Nothing for the test below.
        Try
            Col = Tbl.Columns("ContainsEscape")
        Catch
            Col = Nothing
        End Try

        'Add ContainsEscape column to the sourcecodeResults table.
        'This means that there are some source strings with escape sequences in the table,
        'and that they are marked as such.
        If Col Is Nothing Then
            Col = New ADOX.Column
            With Col
                .Name = "ContainsEscape"
                .Type = ADOX.DataTypeEnum.adBoolean
                .ParentCatalog = cat
                .Properties("Default").Value = "No"
                .Properties("Nullable").Value = False
                .Properties("Description").Value = "True for strings containing escape sequences."
            End With
            Tbl.Columns.Append(Col)

            mPdbConnection.Execute("UPDATE SourceScanResults SET ContainsEscape = False")
        End If

        Col = Nothing
        Tbl = Nothing
        cat = Nothing


        SaveAttribute("DatabaseVersion", "5", 5)

    End Sub

    'Convert database format to database format number 6 or greater
    Private Sub ConvertDbFormat_5_to_6()

        ' Recomputes GeneralIDs.SourceCodeString from the stored texts: every id is cleared to 0,
        ' and then, unless the project is of the one kind excluded below, each id whose text holds
        ' an escape sequence and which no property or verbatim scan result uses is set to 1.
        Dim rs As Recordset

        'SourceScanresult records are not necessarilly organized clean-room.
        'so we just reset and re-initialize the SourceCodeString field in generalids
        mPdbConnection.Execute("UPDATE GeneralIDs SET SourceCodeString = 0")

        'Then, for all non-VB projects, we go to and examine all GeneralTexts records ordered by
        'stringid. Any string containing one or more escape sequences where the Stringid doesn't
        'occur in Properties, or in a VERBATIM statement, is  labeled as
        'A Sourcecodestring
        If Not Me.mProj.Kind = "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}" Then
            Dim rs2 As Recordset
            Dim stringid, oldstringid As Integer
            Dim t As String

            rs2 = mPdbConnection.Execute("SELECT * FROM GeneralTexts ORDER BY StringID")
            ' oldstringid is set only after a text with an escape has been handled, so later rows
            ' of that id are skipped; a text without escapes leaves it at -1, so the next text of
            ' the same id is checked as well. For ordered rows (7,'a'), (7,'b\n'), both rows are
            ' checked, and the second one can mark id 7.
            oldstringid = -1

            Do While Not rs2.EOF

                stringid = CType(rs2.Fields("StringID").Value, Integer)
                'Skip all but one of muIti-language strings
                If stringid <> oldstringid Then
                    'See if this string contains escape sequences.
                    oldstringid = -1
                    t = CType(rs2.Fields("LanguageText").Value, String)
                    If ContainsEscapeCharacter(t) Then


                        ' Only handle strings bearing the stringid not used elsewhere in the project.
                        ' Properties
                        rs = mPdbConnection.Execute("SELECT Count(*) AS Cnt FROM Properties WHERE StringID = " & stringid)
                        ' If any property or verbatim scan result uses the id, it stays at 0.
                        If rs.Fields("Cnt").Value = 0 Then
                            ' Messageboxes etc.
                            rs = mPdbConnection.Execute("SELECT Count(*) AS Cnt FROM SourceScanResults WHERE IsVerbatim AND StringID = " & stringid)
                            If rs.Fields("Cnt").Value = 0 Then
                                mPdbConnection.Execute("UPDATE GeneralIDs   " & _
                                               " SET SourceCodeString = 1 WHERE StringID = " & stringid)
                            End If
                        End If
                        oldstringid = stringid
                    End If
                End If
                rs2.MoveNext()
            Loop
        End If

        SaveAttribute("DatabaseVersion", "6", 6)

    End Sub

    'Convert database format to database format number 7 or greater
    Private Sub ConvertDbFormat_6_to_7()

        ' Adds a nullable 255-character ResourceName column to Properties when it is missing.
        ' Existing rows get Null, and StoreStringIdForProperty fills the column only when it
        ' creates a row.
        Dim cat As ADOX.Catalog
        Dim Tbl As ADOX.Table
        Dim Col As ADOX.Column

        cat = New ADOX.Catalog
        cat.ActiveConnection = mPdbConnection

        Tbl = cat.Tables("Properties")


        'Add ResourceName column to the properties table.
        Try
            Col = Tbl.Columns("ResourceName")
        Catch
            Col = Nothing
        End Try

        If Col Is Nothing Then
            Col = New ADOX.Column
            With Col
                .Name = "ResourceName"
                .Type = ADOX.DataTypeEnum.adVarWChar
                .DefinedSize = 255
                .ParentCatalog = cat
                .Properties("Nullable").Value = True
                .Properties("Jet OLEDB:Allow Zero Length").Value = True
                .Properties("Description").Value = "Name of resource string"
            End With
            Tbl.Columns.Append(Col)

        End If

        Col = Nothing
        Tbl = Nothing
        cat = Nothing

        SaveAttribute("DatabaseVersion", "7", 7)

    End Sub

    'Convert database format to database format number 8 or greater
    Private Sub ConvertDbFormat_7_to_8()

        ' Adds the Hidden flag to Properties when it is missing and clears it on every existing
        ' row.
        Dim cat As ADOX.Catalog
        Dim Tbl As ADOX.Table
        Dim Col As ADOX.Column

        cat = New ADOX.Catalog
        cat.ActiveConnection = mPdbConnection

        Tbl = cat.Tables("Properties")

        Try
            Col = Tbl.Columns("Hidden")
        Catch
            Col = Nothing
        End Try

        If Col Is Nothing Then
            Col = New ADOX.Column
            With Col
                .Name = "Hidden"
                .Type = ADOX.DataTypeEnum.adBoolean
                .ParentCatalog = cat
                .Properties("Default").Value = "No"
                .Properties("Nullable").Value = False
                .Properties("Description").Value = "True if the property is hidden."
            End With
            Tbl.Columns.Append(Col)

            ' 0 is the Jet value for False, so this clears the flag just as False would.
            mPdbConnection.Execute("UPDATE Properties SET Hidden = 0")
        End If

        Col = Nothing
        Tbl = Nothing
        cat = Nothing


        SaveAttribute("DatabaseVersion", "8", 8)

    End Sub

    'Convert database format to database format number 9 or greater
    Private Sub ConvertDbFormat_8_to_9()

        ' Creates the ControlsScanResults and ToolboxBitmapCache tables, each with its primary
        ' key, then stamps version 9; neither table is checked for existence first.
        Dim cat As ADOX.Catalog
        Dim Tbl As ADOX.Table
        Dim Col As ADOX.Column

        cat = New ADOX.Catalog
        cat.ActiveConnection = mPdbConnection

        Tbl = New ADOX.Table
        Tbl.Name = "ControlsScanResults"

        Col = New ADOX.Column
        With Col
            .Name = "ControlsScanID"
            .Type = ADOX.DataTypeEnum.adInteger
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("AutoIncrement").Value = True
            .Properties("Description").Value = "Primary key for this table (for convenience - not really necessary)"
        End With
        Tbl.Columns.Append(Col)
        Tbl.Keys.Append("PK_ControlsScanID", ADOX.KeyTypeEnum.adKeyPrimary, "ControlsScanID")

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "Component"
            .Type = ADOX.DataTypeEnum.adVarWChar
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Jet OLEDB:Allow Zero Length").Value = False
            .Properties("Description").Value = "Name of the component (Form, UserControl, UserDocument)"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "FullName"
            .Type = ADOX.DataTypeEnum.adVarWChar
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Jet OLEDB:Allow Zero Length").Value = True
            .Properties("Description").Value = "Full name of the property"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "ShortName"
            .Type = ADOX.DataTypeEnum.adVarWChar
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Jet OLEDB:Allow Zero Length").Value = True
            .Properties("Description").Value = "Short name of the property"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "ClassName"
            .Type = ADOX.DataTypeEnum.adVarWChar
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Jet OLEDB:Allow Zero Length").Value = True
            .Properties("Description").Value = "Class name of control"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "ProgID"
            .Type = ADOX.DataTypeEnum.adVarWChar
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Jet OLEDB:Allow Zero Length").Value = True
            .Properties("Description").Value = "ProgID of control"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "OriginalText"
            .Type = ADOX.DataTypeEnum.adLongVarWChar
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Jet OLEDB:Allow Zero Length").Value = True
            .Properties("Description").Value = "Original text string"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "SortKey"
            .Type = ADOX.DataTypeEnum.adVarWChar
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Jet OLEDB:Allow Zero Length").Value = True
            .Properties("Description").Value = "Sorting key for siblings"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "NodeType"
            .Type = ADOX.DataTypeEnum.adInteger
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Description").Value = "Node type in tree structure"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "Expanded"
            .Type = ADOX.DataTypeEnum.adBoolean
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Description").Value = "Node is expanded"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "ItemLevel"
            .Type = ADOX.DataTypeEnum.adInteger
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Description").Value = "Depth in tree stucture"
        End With
        Tbl.Columns.Append(Col)

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "ArrayIndexOrCount"
            .Type = ADOX.DataTypeEnum.adInteger
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Description").Value = "Size of or index in string array"
        End With
        Tbl.Columns.Append(Col)

        ' The first table is committed here, before Tbl is reused to build the second one.
        cat.Tables.Append(Tbl)

        '-----------------------------------------------
        'Create ToolboxBitmapCache
        Tbl = New ADOX.Table
        Tbl.Name = "ToolboxBitmapCache"

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "ProgID"
            .Type = ADOX.DataTypeEnum.adVarWChar
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Jet OLEDB:Allow Zero Length").Value = False
            .Properties("Description").Value = "ProgID of control"
        End With
        Tbl.Columns.Append(Col)
        ' ProgID is the primary key, so the cache holds at most one bitmap per ProgID, and an
        ' empty ProgID is not allowed.
        Tbl.Keys.Append("PK_ProgID", ADOX.KeyTypeEnum.adKeyPrimary, "ProgID")

        '-------------------------------------
        Col = New ADOX.Column
        With Col
            .Name = "ToolboxBitmap"
            .Type = ADOX.DataTypeEnum.adLongVarBinary
            .ParentCatalog = cat
            .Properties("Nullable").Value = False
            .Properties("Description").Value = "Toolbox bitmap for control"
        End With
        Tbl.Columns.Append(Col)

        cat.Tables.Append(Tbl)

        Tbl = Nothing
        cat = Nothing


        SaveAttribute("DatabaseVersion", "9", 9)

    End Sub

    'Convert database format to database format number 10 or greater
    Private Sub ConvertDbFormat_9_to_10()
        ' We need to support long property names
        '
        Dim cat As ADOX.Catalog
        Dim Tbl As ADOX.Table
        Dim Col As ADOX.Column

        ' Widens Properties.Name and Properties.ResourceName to 255 characters when they are
        ' shorter. Each column is copied into a temporary column, dropped, recreated at 255
        ' characters, refilled from the copy, and then the temporary column is dropped.
        cat = New ADOX.Catalog
        cat.ActiveConnection = mPdbConnection

        Tbl = cat.Tables("Properties")
        Col = Tbl.Columns("Name")
        ' The Name index must be removed before its column can be deleted. The index may not
        ' exist, hence the empty Catch, and it is rebuilt as a non-unique index once the new
        ' column is filled.
        If Col.DefinedSize < 255 Then
            'Short name
            Dim Ind As ADOX.Index
            Col = New ADOX.Column
            With Col
                .Name = "TempName"
                .Type = ADOX.DataTypeEnum.adVarWChar
                .DefinedSize = 255
                .ParentCatalog = cat
                .Properties("Nullable").Value = True
                .Properties("Jet OLEDB:Allow Zero Length").Value = True
                .Properties("Description").Value = "Name of the property"
            End With
            Tbl.Columns.Append(Col)
            ' The temporary column is nullable and allows zero-length text, so every row copies,
            ' including rows whose Name is Null or empty.
            mPdbConnection.Execute("UPDATE Properties SET TempName = Name")
            Try
                Tbl.Indexes.Delete("Name")
            Catch
            End Try
            Tbl.Columns.Delete("Name")

            Col = New ADOX.Column
            With Col
                .Name = "Name"
                .Type = ADOX.DataTypeEnum.adVarWChar
                .DefinedSize = 255
                .ParentCatalog = cat
                .Properties("Nullable").Value = True
                .Properties("Jet OLEDB:Allow Zero Length").Value = True
                .Properties("Description").Value = "Name of the property"
            End With
            Tbl.Columns.Append(Col)
            mPdbConnection.Execute("UPDATE Properties SET Name = TempName")
            Tbl.Columns.Delete("TempName")

            Ind = New ADOX.Index
            With Ind
                .Name = "Name"
                .Unique = False
                .PrimaryKey = False
                .Columns.Append("Name")
            End With

            Tbl.Indexes.Append(Ind)
        End If

        Col = Tbl.Columns("ResourceName")
        ' Handled like Name, but there is no index to drop or rebuild; this lookup expects the
        ' 6-to-7 step to have added ResourceName already.
        If Col.DefinedSize < 255 Then
            'Short name
            Col = New ADOX.Column
            With Col
                .Name = "TempResourceName"
                .Type = ADOX.DataTypeEnum.adVarWChar
                .DefinedSize = 255
                .ParentCatalog = cat
                .Properties("Nullable").Value = True
                .Properties("Jet OLEDB:Allow Zero Length").Value = True
                .Properties("Description").Value = "Name of the property"
            End With
            Tbl.Columns.Append(Col)
            mPdbConnection.Execute("UPDATE Properties SET TempResourceName = ResourceName")
            Tbl.Columns.Delete("ResourceName")

            Col = New ADOX.Column
            With Col
                .Name = "ResourceName"
                .Type = ADOX.DataTypeEnum.adVarWChar
                .DefinedSize = 255
                .ParentCatalog = cat
                .Properties("Nullable").Value = True
                .Properties("Jet OLEDB:Allow Zero Length").Value = True
                .Properties("Description").Value = "Name of the property"
            End With
            Tbl.Columns.Append(Col)
            mPdbConnection.Execute("UPDATE Properties SET ResourceName = TempResourceName")
            Tbl.Columns.Delete("TempResourceName")
        End If


        SaveAttribute("DatabaseVersion", "10", 10)

    End Sub

    ''' <summary>
    ''' Adds a nullable memo column CompilerName to ControlsScanResults when it is missing, then
    ''' stamps version 11; existing rows keep Null.
    ''' </summary>
    Private Sub ConvertDbFormat_10_to_11()

        Dim cat As ADOX.Catalog
        Dim Tbl As ADOX.Table
        Dim Col As ADOX.Column

        cat = New ADOX.Catalog
        cat.ActiveConnection = mPdbConnection

        Tbl = cat.Tables("ControlsScanResults")

        Try
            Col = Tbl.Columns("CompilerName")
        Catch
            Col = Nothing
        End Try

        If Col Is Nothing Then
            Col = New ADOX.Column
            With Col
                .Name = "CompilerName"
                .Type = ADOX.DataTypeEnum.adLongVarWChar
                .ParentCatalog = cat
                .Properties("Nullable").Value = True
                .Properties("Jet OLEDB:Allow Zero Length").Value = True
                .Properties("Description").Value = "Name used in ml_UpdateControls"
            End With
            Tbl.Columns.Append(Col)

        End If

        Col = Nothing
        Tbl = Nothing
        cat = Nothing

        SaveAttribute("DatabaseVersion", "11", 11)
    End Sub
#End Region ' Project Database Conversions
#End Region ' private routines
End Class '---------------------------------------------------------------------

#End Region ' clsProject Class - represents a visual basic project in the ide

'---------------------------------------------------------------------
