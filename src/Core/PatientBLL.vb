Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Core

    Public Class PatientBLL

        ' An all-digit number is padded with zeros to the width of the stored patient numbers; anything else stays as typed.
        Public Function PatientNumberConvert(ByVal patientNumber As String) As String
            If patientNumber.Length = 0 OrElse Not patientNumber.All(AddressOf Char.IsDigit) Then
                Return patientNumber
            End If
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Radiology").ConnectionString)
                Dim cmd As New NpgsqlCommand("SELECT COALESCE(MAX(LENGTH(PT_NO)), 0) FROM PATIENT", con)
                con.Open()
                Return patientNumber.PadLeft(CInt(cmd.ExecuteScalar()), "0"c)
            End Using
        End Function

    End Class

End Namespace
