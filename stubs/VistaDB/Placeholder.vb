Namespace VistaDB
    Public Class Placeholder
    End Class
End Namespace
