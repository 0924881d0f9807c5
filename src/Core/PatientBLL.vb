Namespace Cylaza.Sysatro.CAS.Core
    Public Class PatientBLL
        ' A patient number as MKLEAD stores it: trimmed, upper case.
        Public Function PatientNumberConvert(ByVal patientNumber As String) As String
            Return patientNumber.Trim().ToUpperInvariant()
        End Function
    End Class
End Namespace
