''' <summary>
''' A form class that declares no fields, handlers or methods in this class body.
''' </summary>
Public Class FrmSBXPC_Test

End Class
