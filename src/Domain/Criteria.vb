Namespace Cylaza.Sysatro.CAS.Domain
    ' The filter that a Retrieve call takes; the hospital settings have one row, so it holds none.
    Public Class Criteria
    End Class
End Namespace
