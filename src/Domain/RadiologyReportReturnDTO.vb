Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' One report to return, passed to SaveReportReturn; BmcSlno with BmcCnt names the report that
    ''' the stored return hides from GetReportReturnData.
    ''' </summary>
    Public Class RadiologyReportReturnDTO
        Public Property BmcSlno As String
        Public Property BmcCnt As Integer
        Public Property PdCode As String
        Public Property PdCodeSub As String
        Public Property DeleiveredBy As String
        Public Property DeliveredTo As String
        Public Property DeliveryTime As Date
        Public Property MultiHospitalCode As String
        Public Property FlCode As String
        Public Property ScanNo As String
    End Class

End Namespace
