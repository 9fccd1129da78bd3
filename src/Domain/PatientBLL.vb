Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' Declares no members, so instances carry no state or behaviour.
    ''' </summary>
    Public Class PatientBLL
    End Class

End Namespace
