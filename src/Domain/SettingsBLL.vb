Namespace Cylaza.Sysatro.CAS.Domain

    Public Class SettingsBLL

        ''' <summary>
        ''' All departments with their status; Nothing when they cannot be read
        ''' </summary>
        Public Function GetDoctorDepartment() As DataTable
            Try
                Return FillTable("SELECT DP_CODE, DPC_DESC, DPC_STATUS FROM DEPARTMENT ORDER BY DPC_DESC")
            Catch ex As Exception
                Dim genfuncObj As New GenFunction
                genfuncObj.AddToLogFile("Method : GetDoctorDepartment , Exception: " & ex.Message, ex, "", "")
                Return Nothing
            End Try
        End Function

    End Class

End Namespace
