Option Explicit On

''' <summary>
''' The names shown beside the code boxes: read from the master tables loaded for the lists, and
''' for part numbers from the HINBAN master.
''' </summary>
Module ModSYOHN_Get_MainSQL

    Public Function FncTENPO_NM_Get(ByVal intCD As Integer) As String
        Return FncTable_NM_Get(gdtbTenpo, intCD)
    End Function

    Public Function FncBUMON_NM_Get(ByVal intCD As Integer) As String
        Return FncTable_NM_Get(gdtbBumon, intCD)
    End Function

    Public Function FncMAKER_NM_Get(ByVal intCD As Integer) As String
        Return FncTable_NM_Get(gdtbMaker, intCD)
    End Function

    Public Function FncCLASS_NM_Get(ByVal intCD As Integer) As String
        Return FncTable_NM_Get(gdtbClass, intCD)
    End Function

    Public Function FncSIIRE_NM_Get(ByVal intCD As Integer) As String
        Return FncTable_NM_Get(gdtbSiire, intCD)
    End Function

    Public Function FncCOLOR_NM_Get(ByVal intCD As Integer) As String
        Return FncTable_NM_Get(gdtbColor, intCD)
    End Function

    Public Function FncSIZE_NM_Get(ByVal intCD As Integer) As String
        Return FncTable_NM_Get(gdtbSize, intCD)
    End Function

    ''' <summary>The name of part strHinban of maker intMaker; "" when the master has none.</summary>
    Public Function FncHINBAN_NM_Get(ByVal intMaker As Integer, ByVal strHinban As String) As String
        gobjHinban.mintKaisya = gintIni会社
        Return gobjHinban.fncHINBAN_NM_Get(intMaker, strHinban)
    End Function

    ''' <summary>NM of code intCD in a table keyed by CD; "" when the code is not there.</summary>
    Private Function FncTable_NM_Get(ByVal dtbTable As DataTable, ByVal intCD As Integer) As String
        Dim drw As DataRow = dtbTable.Rows.Find(intCD)
        If drw Is Nothing Then Return ""
        Return drw("NM").ToString()
    End Function

End Module
