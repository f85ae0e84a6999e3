' Stands in for the Flash player's COM class (Interop.ShockwaveFlashObjects.dll), so that
' CreateObject("ShockwaveFlash.ShockwaveFlash.6") finds a class by its ProgId.
Namespace ShockwaveFlashObjects

    <System.Runtime.InteropServices.ProgId("ShockwaveFlash.ShockwaveFlash.6")>
    Public Class ShockwaveFlash
    End Class

End Namespace
