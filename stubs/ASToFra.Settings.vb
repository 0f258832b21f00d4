' Stand-in for the ASToFra viewer component (served by no registry): settings classes that the
' main window creates and never calls.
Namespace ASToFra.FSUtils
    Public Class FSSetting
    End Class
End Namespace

Namespace ASToFra.TextureObject
    Public Class TextureSettings
    End Class
End Namespace
