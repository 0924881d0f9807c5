Namespace Cylaza.Sysatro.CAS.Domain
    Public Class HospitalDto
        ' How many decimals the hospital's amounts use.
        Public Property HospitalDecimal As Integer
    End Class
End Namespace
