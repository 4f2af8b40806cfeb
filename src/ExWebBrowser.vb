Imports System.Drawing.Drawing2D

Class ExWebBrowser
    Inherits System.Windows.Forms.WebBrowser

    ''' <summary>
    ''' Values follow the OLE DVASPECT constants; only DVASPECT_CONTENT is used here.
    ''' </summary>
    Public Enum DVASPECT
        DVASPECT_CONTENT = 1
        DVASPECT_THUMBNAIL = 2
        DVASPECT_ICON = 4
        DVASPECT_DOCPRINT = 8
        DVASPECT_OPAQUE = &H10
        DVASPECT_TRANSPARENT = &H20
    End Enum

    ''' <summary>
    ''' Index values for GetDeviceCaps; only LOGPIXELSX and LOGPIXELSY are read here.
    ''' </summary>
    Public Enum DEVICECAPS As Int32
        DRIVERVERSION = 0        '   Device driver version 
        TECHNOLOGY = 2        '   Device classification 
        HORZSIZE = 4        '   Horizontal size in millimeters 
        VERTSIZE = 6        '   Vertical size in millimeters 
        HORZRES = 8        '   Horizontal width in pixels 
        VERTRES = 10        '   Vertical height in pixels 
        BITSPIXEL = 12        '   Number of bits per pixel 
        PLANES = 14        '   Number of planes 
        NUMBRUSHES = 16        '   Number of brushes the device has 
        NUMPENS = 18        '   Number of pens the device has 
        NUMMARKERS = 20        '   Number of markers the device has 
        NUMFONTS = 22        '   Number of fonts the device has 
        NUMCOLORS = 24        '   Number of colors the device supports 
        PDEVICESIZE = 26        '   Size required for device descriptor 
        CURVECAPS = 28        '   Curve capabilities 
        LINECAPS = 30        '   Line capabilities 
        POLYGONALCAPS = 32        '   Polygonal capabilities 
        TEXTCAPS = 34        '   Text capabilities 
        CLIPCAPS = 36        '   Clipping capabilities 
        RASTERCAPS = 38        '   Bitblt capabilities 
        ASPECTX = 40        '   Length of the X leg 
        ASPECTY = 42        '   Length of the Y leg 
        ASPECTXY = 44        '   Length of the hypotenuse 
        LOGPIXELSX = 88        '   Logical pixels/inch in X 
        LOGPIXELSY = 90        '   Logical pixels/inch in Y 
        SIZEPALETTE = 104        '   Number of entries in physical palette 
        NUMRESERVED = 106        '   Number of reserved entries in palette 
        COLORRES = 108        '   Actual color resolution 

        ' Printing related DeviceCaps. These replace the appropriate Escapes 

        PHYSICALWIDTH = 110        '   Physical Width in device units 
        PHYSICALHEIGHT = 111        '   Physical Height in device units 
        PHYSICALOFFSETX = 112        '   Physical Printable Area x margin 
        PHYSICALOFFSETY = 113        '   Physical Printable Area y margin 
        SCALINGFACTORX = 114        '   Scaling factor x 
        SCALINGFACTORY = 115        '   Scaling factor y 

        ' Display driver specific 

        VREFRESH = 116        '   Current vertical refresh rate of the display device (for displays only) in Hz 
        DESKTOPVERTRES = 117        '   Vertical height of entire desktop in pixels 
        DESKTOPHORZRES = 118        '   Horizontal width of entire desktop in pixels 
        BLTALIGNMENT = 119        '   Preferred blt alignment 
        SHADEBLENDCAPS = 120
        COLORMGMTCAPS = 121
    End Enum

    ''' <summary>
    ''' lprcBounds goes out as X, Y, Width, Height where a RECT is left, top, right, bottom; they
    ''' agree only because every call starts at 0,0.
    ''' </summary>
    Public Declare Function OleDraw Lib "ole32.dll" (ByVal pUnk As IntPtr, ByVal dwAspect As DVASPECT, ByVal hdcDraw As IntPtr, ByRef lprcBounds As Rectangle) As Int32
    Public Declare Function GetDeviceCaps Lib "gdi32.dll" (ByVal hdc As IntPtr, ByVal caps As DEVICECAPS) As Integer
    ''' <summary>
    ''' Renders the control's current page at its own Width and Height, then scales that image to
    ''' fill the given bitmap.
    ''' </summary>
    Public Overloads Sub DrawToBitmap(ByVal Bitmap As Bitmap)
        Dim bmp As Bitmap = Nothing
        Dim g As Graphics = Nothing
        Dim hdcDraw As IntPtr
        Dim pIUnknown As IntPtr
        Try
            bmp = New Bitmap(Me.Width, Me.Height)
            ' This adds a COM reference, so the Finally block must release it.
            pIUnknown = Runtime.InteropServices.Marshal.GetIUnknownForObject(Me.ActiveXInstance)
            g = Graphics.FromImage(bmp)
            ' While the HDC is held the Graphics cannot draw, so the Finally releases it before
            ' disposing g.
            hdcDraw = g.GetHdc
            OleDraw(pIUnknown, DVASPECT.DVASPECT_CONTENT, hdcDraw, New Rectangle(0, 0, bmp.Width, bmp.Height))
        Finally
            If Not (hdcDraw.Equals(IntPtr.Zero)) Then
                g.ReleaseHdc(hdcDraw)
            End If
            If Not (g Is Nothing) Then g.Dispose()
            If Not (pIUnknown.Equals(IntPtr.Zero)) Then
                'IUnknownを開放
                System.Runtime.InteropServices.Marshal.Release(pIUnknown)
            End If
        End Try
        Dim gm As Graphics = Nothing
        Try
            ' Stretches to the target size without keeping the aspect ratio, so a 1024x768 control
            ' drawn into 200x200 comes out distorted.
            gm = Graphics.FromImage(Bitmap)
            gm.SmoothingMode = SmoothingMode.HighQuality
            gm.PixelOffsetMode = PixelOffsetMode.HighQuality
            gm.InterpolationMode = InterpolationMode.HighQualityBicubic
            gm.DrawImage(bmp, 0, 0, Bitmap.Width, Bitmap.Height)

        Finally
            If Not (gm Is Nothing) Then gm.Dispose()
            If Not (bmp Is Nothing) Then bmp.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Draws the whole scrolled document: the extent is widened to the body's scroll size, drawn
    ''' into a bitmap of the target size, then restored.
    ''' </summary>
    Public Overloads Sub DrawToBitmapF(ByVal Bitmap As Bitmap, ByVal sd As ExWebBrowser)
        Dim bmp As Bitmap = Nothing
        Dim g As Graphics = Nothing
        Dim hdcDraw As IntPtr
        Dim pIUnknown As IntPtr
        Try
            bmp = New Bitmap(Bitmap.Width, Bitmap.Height)
            pIUnknown = Runtime.InteropServices.Marshal.GetIUnknownForObject(Me.ActiveXInstance)
            g = Graphics.FromImage(bmp)
            hdcDraw = g.GetHdc
            Dim cPos As New Point(0, 0)
            Dim dRect As New Rectangle(cPos, sd.Document.Body.ScrollRectangle.Size)
            Dim oo As IOleObject = sd.Document.DomDocument
            Dim l As New Size()
            ' The current extent is saved so it can be put back after drawing.
            oo.GetExtent(DVASPECT.DVASPECT_CONTENT, l)
            ' SetExtent takes HIMETRIC units, while the scroll size is in pixels.
            Dim s As Size = convertPixelToHIMETRIC(dRect.Size, hdcDraw)
            oo.SetExtent(DVASPECT.DVASPECT_CONTENT, s)
            OleDraw(pIUnknown, DVASPECT.DVASPECT_CONTENT, hdcDraw, New Rectangle(0, 0, bmp.Width, bmp.Height))
            oo.SetExtent(DVASPECT.DVASPECT_CONTENT, l)
        Catch ex As Exception

        Finally
            If Not (hdcDraw.Equals(IntPtr.Zero)) Then
                g.ReleaseHdc(hdcDraw)
            End If
            If Not (g Is Nothing) Then g.Dispose()
            If Not (pIUnknown.Equals(IntPtr.Zero)) Then
                'IUnknownを開放
                System.Runtime.InteropServices.Marshal.Release(pIUnknown)
            End If
        End Try
        Dim gm As Graphics = Nothing
        Try
            gm = Graphics.FromImage(Bitmap)
            gm.SmoothingMode = SmoothingMode.HighQuality
            gm.PixelOffsetMode = PixelOffsetMode.HighQuality
            gm.InterpolationMode = InterpolationMode.HighQualityBicubic
            gm.DrawImage(bmp, 0, 0, Bitmap.Width, Bitmap.Height)
        Finally
            If Not (gm Is Nothing) Then gm.Dispose()
            If Not (bmp Is Nothing) Then bmp.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' HIMETRIC is 0.01 mm, 2540 per inch; Int plus 0.5 rounds half up, so 1000 px at 96 DPI gives
    ''' 26458.
    ''' </summary>
    Private Function convertPixelToHIMETRIC(ByVal size As Size, ByVal hdc As IntPtr) As Size

        Dim ss As New Size
        ss.Width = CInt(Int(size.Width * 2540.0 / GetDeviceCaps(hdc, DEVICECAPS.LOGPIXELSX) + 0.5))
        ss.Height = CInt(Int(size.Height * 2540.0 / GetDeviceCaps(hdc, DEVICECAPS.LOGPIXELSY) + 0.5))
        Return ss
    End Function
End Class
