Imports Xunit

Public Class LeadSearchTests
    ''' <summary>
    ''' Leads fall on this day or the next, to match the 10/03/2026 typed in the date searches.
    ''' </summary>
    Private Shared ReadOnly Day As New Date(2026, 3, 10)

    <Fact>
    Public Sub OpeningThePageAsksForSignInFirst()
        Dim user As New Browser()
        user.Open("SM/LeadSearch.aspx")
        ' Url is the request behind the final response, after redirects, so this is where the
        ' browser ended up.
        Assert.Equal("/Login.aspx", user.Url.AbsolutePath)
        ' SignedIn posts HoCode to Login, which stores it and redirects to Lead Search.
        user = Browser.SignedIn(NewHospital())
        Assert.Equal("/SM/LeadSearch.aspx", user.Url.AbsolutePath)
        Assert.Contains("id=""btnPatientSearch""", user.Page)
    End Sub

    <Fact>
    Public Sub SearchByPartOfTheNameInAnyCaseFindsOnlyThisHospitalsLeads()
        Dim hospital = NewHospital()
        AddLead(hospital, "N1", Day, "P", "P1", Nothing, "Anna Varghese")
        AddLead(NewHospital(), "N2", Day, "P", "P1", Nothing, "Anna Varghese")
        Dim user = Browser.SignedIn(hospital)
        ' VARGH is upper case and only part of the name, so matching must ignore case and accept a
        ' substring.
        user.Search(name:="VARGH")
        Assert.Contains(">N1<", user.Grid())
        Assert.DoesNotContain(">N2<", user.Grid())
        ' The MRS code that AddLead stores is expected to render as Mrs. before the name.
        Assert.Contains(">Mrs. Anna Varghese<", user.Grid())
    End Sub

    <Fact>
    Public Sub PatientIdFiltersByTheEnquirySource()
        Dim hospital = NewHospital()
        AddLead(hospital, "S1", Day, "P", "PX1", Nothing, "Self Lead")
        ' O1 refers to PX1, so the enquiry source decides whether the ID is matched as the patient
        ' or as the referred patient.
        AddLead(hospital, "O1", Day, "O", "PX2", "PX1", "Referred Lead")
        Dim user = Browser.SignedIn(hospital)
        user.Search(patientId:=" px1 ", enquiryFrom:="P")
        ' The padded lower-case ID comes back trimmed and upper case.
        Assert.Equal("PX1", user.Box("txtPatientID"))
        Assert.Contains(">S1<", user.Grid())
        Assert.DoesNotContain(">O1<", user.Grid())
        user.Search(patientId:="px1", enquiryFrom:="O")
        Assert.Contains(">O1<", user.Grid())
        Assert.DoesNotContain(">S1<", user.Grid())
    End Sub

    <Fact>
    Public Sub LeadDateMatchesThatWholeDayOnly()
        Dim hospital = NewHospital()
        AddLead(hospital, "D1", Day, "P", "P1", Nothing, "Day Lead")
        AddLead(hospital, "D2", Day.AddDays(1), "P", "P1", Nothing, "Next Day Lead")
        Dim user = Browser.SignedIn(hospital)
        user.Search(leadDate:="10/03/2026")
        Assert.Contains(">D1<", user.Grid())
        Assert.Contains(">10/03/2026<", user.Grid())
        ' D2 is on the next day, so a whole-day match must leave it out.
        Assert.DoesNotContain(">D2<", user.Grid())
    End Sub

    <Fact>
    Public Sub BadDateAndNoMatchAreReported()
        Dim user = Browser.SignedIn(NewHospital())
        ' 31 February fails exact parsing.
        user.Search(leadDate:="31/02/2026")
        Assert.Contains("ShowError('Warning','Enter valid Lead date ')", user.Page)
        user.Search(name:="nobody")
        Assert.Contains("ShowError('Warning','Could not find such Lead')", user.Page)
    End Sub

    <Fact>
    Public Sub EmptySearchIsRefused()
        Dim hospital = NewHospital()
        AddLead(hospital, "E1", Day, "P", "P1", Nothing, "Any Lead")
        Dim user = Browser.SignedIn(hospital)
        user.Search()
        Assert.Contains("ShowError('Warning','Please enter at least one criteria')", user.Page)
        Assert.DoesNotContain(">E1<", user.Page)
    End Sub

    <Fact>
    Public Sub PagesHoldHidHeightRowsAndANewSearchOpensOnTheFirst()
        Dim hospital = NewHospital()
        For Each leadNo In {"L1", "L2", "L3"}
            AddLead(hospital, leadNo, Day, "P", "P1", Nothing, "Paged Lead")
        Next
        Dim user = Browser.SignedIn(hospital)
        ' With hidHeight 2, page one holds L1 and L2 and page two holds L3.
        user.Search(name:="paged", height:="2")
        Assert.Contains(">L2<", user.Grid())
        Assert.DoesNotContain(">L3<", user.Grid())
        ' A grid postback names grdPatients as target and Page$2 as argument; the name is resent
        ' to keep the search.
        user.PostBack(New Dictionary(Of String, String) From {{"__EVENTTARGET", "grdPatients"}, {"__EVENTARGUMENT", "Page$2"}, {"hidHeight", "2"}}, name:="paged")
        Assert.Contains(">L3<", user.Grid())
        Assert.DoesNotContain(">L1<", user.Grid())
        ' A new search, even with other criteria, must open on page one.
        user.Search(leadDate:="10/03/2026", height:="2")
        Assert.Contains(">L1<", user.Grid())
        Assert.DoesNotContain(">L3<", user.Grid())
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheBoxesAndTheGrid()
        Dim hospital = NewHospital()
        AddLead(hospital, "C1", Day, "P", "PC1", Nothing, "Cleared Lead")
        Dim user = Browser.SignedIn(hospital)
        user.Search(patientId:="pc1", name:="cleared", leadDate:="10/03/2026", enquiryFrom:="P")
        Assert.Contains(">C1<", user.Grid())
        ' The boxes are resent filled, so boxes that come back empty show that the clear action
        ' emptied them.
        user.PostBack(New Dictionary(Of String, String) From {{"__EVENTTARGET", "btnClear"}}, "PC1", "cleared", "10/03/2026", "P")
        Assert.DoesNotContain(">C1<", user.Page)
        Assert.Equal("", user.Box("txtPatientID") & user.Box("txtPatientName") & user.Box("txtLeaddate"))
    End Sub

    <Fact>
    Public Sub ScriptsAndStylesheetOfThePageHeadAreServed()
        Dim user = Browser.SignedIn(NewHospital())
        Dim head = user.Page.Substring(0, user.Page.IndexOf("</head>"))
        ' Only ../-relative src and href values in head are counted; each is fetched from the site
        ' root.
        Dim assets = System.Text.RegularExpressions.Regex.Matches(head, "(?:src|href)=""\.\./([^""]+)""")
        Assert.Equal(4, assets.Count)
        For Each asset As System.Text.RegularExpressions.Match In assets
            user.Open(asset.Groups(1).Value)
            Assert.Equal(Net.HttpStatusCode.OK, user.Status)
        Next
    End Sub
End Class
