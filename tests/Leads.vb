' Puts test leads into the site's database, each test under a hospital code of its own.
Public Module Leads
    ''' <summary>
    ''' T plus nine hex digits of a new GUID keeps each test's leads apart.
    ''' </summary>
    Public Function NewHospital() As String
        Return "T" & Guid.NewGuid().ToString("N").Substring(0, 9)
    End Function

    Public Sub AddLead(ByVal hospital As String, ByVal leadNo As String, ByVal leadDate As Date, ByVal enquiryFrom As String,
                       ByVal patientId As String, ByVal referredId As String, ByVal name As String)
        ' This connects straight to the local database, not through the site's LeadSearch
        ' connection string. Every lead gets salutation MRS, user ADMIN and the same title and
        ' description.
        Using connection As New Npgsql.NpgsqlConnection("Host=127.0.0.1;Database=leadsearch;Username=leadsearch;Password=leadsearch"),
              command As New Npgsql.NpgsqlCommand("insert into MKLEAD (LDC_MHCODE, LDC_NO, LDD_DATE, LDC_ENQFROM, LDC_PTNO, ENC_REFPTNO, LDC_SACODE, LDC_PTNAME, LDC_TITLE, LDC_DESC, LDC_USER)" &
                  " values (@hospital, @leadNo, @leadDate, @enquiryFrom, @patientId, @referredId, 'MRS', @name, 'Follow-up', 'Knee review', 'ADMIN')", connection)
            command.Parameters.AddWithValue("hospital", hospital)
            command.Parameters.AddWithValue("leadNo", leadNo)
            ' Sent as a date type, so no time part is stored.
            command.Parameters.AddWithValue("leadDate", NpgsqlTypes.NpgsqlDbType.Date, leadDate)
            command.Parameters.AddWithValue("enquiryFrom", enquiryFrom)
            ' Nothing becomes DBNull and is stored as null; CObj gives If one type to pick from.
            command.Parameters.AddWithValue("patientId", If(CObj(patientId), DBNull.Value))
            command.Parameters.AddWithValue("referredId", If(CObj(referredId), DBNull.Value))
            command.Parameters.AddWithValue("name", name)
            connection.Open()
            command.ExecuteNonQuery()
        End Using
    End Sub
End Module
