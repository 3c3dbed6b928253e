' Stands for iTextSharp.text.Color of the iTextSharp 4 PDF library. The iTextSharp.LGPLv2.Core
' package serves the rest of that API but names its colour class BaseColor; this class gives the
' older name, and being a BaseColor it goes wherever the package takes one (Font, PdfPCell).
' Color.BLACK and ToArgb are the package's own BaseColor members.
Namespace Global.iTextSharp.text

    Public Class Color
        Inherits BaseColor

        Public Sub New(ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer)
            MyBase.New(red, green, blue)
        End Sub

        Public Sub New(ByVal color As System.Drawing.Color)
            MyBase.New(color)
        End Sub

    End Class

End Namespace
