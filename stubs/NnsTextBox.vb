' Stand-in for the company control NnsTextBox: a TextBox that lets only the characters of its mode
' in, holds at most NnsMaxByte bytes of Shift_JIS text and moves on with Enter. Its other
' properties are kept for the designer and the form, and do nothing here.
Imports System.Text
Imports System.Windows.Forms

Namespace NnsTextBox
    Public Class NnsTextBox
        Inherits TextBox

        Public Enum CHAR_MODE
            すべて可
        End Enum

        Public Enum USE_MODE
            すべて
            数値
            日付
        End Enum

        Private Shared ReadOnly Shift_JIS As Encoding = Encoding.GetEncoding("Shift_JIS")

        Public Shared NnsExitCheckSh As Boolean
        Public Property NnsCharMode As CHAR_MODE
        Public Property NnsDecimal As Integer
        Public Property NnsDefault As String
        Public Property NnsErrValue As Boolean
        Public Property NnsExitCheck As Boolean
        Public Property NnsFormat As String
        Public Property NnsMaxByte As Integer
        Public Property NnsMaxValue As Decimal
        Public Property NnsMinValue As Decimal
        Public Property NnsMode As USE_MODE
        Public Property NnsMsg As String
        Public Property NnsNextFocus As Boolean
        Public Property NnsOnlyChar As String
        Public Property NnsSelAll As Boolean
        Public Property Nnsﾏｲﾅｽ As Boolean

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) Then
                Select Case NnsMode
                    Case USE_MODE.数値
                        e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse
                                         (e.KeyChar = "-"c AndAlso Nnsﾏｲﾅｽ AndAlso SelectionStart = 0 AndAlso Not Text.Contains("-")))
                    Case USE_MODE.日付
                        e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse e.KeyChar = "/"c)
                End Select
                If Not e.Handled AndAlso NnsMaxByte > 0 Then
                    Dim strNew As String = Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, e.KeyChar)
                    e.Handled = Shift_JIS.GetByteCount(strNew) > NnsMaxByte
                End If
            End If
            MyBase.OnKeyPress(e)
        End Sub

        ''' <summary>Text put in by other means (pasted or set) is cut back to NnsMaxByte bytes.</summary>
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If NnsMaxByte > 0 AndAlso Shift_JIS.GetByteCount(Text) > NnsMaxByte Then
                Dim strText As String = Text
                Do While Shift_JIS.GetByteCount(strText) > NnsMaxByte
                    strText = strText.Substring(0, strText.Length - 1)
                Loop
                Text = strText
                SelectionStart = strText.Length
                Return
            End If
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Enter AndAlso NnsNextFocus AndAlso Not e.Handled Then
                e.SuppressKeyPress = True
                FindForm().SelectNextControl(Me, True, True, True, True)
            End If
        End Sub
    End Class
End Namespace
