Imports System.Runtime.InteropServices

''' <summary>
''' The OLE interface of an embedded document. ExWebBrowser.DrawToBitmapF reads and sets the
''' extent of the page through it; the slots before those two are declared only to keep the order.
''' </summary>
<ComImport(), Guid("00000112-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
Public Interface IOleObject
    Sub SetClientSite(ByVal pClientSite As Object)
    Sub GetClientSite(ByRef ppClientSite As Object)
    Sub SetHostNames(<MarshalAs(UnmanagedType.LPWStr)> ByVal szContainerApp As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal szContainerObj As String)
    Sub Close(ByVal dwSaveOption As Integer)
    Sub SetMoniker(ByVal dwWhichMoniker As Integer, ByVal pmk As Object)
    Sub GetMoniker(ByVal dwAssign As Integer, ByVal dwWhichMoniker As Integer, ByRef ppmk As Object)
    Sub InitFromData(ByVal pDataObject As Object, ByVal fCreation As Boolean, ByVal dwReserved As Integer)
    Sub GetClipboardData(ByVal dwReserved As Integer, ByRef ppDataObject As Object)
    Sub DoVerb(ByVal iVerb As Integer, ByVal lpmsg As IntPtr, ByVal pActiveSite As Object, ByVal lindex As Integer, ByVal hwndParent As IntPtr, ByVal lprcPosRect As IntPtr)
    Sub EnumVerbs(ByRef ppEnumOleVerb As Object)
    Sub Update()
    <PreserveSig()> Function IsUpToDate() As Integer
    Sub GetUserClassID(ByRef pClsid As Guid)
    Sub GetUserType(ByVal dwFormOfType As Integer, <MarshalAs(UnmanagedType.LPWStr)> ByRef pszUserType As String)
    Sub SetExtent(ByVal dwDrawAspect As Integer, ByRef psizel As Size)
    Sub GetExtent(ByVal dwDrawAspect As Integer, ByRef psizel As Size)
End Interface
