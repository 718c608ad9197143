' Stand-in for the company library clsCommDB (common settings, database session and messages).
' It reads INI\CommDB.xml and opens the stand-in MariaDB server in place of Oracle.
Imports System.Data.Common
Imports System.IO
Imports System.Xml.Serialization
Imports MySqlConnector

Namespace clsCommDB

    ''' <summary>The settings file INI\CommDB.xml: one element a setting, every value as text.</summary>
    Public Class XmlData
        Public Xml会社 As String
        Public Xml店舗 As String
        Public Xml名称 As String
        Public Xml端末 As String
        Public Xml端末名称 As String
        Public Xml担当者 As String
        Public Xml複数起動 As String
        Public Xmlオラクル As String
        Public XmlCSV_READ_PATH As String
        Public XmlCSV_READ_PATHLast As String
        Public XmlCSV_READ_Last As String
        Public XmlCSV_WRITE_PATH As String
        Public XmlCSV_WRITE_PATHLast As String
        Public XmlCSV_WRITE_Last As String
        Public XmlEXCEL_PATH As String
        Public XmlPDF_PATH As String
        Public XmlLOG_PATH As String
        Public XmlLOG As String
        Public Xml端末Level As String
        Public Xml担当Level As String
        Public XmlメンテMode As String
        Public Xml実行チェック As String
        Public XmlSuperPassWord As String
        Public XmlPrintNo As String
        Public Xml検索 As String
        Public Xml処理店舗 As String
    End Class

    Public Class mclsCommDB
        Public mstrPATH As String
        Public Xml初期設定 As New XmlData
        Public mcnnMate As DbConnection = New MySqlConnection()
        Public mintSYSDATE As Integer
        Public mintSYSDATE_Time As Integer
        Public mstrMsg_1 As String

        ''' <summary>Reads mstrPATH\INI\CommDB.xml into Xml初期設定; False when it is missing or unreadable.</summary>
        Public Function pfc共通開始(ByVal objCaller As Object) As Boolean
            Try
                Using objStream As New FileStream(mstrPATH & "\INI\CommDB.xml", FileMode.Open, FileAccess.Read)
                    Xml初期設定 = CType(New XmlSerializer(GetType(XmlData)).Deserialize(objStream), XmlData)
                End Using
                Return True
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is UnauthorizedAccessException
                Return False
            End Try
        End Function

        ''' <summary>Opens mcnnMate with the connection string in Xmlオラクル; the session reads Oracle's NVL and DECODE.</summary>
        Public Function pfcDBOpen() As Boolean
            Try
                mcnnMate.ConnectionString = Xml初期設定.Xmlオラクル
                mcnnMate.Open()
                Using cmd As DbCommand = fncCommand(mcnnMate, "SET SESSION sql_mode = 'ORACLE'")
                    cmd.ExecuteNonQuery()
                End Using
                Return True
            Catch ex As DbException
                mcnnMate.Close()
                Return False
            End Try
        End Function

        ''' <summary>The server's date (yyyyMMdd) and time (HHmmss).</summary>
        Public Sub pfcGetSysdate()
            Using cmd As DbCommand = fncCommand(mcnnMate, "SELECT DATE_FORMAT(NOW(), '%Y%m%d'), DATE_FORMAT(NOW(), '%H%i%s')")
                Using rdr As DbDataReader = cmd.ExecuteReader()
                    rdr.Read()
                    mintSYSDATE = CInt(rdr.GetString(0))
                    mintSYSDATE_Time = CInt(rdr.GetString(1))
                End Using
            End Using
        End Sub

        ''' <summary>The text of message intMsgNo into mstrMsg_1; True when it exists. intMsgNo2 is not read.</summary>
        Public Function FncGET_MSG(ByVal intMsgNo As Integer, ByVal intMsgNo2 As Integer) As Boolean
            Using cmd As DbCommand = fncCommand(mcnnMate, "SELECT NM FROM MSG WHERE CD = @P0", intMsgNo)
                Dim objNM As Object = cmd.ExecuteScalar()
                If objNM Is Nothing OrElse IsDBNull(objNM) Then Return False
                mstrMsg_1 = objNM.ToString()
                Return True
            End Using
        End Function

        ''' <summary>Ends the common session: forgets the settings and the last message. Needs no open connection.</summary>
        Public Sub psb共通終了()
            Xml初期設定 = New XmlData
            mstrMsg_1 = ""
        End Sub
    End Class

End Namespace
