' Stand-in for the SBXPC ActiveX control (interop namespace AxSBXPCLib). The program only names the
' type (AutoDownload.SynTimeDevice's parameter); the device calls go through SBXPCDLL.
Namespace Global.AxSBXPCLib

    Public Class AxSBXPC
    End Class

End Namespace
