' Stand-ins for the company libraries clsTENPO, clsBUMON, clsMAKER, clsCLASS and clsSIIRE: each reads
' its master table (code CD and name NM) from the stand-in database for one company.
Imports System.Data.Common

Namespace clsMASTER
    Public MustInherit Class mclsMASTER
        Public mintKaisya As Integer
        Public mcnnMate As DbConnection
        Public mobjcommDB As clsCommDB.mclsCommDB

        Protected MustOverride ReadOnly Property TableName As String

        ''' <summary>Fills tbl (columns CD and NM) with the company's rows, in code order.</summary>
        Public Function fncSQL_DataTable_Index_Get(ByVal tbl As DataTable) As Boolean
            Using cmd As DbCommand = fncCommand(mcnnMate, "SELECT CD, NM FROM " & TableName & " WHERE KAISYA = @P0 ORDER BY CD", mintKaisya)
                subCD_NM_Fill(cmd, tbl)
            End Using
            Return True
        End Function
    End Class
End Namespace

Namespace clsTENPO
    Public Class mclsTENPO
        Inherits clsMASTER.mclsMASTER
        Protected Overrides ReadOnly Property TableName As String = "TENPO"
    End Class
End Namespace

Namespace clsBUMON
    Public Class mclsBUMON
        Inherits clsMASTER.mclsMASTER
        Protected Overrides ReadOnly Property TableName As String = "BUMON"
    End Class
End Namespace

Namespace clsMAKER
    Public Class mclsMAKER
        Inherits clsMASTER.mclsMASTER
        Protected Overrides ReadOnly Property TableName As String = "MAKER"
    End Class
End Namespace

Namespace clsCLASS
    Public Class mclsCLASS
        Inherits clsMASTER.mclsMASTER
        Protected Overrides ReadOnly Property TableName As String = "CLASS"
    End Class
End Namespace

Namespace clsSIIRE
    Public Class mclsSIIRE
        Inherits clsMASTER.mclsMASTER
        Protected Overrides ReadOnly Property TableName As String = "SIIRE"
    End Class
End Namespace
