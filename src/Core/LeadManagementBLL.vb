Namespace Cylaza.Sysatro.CAS.Core
    Public Class LeadManagementBLL
        ' The leads that match the criteria, a where clause over MKLEAD, in the grid's columns.
        Public Function LeadeSearch(ByVal criteria As String) As DataTable
            ' The criteria text goes between where and order by unchanged, so it must be a whole
            ' condition. Left joins keep leads that lack a salutation or user, with nulls in those
            ' columns. to_char renders LDD_DATE as text such as 10/03/2026, and any LDC_ENQFROM
            ' other than P shows as Others. Quoted aliases keep their case, so ldc_no stays lower
            ' case.
            Return Fill("select MKLEAD.LDC_SLNO as ""LDC_SLNO"", to_char(MKLEAD.LDD_DATE, 'dd/MM/yyyy') as ""LDD_DATE"", MKLEAD.LDC_NO as ""ldc_no""," &
                " case MKLEAD.LDC_ENQFROM when 'P' then 'Self' else 'Others' end as ""LeadFor"", MKLEAD.LDC_PTNO as ""PTNO""," &
                " MKLEAD.ENC_REFPTNO as ""REFPTNO"", SALUTATION.SAC_ALIAS as ""SAC_ALIAS"", MKLEAD.LDC_PTNAME as ""LDC_PTNAME""," &
                " MKLEAD.LDC_TITLE as ""LDC_TITLE"", MKLEAD.LDC_DESC as ""LDC_DESC"", USERS.USC_NAME as ""USERNAME""" &
                " from MKLEAD left join SALUTATION on SALUTATION.SAC_CODE = MKLEAD.LDC_SACODE" &
                " left join USERS on USERS.USC_CODE = MKLEAD.LDC_USER" &
                " where " & criteria & " order by MKLEAD.LDD_DATE, MKLEAD.LDC_SLNO")
        End Function
    End Class
End Namespace
