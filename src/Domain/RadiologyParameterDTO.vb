Namespace Cylaza.Sysatro.CAS.Domain

    Public Class RadiologyParameterDTO
        Public Property QueryBackDays As Integer
        ' "Y" or "N"; "N" hides the page's Order No column.
        Public Property orderAcceptenceRequResultEntry As String
    End Class

End Namespace
