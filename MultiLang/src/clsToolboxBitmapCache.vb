''' <summary>
''' Provides small toolbox pictures as OLE pictures for component types, cached in memory by type
''' name and stored in a ToolboxBitmapCache table. The constructor loads every stored row into the
''' hashtable. On a miss, the lookup draws either the type's ToolboxBitmap image or a .bmp resource
''' named after the type into one shared 17 by 16 bitmap. It converts that bitmap and saves it both
''' in memory and in the table. Any failure during a lookup returns Nothing.
''' </summary>
Public Class clsToolboxBitmapCache
    Private Bmp1716 As Bitmap
    Private Grap As Graphics
    Private Cache As Hashtable
    Private mPdb As ADODB.Connection

    Public Sub New(ByVal pdb As ADODB.Connection)
        mPdb = pdb
        ' The bitmap is one pixel wider than a 16 by 16 icon. Images are drawn at x = 1, so a 16
        ' pixel image covers columns 1 to 16 and column 0 stays white.
        Bmp1716 = New Bitmap(17, 16)
        Grap = Graphics.FromImage(Bmp1716)
        Cache = New Hashtable
        Dim rs As ADODB.Recordset = mPdb.Execute( _
                "SELECT * FROM ToolboxBitmapCache")
        Dim ProgID As String
        Do While Not rs.EOF
            ProgID = rs.Fields("ProgID").Value
            ' ActualSize gives the stored length, and exactly that many bytes are read and
            ' written, so the stream holds the whole stored image.
            Dim Size As Integer = rs.Fields("ToolboxBitmap").ActualSize()
            Dim bmpStream As New IO.MemoryStream
            Dim bmp As Byte()
            bmp = rs.Fields("ToolboxBitmap").GetChunk(Size)
            bmpStream.Write(bmp, 0, Size)
            bmpStream.Position = 0
            Dim Bmp1616 As Bitmap = New Bitmap(bmpStream)
            Dim IPic As stdole.StdPicture = OLECvt.ToOLEPic(Bmp1616)
            Bmp1616.Dispose()
            bmpStream.Dispose()
            ' Hashtable.Add throws on a repeated key, so two rows with one ProgID would stop
            ' construction.
            Cache.Add(ProgID, IPic)
            rs.MoveNext()
        Loop
        rs.Close()

    End Sub

    Public Function ToolboxPicture(ByVal Comp As ComponentModel.Component) As stdole.StdPicture
        Dim ct As Type = Comp.GetType()
        Return ToolboxPictureFromType(ct)
    End Function

    Public Function ToolboxPictureFromProgID(ByVal ProgID As String) As stdole.StdPicture
        ' If the name does not resolve, Type.GetType gives Nothing and ToolboxPictureFromType
        ' returns Nothing through its Catch.
        Dim Type As Type = type.GetType(progid)
        Return ToolboxPictureFromType(Type)
    End Function

    Public Function ToolboxPictureFromCache(ByVal ProgID As String) As stdole.StdPicture
        If Cache.ContainsKey(ProgID) Then
            Return Cache(ProgID)
        Else
            Return Nothing
        End If
    End Function

    Public Function ToolboxPictureFromType(ByVal CompType As Type) As stdole.StdPicture
        Try
            Dim Bmp16 As Bitmap
            ' The type's full name is the key for both the hashtable and the table, and
            ' ToolboxPictureFromCache looks it up directly.
            Dim ProgID As String = CompType.FullName
            If Cache.ContainsKey(ProgID) Then
                Return Cache(ProgID)
            Else
                Dim Attr As Attribute = _
                    Attribute.GetCustomAttribute( _
                    CompType, GetType(ToolboxBitmapAttribute))
                Dim TBA As ToolboxBitmapAttribute = Attr
                If Not TBA Is Nothing Then
                    Grap.Clear(Color.White)
                    Grap.DrawImage(TBA.GetImage(CompType), 1, 0)
                    Bmp16 = Bmp1716
                Else
                    Dim gotit As Boolean = False
                    Try
                        Dim A As System.Reflection.Assembly = _
                            System.Reflection.Assembly.GetAssembly(CompType)
                        Using Str As IO.Stream = _
                            A.GetManifestResourceStream(ProgID & ".bmp")
                            If Not Str Is Nothing Then
                                Using Bmp As New Bitmap(Str)
                                    If Not Bmp Is Nothing Then
                                        gotit = True
                                        ' The bottom-left pixel at (0, 15) is taken as the
                                        ' background color and made transparent before drawing.
                                        Dim Col As Color = Bmp.GetPixel(0, 15)
                                        Bmp.MakeTransparent(Col)
                                        Grap.Clear(Color.White)
                                        Grap.DrawImage(Bmp, 1, 0)
                                        Bmp16 = Bmp1716
                                    End If
                                End Using
                            End If
                        End Using
                    Catch
                        gotit = False
                    End Try
                    If Not gotit Then Bmp16 = Nothing
                End If
                If Bmp16 Is Nothing Then
                    Return Nothing
                End If
                Dim IPic As stdole.StdPicture = OLECvt.ToOLEPic(Bmp16)
                Cache.Add(ProgID, IPic)

                Dim bmpStream As New IO.MemoryStream
                Bmp16.Save(bmpStream, Imaging.ImageFormat.Bmp)
                Dim rs As New ADODB.Recordset
                ' The drawn image is saved as BMP; an existing row for the key is updated, and a
                ' new row is added only when none matches.
                rs.Open("SELECT * FROM ToolboxBitmapCache " & _
                    "WHERE ProgID='" & Replace(ProgID, "'", "''") & "'", mPdb, _
                    ADODB.CursorTypeEnum.adOpenStatic, _
                    ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF Then
                    rs.AddNew()
                    rs.Fields("ProgID").Value = ProgID
                End If
                rs.Fields("ToolboxBitmap").AppendChunk(bmpStream.ToArray)
                rs.Update()
                rs.Close()
                rs = Nothing
                Return IPic
            End If
        Catch
            Return Nothing
        End Try
    End Function
End Class
