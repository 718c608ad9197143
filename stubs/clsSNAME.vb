' Stand-in for the company library clsSNAME: the name lists and settings kept in table SNAME
' (MAIN 8 colours, MAIN 6 sizes, MAIN 999 the program's switches in VALUE1).
Imports System.Data.Common

Namespace clsSNAME
    Public Structure SNAME_Data
        Public mintKAISYA As Integer
        Public mintMAIN As Integer
        Public mlngSUB As Long
        Public mdecVALUE1 As Decimal
    End Structure

    Public Class mclsSNAME
        Public mintKaisya As Integer
        Public mintMain As Integer
        Public mcnnMate As DbConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mudtSNAME(0) As SNAME_Data

        ''' <summary>Fills tbl (columns CD and NM) with list mintMain of the company: SUB as CD, in code order.</summary>
        Public Function fncSNAME_DataTable_Get_NM(ByVal tbl As DataTable) As Boolean
            Using cmd As DbCommand = fncCommand(mcnnMate, "SELECT SUB AS CD, NM FROM SNAME WHERE KAISYA = @P0 AND MAIN = @P1 ORDER BY SUB", mintKaisya, mintMain)
                subCD_NM_Fill(cmd, tbl)
            End Using
            Return True
        End Function

        ''' <summary>VALUE1 of the row named by mudtSNAME(0) into its mdecVALUE1; False when there is no such row or no open connection.</summary>
        Public Function fncその他名_get() As Boolean
            ' The screen reads its switches on after it has closed itself (and its connection) over a broken definition file.
            If mcnnMate.State <> ConnectionState.Open Then Return False
            With mudtSNAME(0)
                Using cmd As DbCommand = fncCommand(mcnnMate, "SELECT NVL(VALUE1, 0) FROM SNAME WHERE KAISYA = @P0 AND MAIN = @P1 AND SUB = @P2", .mintKAISYA, .mintMAIN, .mlngSUB)
                    Dim objValue As Object = cmd.ExecuteScalar()
                    If objValue Is Nothing Then Return False
                    .mdecVALUE1 = CDec(objValue)
                    Return True
                End Using
            End With
        End Function
    End Class
End Namespace
