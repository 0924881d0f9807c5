Namespace Cylaza.Sysatro.CAS.Core
    Public Class GenFunction
        ' A request whose session holds no hospital code goes to the sign-in page.
        Public Sub CheckSession()
            Dim context = System.Web.HttpContext.Current
            If context.Session("HoCode") Is Nothing Then
                context.Response.Redirect("~/Login.aspx")
            End If
        End Sub

        ' Parses text in exactly the given format; False for a bad date.
        Public Function ConvertToDate(ByVal text As String, ByRef result As DateTime, ByVal format As String) As Boolean
            Return DateTime.TryParseExact(text, format, System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, result)
        End Function
    End Class
End Namespace
