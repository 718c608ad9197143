' Stand-in for the company dialog frmMASTER_GET: a modal list of one master's rows (code and name)
' from the stand-in database, for company mintInKaisya, from which the user picks one.
Imports System.Data.Common
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

Namespace frmMASTER_GET
    Public Class mfrmMASTER_GET
        Inherits Form

        Public mintInMaster As Integer
        Public mintInMasterSub As Integer
        Public mintInKaisya As Integer
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long
        Public mblnOutFlag As Boolean
        Public mlngOutCD As Long
        Public mstrOutCD As String
        Public mstrOutNM As String
        Public mobjCmn As clsCommDB.mclsCommDB
        Public mcnnMate As DbConnection
        Public intDispSort_03, intDispSort_04, intDispSort_05, intDispSort_06, intDispSort_07, intDispSort_08, intDispSort_09 As Integer
        Public intDispSort_10, intDispSort_14, intDispSort_22, intDispSort_23, intDispSort_1303, intDispSort_1306, intDispSort_1308 As Integer

        Private ctlCaller As Control
        Private ReadOnly lblCond As New Label With {.Dock = DockStyle.Top, .Height = 40}
        Private ReadOnly dgvList As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Private ReadOnly btnOK As New Button With {.Text = "選択", .Dock = DockStyle.Right}
        Private ReadOnly btnCancel As New Button With {.Text = "取消", .Dock = DockStyle.Right, .DialogResult = DialogResult.Cancel}

        Public Sub New()
            Text = "マスター検索"
            Size = New Size(420, 400)
            StartPosition = FormStartPosition.CenterParent
            Dim pnlButtons As New Panel With {.Dock = DockStyle.Bottom, .Height = 32}
            pnlButtons.Controls.AddRange(New Control() {btnOK, btnCancel})
            Controls.AddRange(New Control() {dgvList, lblCond, pnlButtons})
            CancelButton = btnCancel
            AddHandler btnOK.Click, Sub() subChoose()
            AddHandler dgvList.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then subChoose()
        End Sub

        ''' <summary>This library's own version, which the caller checks (Mono's Control.ProductVersion reads the program's).</summary>
        Public Shadows ReadOnly Property ProductVersion As String
            Get
                Return GetType(mfrmMASTER_GET).Assembly.GetCustomAttribute(Of AssemblyInformationalVersionAttribute)().InformationalVersion
            End Get
        End Property

        ''' <summary>Each time the dialog shows, the list is read again from the In members and nothing is chosen yet.
        ''' As Windows does when a modal dialog closes, the control that had the focus gets it back.</summary>
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            If Visible Then
                ctlCaller = If(ActiveForm Is Nothing, Nothing, ActiveForm.ActiveControl)
                mblnOutFlag = False
                subList_Load()
            ElseIf ctlCaller IsNot Nothing Then
                ctlCaller.Focus()
            End If
            MyBase.OnVisibleChanged(e)
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If keyData = Keys.Enter Then
                subChoose()
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Private Sub subList_Load()
            ' The master's table, code column, first condition's column and name-order switch.
            Dim strTable As String = ""
            Dim strCD As String = "CD"
            Dim strCond1 As String = "CD"
            Dim intSort As Integer = 0
            Dim strWhere As String = "KAISYA = @P0"
            Select Case mintInMaster
                Case 3 : strTable = "TENPO" : intSort = intDispSort_03
                Case 5 : strTable = "BUMON" : strCond1 = "BUNRUI" : intSort = intDispSort_05
                Case 6 : strTable = "BUNRUI" : intSort = intDispSort_06
                Case 8 : strTable = "SIIRE" : intSort = intDispSort_08
                Case 9 : strTable = "MAKER" : intSort = intDispSort_09
                Case 23 : strTable = "CLASS" : intSort = intDispSort_23
                Case 13
                    strTable = "SNAME" : strCD = "SUB" : strCond1 = "SUB" : strWhere &= " AND MAIN = @P5"
                    intSort = If(mintInMasterSub = 8, intDispSort_1308, If(mintInMasterSub = 6, intDispSort_1306, 0))
                Case 30 : strTable = "HINBAN" : strCD = "HINBAN" : strCond1 = "MAKER"
                Case Else : Throw New ArgumentException("master " & mintInMaster & " is not known")
            End Select
            If mblnInCond1_Flag Then strWhere &= " AND " & strCond1 & " BETWEEN @P1 AND @P2"
            If mblnInCond2_Flag Then strWhere &= " AND " & strCD & " BETWEEN @P3 AND @P4"
            lblCond.Text = If(mblnInCond1_Flag, mstrInCond1_Name & " " & mlngInCond1_From & " ～ " & mlngInCond1_To, "") & vbCrLf &
                           If(mblnInCond2_Flag, mstrInCond2_Name & " " & mlngInCond2_From & " ～ " & mlngInCond2_To, "")

            Dim tbl As New DataTable
            tbl.Columns.Add("CD", If(mintInMaster = 30, GetType(String), GetType(Long)))
            tbl.Columns.Add("NM", GetType(String))
            Using cmd As DbCommand = fncCommand(mcnnMate, "SELECT " & strCD & " AS CD, NM FROM " & strTable & " WHERE " & strWhere &
                                                " ORDER BY " & If(intSort = 1, "NM, ", "") & strCD,
                                                mintInKaisya, mlngInCond1_From, mlngInCond1_To, mlngInCond2_From, mlngInCond2_To, mintInMasterSub)
                subCD_NM_Fill(cmd, tbl)
            End Using
            dgvList.DataSource = tbl
            dgvList.Focus()
        End Sub

        Private Sub subChoose()
            If dgvList.CurrentRow Is Nothing Then Exit Sub
            Dim drv As DataRowView = CType(dgvList.CurrentRow.DataBoundItem, DataRowView)
            mstrOutCD = drv("CD").ToString()
            mlngOutCD = If(mintInMaster = 30, 0, CLng(drv("CD")))
            mstrOutNM = drv("NM").ToString()
            mblnOutFlag = True
            DialogResult = DialogResult.OK
        End Sub
    End Class
End Namespace
