Namespace Cylaza.Sysatro.CAS.Domain

    Public Class RadiologyParameterDTO
        Public Property QueryBackDays As Integer
        ' "Y" or "N": whether radiology orders are accepted before results are entered.
        Public Property orderAcceptenceRequResultEntry As String
    End Class

End Namespace
