' Turns bitmaps into OLE IPictureDisp objects. A picture from an embedded resource or an in-memory
' Image is first saved as a temporary BMP file, then loaded back through OleLoadPictureFile. If
' that DLL cannot be found, loading falls back to OLECvt.ToOLEPic. A separate helper builds a
' 24-bit copy of an image in which one sampled colour is replaced.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Reflection

Public Class TransparentPicture

#Region "API Call"

  Private Declare Function LoadBitmap Lib "user32.dll" Alias "LoadBitmapA" _
  (ByVal hInstance As Integer, ByVal iBitmapIndex As Integer) As Integer

  ''' <summary>
  ''' Declare Unicode marshals strings as Unicode, and the Object parameter passes the path as a
  ''' VARIANT. The loaded picture comes back through the ByRef IDispatch argument.
  ''' </summary>
  Private Declare Unicode Sub OleLoadPictureFile Lib "oleaut32.dll" _
  (ByVal VarFileName As Object, <MarshalAs(UnmanagedType.IDispatch)> _
   ByRef lpIPictureDisp As Object)

  Private Declare Function OleCreatePictureIndirect Lib _
    "olepro32.dll" (ByRef pPictDesc As PICTDESC, ByRef riid As _
    stdole.GUID, ByVal fOwn As Integer, <MarshalAs(UnmanagedType.IDispatch)> _
   ByRef ppvObj As Object) As Integer

#End Region

#Region "OleCreatePictureIndirect Param"
  Private Structure PICTDESC
      Friend SizeOfStruct As Integer
      Friend PicType As Integer
      Friend Hbitmap As IntPtr
      Friend Hpal As IntPtr
      Friend Padding As Integer

      Friend Sub New(ByVal hBmp As IntPtr)
          ' The size field is taken from the marshaled layout of this structure itself, which the
          ' OLE call checks.
          SizeOfStruct = Marshal.SizeOf(Me.[GetType]())
          PicType = 1
          Hbitmap = hBmp
          Hpal = IntPtr.Zero
          Padding = 0
      End Sub

  End Structure
#End Region

#Region "Methode"

  Public Shared Function GetTransparentIPictureDispFromEmbeddedResource( _
  ByVal sResourceFullName As String) As stdole.IPictureDisp

      Dim AssemblyInstance As [Assembly] = Nothing
      Dim resourceStream As Stream = Nothing
      Dim objImage As Image = Nothing
      Dim objIPictureDisp As stdole.IPictureDisp = Nothing

      AssemblyInstance = [Assembly].GetExecutingAssembly()

      Try
          ' GetManifestResourceStream returns Nothing for an unknown name. The empty Catch also
          ' leaves the stream as Nothing, so every failure here ends in the ApplicationException
          ' below.
          resourceStream = AssemblyInstance.GetManifestResourceStream(sResourceFullName)
      Catch
          'PRQA disable L14
      End Try
      'PRQA enable L14

      If Not resourceStream Is Nothing Then
          objImage = Image.FromStream(resourceStream)
      Else
          Throw New ApplicationException("Failed to load embedded resource " + sResourceFullName + _
           ". Ensure you have changed in the Properties window the Build Action for the bitmap file from" + _
           " Content to Embedded Resource.")
      End If

      Try
          objIPictureDisp = GetTransparentIPictureDispFromImage(objImage)
      Finally
          objImage.Dispose()
          resourceStream.Dispose()
      End Try

      Return objIPictureDisp
  End Function

  Public Shared Function GetTransparentIPictureDispFromFile( _
      ByVal sFileName As String) As stdole.IPictureDisp

      Dim loadResult As Object = Nothing

      Dim objPicture As stdole.IPictureDisp = Nothing

      Try
          ' The argument is a plain path string, so the load reads whatever is on disk at that
          ' path.
          OleLoadPictureFile(sFileName, loadResult)
      Catch ex As DllNotFoundException
          ' Mono has no oleaut32: the stand-in picture of stubs/SftTreeControl takes its place, as in OLECvt.
          loadResult = OLECvt.ToOLEPic(Image.FromStream(New MemoryStream(File.ReadAllBytes(sFileName))))
      End Try
      objPicture = CType(loadResult, stdole.IPictureDisp)

      Return objPicture
  End Function

  Public Shared Function GetTransparentIPictureDispFromImage(ByVal objImage As Image) As stdole.IPictureDisp

      Dim tempFileName As String = String.Empty
      Dim objIPictureDisp As stdole.IPictureDisp = Nothing

      If Not objImage Is Nothing Then

          ' The temporary file makes an in-memory Image loadable through the file-based OLE call.
          ' A Nothing image skips all of this and returns Nothing.
          tempFileName = Path.GetTempFileName()
          objImage.Save(tempFileName, Imaging.ImageFormat.Bmp)

          objIPictureDisp = TransparentPicture.GetTransparentIPictureDispFromFile(tempFileName)

          ' The temporary file is deleted only after the picture has been loaded from it.
          File.Delete(tempFileName)
      End If

      Return objIPictureDisp
  End Function

  Private Shared Function RemapImageTransparentColorToGreenColor( _
  ByVal objInputImage As Image, _
  ByVal iTransparentPixelXCoord As Integer, _
  ByVal iTransparentPixelYCoord As Integer) As Image

      Dim objGraphic As Graphics = Nothing
      Dim objColorMap As Imaging.ColorMap = Nothing
      Dim objColorMapArray(0) As Imaging.ColorMap
      Dim objReplacementColor As Color
      Dim objImageAttributes As Imaging.ImageAttributes = Nothing
      Dim objBitmapInputImage As Bitmap = Nothing
      Dim objBitmapOutputImage As Bitmap = Nothing
      Dim objTransparentColor As Color
      Dim iImageWidth As Integer = 0
      Dim iImageHeight As Integer = 0

      ' The copy is a Bitmap so GetPixel can sample it. The colour at the given coordinates
      ' becomes the colour to replace, so a corner pixel such as (0,0) is a typical choice.
      objBitmapInputImage = New Bitmap(objInputImage)
      objTransparentColor = objBitmapInputImage.GetPixel(iTransparentPixelXCoord, _
                                                         iTransparentPixelYCoord)

      objReplacementColor = Color.FromArgb(255, 0, 254, 0)

      iImageWidth = objInputImage.Width
      iImageHeight = objInputImage.Height

      objBitmapOutputImage = New Bitmap(iImageWidth, iImageHeight, _
      Imaging.PixelFormat.Format24bppRgb)

      objGraphic = Graphics.FromImage(objBitmapOutputImage)

      objColorMap = New Imaging.ColorMap
      objColorMap.OldColor = objTransparentColor
      objColorMap.NewColor = objReplacementColor

      objColorMapArray(0) = objColorMap

      objImageAttributes = New Imaging.ImageAttributes
      ' The table has one entry, so only pixels exactly equal to the sampled colour are drawn as
      ' the opaque green set above. All other colours are copied unchanged.
      objImageAttributes.SetRemapTable(objColorMapArray, Imaging.ColorAdjustType.Bitmap)

      With objGraphic
          Dim destinationRectangle As New Rectangle(0, 0, iImageWidth, iImageHeight)

          .DrawImage(objInputImage, destinationRectangle, 0, 0, iImageWidth, _
          iImageHeight, GraphicsUnit.Pixel, objImageAttributes)

          ' The Graphics is disposed once drawing ends. The caller owns the returned bitmap and
          ' must dispose it.
          .Dispose()
      End With

      objBitmapInputImage.Dispose()
      Return objBitmapOutputImage
  End Function

#End Region

End Class
