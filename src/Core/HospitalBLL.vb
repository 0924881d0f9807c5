Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>
    ''' Each HOSPITAL row becomes one HospitalDto, so an empty table gives an empty list.
    ''' </summary>
    Public Class HospitalBLL
        ' The hospital settings rows; the HOSPITAL table holds one.
        Public Function Retrieve(ByVal criteria As Cylaza.Sysatro.CAS.Domain.Criteria) As List(Of Cylaza.Sysatro.CAS.Domain.HospitalDto)
            ' The criteria argument is not read.
            Dim hospitals As New List(Of Cylaza.Sysatro.CAS.Domain.HospitalDto)
            For Each row As DataRow In Fill("select HON_DECIMAL from HOSPITAL").Rows
                ' CInt throws on a null HON_DECIMAL.
                hospitals.Add(New Cylaza.Sysatro.CAS.Domain.HospitalDto With {.HospitalDecimal = CInt(row("HON_DECIMAL"))})
            Next
            Return hospitals
        End Function
    End Class
End Namespace
