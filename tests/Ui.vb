' Test helper: runs the search screen on an STA thread with a real message loop, and from the test
' thread does what a user does to it: keys and typing (posted to the focused control, so they pass
' the form's KeyPreview and the boxes' own checks), focus moves, clicks, and answers to message boxes.
Imports System.Reflection
Imports System.Diagnostics
Imports System.Threading
Imports frmSYOHN_get

Friend NotInheritable Class Ui
    Implements IDisposable

    Private Shared ReadOnly PostMessage As MethodInfo = fncPostMessage()
    Private Const WM_KEYDOWN As Integer = &H100, WM_KEYUP As Integer = &H101, WM_CHAR As Integer = &H102

    Private ReadOnly thrUi As Thread
    Private ReadOnly evtReady As New ManualResetEventSlim
    Private ctlMarshal As Control
    Private exFailure As Exception
    Public Form As mFrmSYOHN_Get

    Private Shared Function fncPostMessage() As MethodInfo
        Dim asm As Assembly = GetType(Form).Assembly
        Dim typMsg As Type = asm.GetType("System.Windows.Forms.Msg")
        Return asm.GetType("System.Windows.Forms.XplatUI").GetMethod("PostMessage", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public,
                                                                      Nothing, {GetType(IntPtr), typMsg, GetType(IntPtr), GetType(IntPtr)}, Nothing)
    End Function

    ''' <summary>Starts the program as its Sub Main does, or, with caller, as a calling program's dialog.</summary>
    Private Sub New(ByVal caller As Action(Of mFrmSYOHN_Get))
        thrUi = New Thread(Sub()
                               Try
                                   ctlMarshal = New Control
                                   Dim h As IntPtr = ctlMarshal.Handle
                                   AddHandler Application.Idle, AddressOf subIdle
                                   If caller Is Nothing Then
                                       mFrmSYOHN_Get.Main()
                                   Else
                                       Form = New mFrmSYOHN_Get
                                       caller(Form)
                                       Form.ShowDialog()
                                   End If
                               Catch ex As Exception
                                   exFailure = ex
                               Finally
                                   RemoveHandler Application.Idle, AddressOf subIdle
                                   evtReady.Set()
                               End Try
                           End Sub)
        thrUi.SetApartmentState(ApartmentState.STA)
        thrUi.IsBackground = True
        thrUi.Start()
        evtReady.Wait(TimeSpan.FromSeconds(30))
        Settle()
    End Sub

    Public Shared Function Main() As Ui
        Return New Ui(Nothing)
    End Function

    Public Shared Function Caller(ByVal setup As Action(Of mFrmSYOHN_Get)) As Ui
        Return New Ui(setup)
    End Function

    ''' <summary>The screen is ready once it shows, or once a message box waits for an answer.</summary>
    Private Sub subIdle(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms
            If TypeOf frm Is mFrmSYOHN_Get AndAlso frm.Visible Then Form = CType(frm, mFrmSYOHN_Get)
            If frm.Visible AndAlso (TypeOf frm Is mFrmSYOHN_Get OrElse frm.GetType().Name = "MessageBoxForm") Then evtReady.Set()
        Next
    End Sub

    ''' <summary>True once the screen's message loop has ended (the program or dialog is over).</summary>
    Public Function Ended(Optional ByVal intSeconds As Integer = 10) As Boolean
        Return thrUi.Join(TimeSpan.FromSeconds(intSeconds))
    End Function

    ''' <summary>Runs act on the screen's thread without waiting for it, then lets the screen settle.</summary>
    Public Sub Run(ByVal act As Action)
        If thrUi.IsAlive Then ctlMarshal.BeginInvoke(act)
        Settle()
    End Sub

    ''' <summary>Reads a value on the screen's thread.</summary>
    Public Function Read(Of T)(ByVal fnc As Func(Of T)) As T
        Return CType(ctlMarshal.Invoke(fnc), T)
    End Function

    ''' <summary>Waits until the messages sent so far have been handled (or a modal box waits for an answer).</summary>
    Public Sub Settle()
        For i As Integer = 1 To 3
            If Not thrUi.IsAlive Then Exit Sub
            Dim ar As IAsyncResult = ctlMarshal.BeginInvoke(New Action(Sub() Return))
            While Not ar.AsyncWaitHandle.WaitOne(50)
                If Not thrUi.IsAlive Then Exit Sub
            End While
            Thread.Sleep(20)
        Next
    End Sub

    Public Function Find(Of T As Control)(ByVal strName As String) As T
        Return CType(Form.Controls.Find(strName, True)(0), T)
    End Function

    Public Function Text(ByVal strName As String) As String
        Return Read(Function() Find(Of Control)(strName).Text)
    End Function

    Public Sub Focus(ByVal strName As String)
        Run(Sub() Find(Of Control)(strName).Focus())
    End Sub

    ''' <summary>The control that has the focus in the topmost open window.</summary>
    Private Shared Function fncFocused() As Control
        Dim frmTop As Form = Application.OpenForms(Application.OpenForms.Count - 1)
        Dim ctl As Control = frmTop
        While TypeOf ctl Is ContainerControl AndAlso CType(ctl, ContainerControl).ActiveControl IsNot Nothing
            ctl = CType(ctl, ContainerControl).ActiveControl
        End While
        Return ctl
    End Function

    Private Shared Sub subPost(ByVal ctl As Control, ByVal intMsg As Integer, ByVal intParam As Integer)
        PostMessage.Invoke(Nothing, {ctl.Handle, [Enum].ToObject(PostMessage.GetParameters()(1).ParameterType, intMsg), New IntPtr(intParam), IntPtr.Zero})
    End Sub

    ''' <summary>Presses keys on the keyboard, one after another.</summary>
    Public Sub Key(ByVal ParamArray keys() As Keys)
        For Each k As Keys In keys
            Run(Sub()
                    Dim ctl As Control = fncFocused()
                    subPost(ctl, WM_KEYDOWN, k)
                    subPost(ctl, WM_KEYUP, k)
                End Sub)
        Next
    End Sub

    ''' <summary>Types text into the focused control, a character at a time.</summary>
    Public Sub Type(ByVal strText As String)
        Run(Sub()
                Dim ctl As Control = fncFocused()
                For Each c As Char In strText
                    subPost(ctl, WM_CHAR, AscW(c))
                Next
            End Sub)
    End Sub

    ''' <summary>Clicks function key intKey of the panel with the mouse.</summary>
    Public Sub Click(ByVal intKey As Integer)
        Run(Sub()
                For Each ctl As Control In Find(Of Control)("CntFP").Controls
                    If TypeOf ctl Is Button AndAlso CInt(ctl.Tag) = intKey Then CType(ctl, Button).PerformClick()
                Next
            End Sub)
    End Sub

    ''' <summary>Opens a drop-down list with the mouse and clicks the entry strName (X pointer events, as a user's).</summary>
    Public Sub Choose(ByVal strCombo As String, ByVal strName As String)
        Dim cbo As ComboBox = Find(Of ComboBox)(strCombo)
        Dim intIndex As Integer = Array.IndexOf(Names(strCombo), strName)
        subMouse(Read(Function() cbo.PointToScreen(New Drawing.Point(cbo.Width - 5, cbo.Height \ 2))))
        subMouse(Read(Function() cbo.PointToScreen(New Drawing.Point(cbo.Width - 10, cbo.Height + cbo.ItemHeight * intIndex + cbo.ItemHeight \ 2 + 2))))
    End Sub

    ''' <summary>Double-clicks the first cell of a grid's row intRow with the mouse.</summary>
    Public Sub DoubleClick(ByVal dgv As DataGridView, ByVal intRow As Integer)
        subMouse(Read(Function()
                          Dim rct As Drawing.Rectangle = dgv.GetCellDisplayRectangle(0, intRow, False)
                          Return dgv.PointToScreen(New Drawing.Point(rct.X + rct.Width \ 2, rct.Y + rct.Height \ 2))
                      End Function), "--repeat 2 ")
    End Sub

    Private Sub subMouse(ByVal pt As Drawing.Point, Optional ByVal strRepeat As String = "")
        Process.Start("xdotool", "mousemove --sync " & pt.X & " " & pt.Y & " click " & strRepeat & "1").WaitForExit()
        Thread.Sleep(200)
        Settle()
    End Sub

    ''' <summary>Waits for a message box, answers it and returns its text.</summary>
    Public Function Answer(Optional ByVal result As DialogResult = DialogResult.OK) As String
        For i As Integer = 1 To 200
            Dim frmBox As Form = Read(Function() Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.GetType().Name = "MessageBoxForm"))
            If frmBox IsNot Nothing Then
                Dim strText As String = Read(Function() CStr(frmBox.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frmBox)))
                Run(Sub() frmBox.DialogResult = result)
                Return strText
            End If
            Thread.Sleep(50)
        Next
        Throw New TimeoutException("no message box appeared")
    End Function

    ''' <summary>The master lookup dialog, once it is open.</summary>
    Public Function Dialog() As frmMASTER_GET.mfrmMASTER_GET
        For i As Integer = 1 To 200
            Dim frm As Form = Read(Function() Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) TypeOf f Is frmMASTER_GET.mfrmMASTER_GET AndAlso f.Visible))
            If frm IsNot Nothing Then Return CType(frm, frmMASTER_GET.mfrmMASTER_GET)
            Thread.Sleep(50)
        Next
        Throw New TimeoutException("the master dialog did not open")
    End Function

    ''' <summary>The rows of a grid as text, one string of its cells (joined by |) a row.</summary>
    Public Function Rows(ByVal dgv As DataGridView) As String()
        Return Read(Function() dgv.Rows.Cast(Of DataGridViewRow)().Select(
                        Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.FormattedValue)))).ToArray())
    End Function

    ''' <summary>The JAN codes (first column) of the result grid.</summary>
    Public Function Jans() As String()
        Return Rows(Find(Of DataGridView)("dgvDisplay")).Select(Function(r) r.Split("|"c)(0)).ToArray()
    End Function

    ''' <summary>Selects all of a box, deletes it and types strText into it, as a user does.</summary>
    Public Sub Enter(ByVal strBox As String, ByVal strText As String)
        Run(Sub()
                Find(Of TextBox)(strBox).Focus()
                Find(Of TextBox)(strBox).SelectAll()
            End Sub)
        Key(Keys.Back)
        Type(strText)
    End Sub

    ''' <summary>The names in a drop-down list, in its order.</summary>
    Public Function Names(ByVal strCombo As String) As String()
        Return Read(Function() Find(Of ComboBox)(strCombo).Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("NM"))).ToArray())
    End Function

    ''' <summary>The rows that the open master dialog lists.</summary>
    Public Function Listed() As String()
        Return Rows(Dialog().Controls.OfType(Of DataGridView)().Single())
    End Function

    ''' <summary>Closes what is still open, the topmost window first, as a user does.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For i As Integer = 1 To 20
            If thrUi.Join(TimeSpan.FromMilliseconds(100)) Then Exit For
            ctlMarshal.BeginInvoke(New Action(Sub()
                                                  If Application.OpenForms.Count > 0 Then Application.OpenForms(Application.OpenForms.Count - 1).Close()
                                              End Sub))
            thrUi.Join(TimeSpan.FromMilliseconds(400))
        Next
        If thrUi.IsAlive Then Throw New TimeoutException("the screen did not close")
        If exFailure IsNot Nothing Then Throw New Exception("the screen failed", exFailure)
    End Sub
End Class
