Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' Reading tables from the CAS database named by the CAS connection string
    ''' </summary>
    Friend Module DataAccess

        Friend Function FillTable(ByVal sSql As String) As DataTable
            Dim dt As New DataTable
            Using con As New MySqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
                Using adapter As New MySqlDataAdapter(sSql, con)
                    adapter.Fill(dt)
                End Using
            End Using
            Return dt
        End Function

    End Module

End Namespace
