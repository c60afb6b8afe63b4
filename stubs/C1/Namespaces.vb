' Stands in for the ComponentOne namespaces C1.Win, C1.Util.Win and C1.Win.C1Report, which the
' program only imports: each holds one public type so that the Imports lines find them.
Namespace C1.Win
    Public NotInheritable Class ImportedOnly
    End Class
End Namespace

Namespace C1.Util.Win
    Public NotInheritable Class ImportedOnly
    End Class
End Namespace

Namespace C1.Win.C1Report
    Public NotInheritable Class ImportedOnly
    End Class
End Namespace
