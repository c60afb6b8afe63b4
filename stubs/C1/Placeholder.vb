Namespace C1.Win
    Public Class Placeholder
    End Class
End Namespace
