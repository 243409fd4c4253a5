Imports System.Configuration
Imports Cylaza.Sysatro.CAS.Domain
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>
    ''' Each method opens and disposes its own connection, so nothing but the connection string is
    ''' shared between calls.
    ''' </summary>
    Public Class RadiologyBLL

        ''' <summary>
        ''' Read when the object is constructed, so a missing Radiology entry makes construction
        ''' fail with a NullReferenceException instead of a later query.
        ''' </summary>
        Private ReadOnly _connectionString As String = ConfigurationManager.ConnectionStrings("Radiology").ConnectionString

        ' An unfilled DTO where no parameters are stored for the hospital and outlet.
        Public Function GetRadiologyParaMeterSettings(ByVal hoCode As String, ByVal outletCode As String) As RadiologyParameterDTO
            ' Created before the query so that, with no matching row, QueryBackDays stays 0 and
            ' orderAcceptenceRequResultEntry stays Nothing.
            Dim dto As New RadiologyParameterDTO
            Using con As New NpgsqlConnection(_connectionString)
                Dim cmd As New NpgsqlCommand("SELECT QUERY_BACK_DAYS, ORDER_ACCEPTANCE FROM RADIOLOGY_PARAMETER WHERE HO_CODE = @hoCode AND OUTLET_CODE = @outletCode", con)
                cmd.Parameters.AddWithValue("hoCode", hoCode)
                cmd.Parameters.AddWithValue("outletCode", outletCode)
                con.Open()
                Using reader As NpgsqlDataReader = cmd.ExecuteReader()
                    ' Only the first row is read, and the query has no ORDER BY, so with several
                    ' rows for the same codes the database's return order decides which one is
                    ' used.
                    If reader.Read() Then
                        ' GetInt32 and GetString throw on a database NULL, so both columns must be
                        ' filled in a matching row.
                        dto.QueryBackDays = reader.GetInt32(0)
                        dto.orderAcceptenceRequResultEntry = reader.GetString(1)
                    End If
                End Using
            End Using
            Return dto
        End Function

        ' The delivered reports not yet returned; searchType B: bill number, P: patient number, N: patient name within the dates.
        Public Function GetReportReturnData(ByVal hoCode As String, ByVal outletCode As String, ByVal userCode As String, ByVal searchText As String, ByVal searchType As String, ByVal fromDate As Date, ByVal toDate As Date) As DataTable
            ' A report is listed only when it is delivered and has no REPORT_RETURN row with the
            ' same BMC_SLNO and BMC_CNT, which is how a saved return drops out of later searches;
            ' the LEFT JOIN keeps reports without a film, with a null FLC_DESC.
            Dim sql As String = "SELECT R.SCAN_NO, R.BMC_SLNO, R.BMC_CNT, R.PD_CODE, R.FL_CODE, R.SRC_RADORDERNO, B.BM_NO, B.BMD_DATE, B.PT_NO," &
                " P.SAC_ALIAS, P.PTC_NAME, D.PDC_DESC, F.FLC_DESC, R.FLN_USED, R.TSC_DELIVEREDTO, R.TSD_DELIVERYTIME" &
                " FROM RADIOLOGY_REPORT R JOIN BILL B ON B.BMC_SLNO = R.BMC_SLNO JOIN PATIENT P ON P.PT_NO = B.PT_NO" &
                " JOIN PROCEDURE_MASTER D ON D.PD_CODE = R.PD_CODE LEFT JOIN FILM_MASTER F ON F.FL_CODE = R.FL_CODE" &
                " WHERE B.HO_CODE = @hoCode AND B.OUTLET_CODE = @outletCode AND R.TSD_DELIVERYTIME IS NOT NULL" &
                " AND NOT EXISTS (SELECT 1 FROM REPORT_RETURN X WHERE X.BMC_SLNO = R.BMC_SLNO AND X.BMC_CNT = R.BMC_CNT)"
            ' A searchType other than B, P or N adds no filter and lists every unreturned
            ' delivered report of the outlet; only N uses the dates.
            Select Case searchType
                Case "B"
                    sql &= " AND B.BM_NO = @searchText"
                Case "P"
                    sql &= " AND B.PT_NO = @searchText"
                Case "N"
                    ' ILIKE with wildcards on both sides matches the text anywhere in the name,
                    ' ignoring case.
                    sql &= " AND P.PTC_NAME ILIKE '%' || @searchText || '%' AND B.BMD_DATE >= @fromDate AND B.BMD_DATE < @toDate"
            End Select
            sql &= " ORDER BY B.BMD_DATE, B.BM_NO, R.BMC_CNT"

            Dim dt As New DataTable
            Using con As New NpgsqlConnection(_connectionString)
                Dim cmd As New NpgsqlCommand(sql, con)
                cmd.Parameters.AddWithValue("hoCode", hoCode)
                cmd.Parameters.AddWithValue("outletCode", outletCode)
                cmd.Parameters.AddWithValue("searchText", searchText)
                cmd.Parameters.AddWithValue("fromDate", fromDate.Date)
                ' The upper bound is midnight after toDate and the SQL uses <, so all of toDate
                ' counts: toDate 05/12 keeps a bill at 05/12 18:00 and drops one at 06/12 00:00.
                cmd.Parameters.AddWithValue("toDate", toDate.Date.AddDays(1))
                Using da As New NpgsqlDataAdapter(cmd)
                    ' Fill opens the closed connection itself and closes it again.
                    da.Fill(dt)
                End Using
            End Using
            Return dt
        End Function

        ' Records the returns in one transaction: True when all are stored, else False with none stored.
        Public Function SaveReportReturn(ByVal lstReturn As List(Of RadiologyReportReturnDTO)) As Boolean
            Using con As New NpgsqlConnection(_connectionString)
                con.Open()
                Using trans As NpgsqlTransaction = con.BeginTransaction()
                    Try
                        ' An empty list inserts nothing but still commits and returns True.
                        For Each dto As RadiologyReportReturnDTO In lstReturn
                            Dim cmd As New NpgsqlCommand("INSERT INTO REPORT_RETURN (BMC_SLNO, BMC_CNT, PD_CODE, PD_CODE_SUB, FL_CODE, SCAN_NO, HO_CODE, RETURNED_BY, DELIVERED_TO, DELIVERY_TIME)" &
                                " VALUES (@bmcSlno, @bmcCnt, @pdCode, @pdCodeSub, @flCode, @scanNo, @hoCode, @returnedBy, @deliveredTo, @deliveryTime)", con, trans)
                            cmd.Parameters.AddWithValue("bmcSlno", dto.BmcSlno)
                            cmd.Parameters.AddWithValue("bmcCnt", dto.BmcCnt)
                            cmd.Parameters.AddWithValue("pdCode", dto.PdCode)
                            cmd.Parameters.AddWithValue("pdCodeSub", dto.PdCodeSub)
                            cmd.Parameters.AddWithValue("flCode", dto.FlCode)
                            cmd.Parameters.AddWithValue("scanNo", dto.ScanNo)
                            ' MultiHospitalCode is stored as HO_CODE and DeleiveredBy as
                            ' RETURNED_BY.
                            cmd.Parameters.AddWithValue("hoCode", dto.MultiHospitalCode)
                            cmd.Parameters.AddWithValue("returnedBy", dto.DeleiveredBy)
                            cmd.Parameters.AddWithValue("deliveredTo", dto.DeliveredTo)
                            cmd.Parameters.AddWithValue("deliveryTime", dto.DeliveryTime)
                            cmd.ExecuteNonQuery()
                        Next
                        trans.Commit()
                        Return True
                    Catch ex As NpgsqlException
                        trans.Rollback()
                        Return False
                    End Try
                End Using
            End Using
        End Function

    End Class

End Namespace
