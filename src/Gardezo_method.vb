''' <summary>
''' Opened only by the tree case "C10", which has no node in the menu tree. The form has no content.
''' </summary>
Public Class Gardezo_method

End Class
