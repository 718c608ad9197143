' Stand-in for the company library clsHINBAN: the part-number master (HINBAN) of each maker.
Imports System.Data.Common

Namespace clsHINBAN
    Public Class mclsHINBAN
        Public mintKaisya As Integer
        Public mcnnMate As DbConnection
        Public mobjcommDB As clsCommDB.mclsCommDB

        ''' <summary>The name of part strHinban of maker intMaker for the company; "" when there is none or no open connection.</summary>
        Public Function fncHINBAN_NM_Get(ByVal intMaker As Integer, ByVal strHinban As String) As String
            ' The screen also asks while it closes, after F1 has closed the connection: nothing can be read then.
            If mcnnMate.State <> ConnectionState.Open Then Return ""
            Using cmd As DbCommand = fncCommand(mcnnMate, "SELECT NM FROM HINBAN WHERE KAISYA = @P0 AND MAKER = @P1 AND HINBAN = @P2", mintKaisya, intMaker, strHinban)
                Dim objNM As Object = cmd.ExecuteScalar()
                If objNM Is Nothing OrElse IsDBNull(objNM) Then Return ""
                Return objNM.ToString()
            End Using
        End Function
    End Class
End Namespace
