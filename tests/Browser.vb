Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

' Drives the site that ./site started as a browser does: it keeps the cookies and posts the
' page's hidden fields back with the boxes.
Public Class Browser
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri("http://127.0.0.1:8080/")}
    Public Property Page As String
    Public Property Url As Uri
    Public Property Status As HttpStatusCode

    Public Shared Function SignedIn(ByVal hospital As String) As Browser
        Dim browser As New Browser()
        browser.Post("Login.aspx", New Dictionary(Of String, String) From {{"HoCode", hospital}})
        Return browser
    End Function

    Public Sub Open(ByVal path As String)
        Keep(client.GetAsync(path).Result)
    End Sub

    Public Sub Post(ByVal path As String, ByVal fields As Dictionary(Of String, String))
        Keep(client.PostAsync(path, New FormUrlEncodedContent(fields)).Result)
    End Sub

    Private Sub Keep(ByVal response As HttpResponseMessage)
        Url = response.RequestMessage.RequestUri
        Status = response.StatusCode
        Page = response.Content.ReadAsStringAsync().Result
    End Sub

    ' Posts the lead search form back: its hidden fields, then the boxes and the given fields.
    Public Sub PostBack(ByVal fields As Dictionary(Of String, String), Optional ByVal patientId As String = "", Optional ByVal name As String = "",
                        Optional ByVal leadDate As String = "", Optional ByVal enquiryFrom As String = "0")
        Dim form As New Dictionary(Of String, String) From {{"txtPatientID", patientId}, {"txtPatientName", name}, {"txtLeaddate", leadDate}, {"cmbEnqFr", enquiryFrom}}
        For Each tag As Match In Regex.Matches(Page, "<input[^>]*type=""hidden""[^>]*>")
            form(Attribute(tag.Value, "name")) = Attribute(tag.Value, "value")
        Next
        For Each field In fields
            form(field.Key) = field.Value
        Next
        Post("SM/LeadSearch.aspx", form)
    End Sub

    Public Sub Search(Optional ByVal patientId As String = "", Optional ByVal name As String = "", Optional ByVal leadDate As String = "",
                      Optional ByVal enquiryFrom As String = "0", Optional ByVal height As String = "")
        PostBack(New Dictionary(Of String, String) From {{"btnPatientSearch", "Search[Alt+R]"}, {"hidHeight", height}}, patientId, name, leadDate, enquiryFrom)
    End Sub

    ' The value of the input whose id is given.
    Public Function Box(ByVal id As String) As String
        Return Attribute(Regex.Match(Page, "<input[^>]*id=""" & id & """[^>]*>").Value, "value")
    End Function

    ' The results grid as the page renders it, or "" where it shows none.
    Public Function Grid() As String
        Return Regex.Match(Page, "<table[^>]*id=""grdPatients""[\s\S]*?</table>").Value
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(tag, "\b" & name & "=""([^""]*)""").Groups(1).Value)
    End Function
End Class
