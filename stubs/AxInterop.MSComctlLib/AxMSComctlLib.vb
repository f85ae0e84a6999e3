' Stands in for AxInterop.MSComctlLib.dll, the Common Controls ActiveX wrapper. Nothing calls
' into it; the start-up check only looks for the file by name, so it is empty.
Namespace AxMSComctlLib
End Namespace
