' Stands in for the CRCustom80 component (client customisations); the project only imports its namespace.
Namespace CRCustom80
    Friend Module CRCustom
    End Module
End Namespace
