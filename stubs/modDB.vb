' Part of the stand-ins for the company data-access libraries: the one way they build a command.
Imports System.Data.Common

Friend Module modDB
    ''' <summary>A command on cnn for strSQL, whose @P0, @P1, ... take the values in order.</summary>
    Friend Function fncCommand(ByVal cnn As DbConnection, ByVal strSQL As String, ByVal ParamArray values() As Object) As DbCommand
        Dim cmd As DbCommand = cnn.CreateCommand()
        cmd.CommandText = strSQL
        For i As Integer = 0 To values.Length - 1
            Dim prm As DbParameter = cmd.CreateParameter()
            prm.ParameterName = "@P" & i
            prm.Value = values(i)
            cmd.Parameters.Add(prm)
        Next
        Return cmd
    End Function

    ''' <summary>Adds each row of cmd's result (CD, NM) to tbl.</summary>
    Friend Sub subCD_NM_Fill(ByVal cmd As DbCommand, ByVal tbl As DataTable)
        Using rdr As DbDataReader = cmd.ExecuteReader()
            While rdr.Read()
                tbl.Rows.Add(rdr("CD"), rdr("NM"))
            End While
        End Using
    End Sub
End Module
