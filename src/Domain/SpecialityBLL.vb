Namespace Cylaza.Sysatro.CAS.Domain

    Public Class SpecialityBLL

        ''' <summary>
        ''' All specialities with their department; Nothing when they cannot be read
        ''' </summary>
        Public Function RetrieveAsDt() As DataTable
            Try
                Return FillTable("SELECT SP_CODE AS SpCode, SP_NAME AS SpName, DP_CODE FROM SPECIALITY ORDER BY SP_NAME")
            Catch ex As Exception
                Dim genfuncObj As New GenFunction
                genfuncObj.AddToLogFile("Method : RetrieveAsDt , Exception: " & ex.Message, ex, "", "")
                Return Nothing
            End Try
        End Function

    End Class

End Namespace
