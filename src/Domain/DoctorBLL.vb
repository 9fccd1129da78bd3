Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' Builds the doctor list query by appending the caller's clause strings verbatim to fixed SQL
    ''' text, then reads the result through FillTable.
    ''' </summary>
    Public Class DoctorBLL

        ''' <summary>
        ''' Doctors with their department and speciality; the where-string uses A for doctors and B for departments
        ''' </summary>
        Public Function GetDatatable(ByVal whereString As String, ByVal orderBy As String, ByVal groupBy As String, ByVal having As String) As DataTable
            ' The LEFT JOINs keep doctors that have no department or speciality, with nulls in
            ' those columns; DPC_DESC is the only column left without an alias.
            Dim sSql As String = "SELECT A.DOC_NAME AS DocName, A.DOC_QUALIFICATION AS DocQualification, A.DOC_PHONE AS DocPhone," &
                " A.DOC_MOBILE AS DocMobile, B.DPC_DESC, C.SP_NAME AS DocSpeciality, A.DOC_REG_NO AS DocRegNo" &
                " FROM DOCTOR A LEFT JOIN DEPARTMENT B ON B.DP_CODE = A.DP_CODE LEFT JOIN SPECIALITY C ON C.SP_CODE = A.SP_CODE"
            ' Each clause is tested only after trimming, but it is appended untrimmed. A Nothing
            ' argument throws on Trim, so callers pass "" to leave a clause out.
            If whereString.Trim.Length > 0 Then sSql &= " WHERE " & whereString
            If groupBy.Trim.Length > 0 Then sSql &= " GROUP BY " & groupBy
            If having.Trim.Length > 0 Then sSql &= " HAVING " & having
            ' An empty orderBy falls back to the doctor name: passing "" appends " ORDER BY
            ' A.DOC_NAME".
            sSql &= " ORDER BY " & IIf(orderBy.Trim.Length > 0, orderBy, "A.DOC_NAME")
            ' Database errors from FillTable are not caught here; they reach the caller.
            Return FillTable(sSql)
        End Function

    End Class

End Namespace
