' Stand-in for the company control cntFkeyPanel86: the function-key panel along the bottom of a
' form, keys F1 to F12 as buttons under a message line.
Imports System.Drawing
Imports System.Windows.Forms

Namespace cntFkeyPanel86
    Public Class cntFkeyPanel86
        Inherits UserControl

        Private Const C_Keys As Integer = 12

        Public mcntFPintF_FUNC(24) As Boolean
        Public mcntFPstrL_NAME(24) As String
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color
        Public mcntFPstrMsg As String

        Public Event cntFkey_Down(ByVal e As Integer)
        Public Event cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer)

        Private ReadOnly lblMsg As New Label
        Private ReadOnly btnKeys(C_Keys) As FkeyButton

        ''' <summary>A key button that never takes the focus, so the box being typed in keeps it.</summary>
        Private Class FkeyButton
            Inherits Button
            Public Sub New()
                SetStyle(ControlStyles.Selectable, False)
            End Sub
        End Class

        Public Sub New()
            SuspendLayout()
            lblMsg.BorderStyle = BorderStyle.Fixed3D
            lblMsg.TextAlign = ContentAlignment.MiddleLeft
            Controls.Add(lblMsg)
            For i As Integer = 1 To C_Keys
                btnKeys(i) = New FkeyButton With {.Tag = i, .Enabled = False}
                AddHandler btnKeys(i).Click, AddressOf subKey_Click
                Controls.Add(btnKeys(i))
            Next
            ResumeLayout()
            mcntFP_Init()
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            lblMsg.SetBounds(0, 0, Width, 24)
            Dim intWidth As Integer = Width \ C_Keys
            For i As Integer = 1 To C_Keys
                btnKeys(i).SetBounds((i - 1) * intWidth, 28, intWidth - 2, Height - 30)
            Next
        End Sub

        ''' <summary>Every key off, with no label, caption or message.</summary>
        Public Sub mcntFP_Init()
            For i As Integer = 0 To 24
                mcntFPintF_FUNC(i) = False
                mcntFPstrL_NAME(i) = ""
                mcntFPstrB_NAME(i) = ""
                mcntFPcolBColor(i) = SystemColors.Control
                mcntFPcolFColor(i) = SystemColors.ControlText
            Next
            mcntFPstrMsg = ""
        End Sub

        ''' <summary>1: draws the keys from the arrays, a key not in use disabled; 5: shows mcntFPstrMsg.</summary>
        Public Sub cntsubFP_Disp(ByVal intMode As Integer)
            Select Case intMode
                Case 1
                    For i As Integer = 1 To C_Keys
                        With btnKeys(i)
                            .Text = mcntFPstrL_NAME(i) & vbCrLf & mcntFPstrB_NAME(i)
                            .BackColor = mcntFPcolBColor(i)
                            .ForeColor = mcntFPcolFColor(i)
                            .Enabled = mcntFPintF_FUNC(i)
                        End With
                    Next
                Case 5
                    lblMsg.Text = mcntFPstrMsg
                    lblMsg.Refresh()
            End Select
        End Sub

        ''' <summary>Raises cntFkey_Down(intKey) when that key is in use.</summary>
        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            If intKey >= 1 AndAlso intKey <= 24 AndAlso mcntFPintF_FUNC(intKey) Then
                RaiseEvent cntFkey_Down(intKey)
            End If
        End Sub

        Private Sub subKey_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim intKey As Integer = CInt(CType(sender, Control).Tag)
            RaiseEvent cntFkey_Mouse(True, intKey)
            cntFkey_Down_Chk(intKey)
            RaiseEvent cntFkey_Mouse(False, intKey)
        End Sub
    End Class
End Namespace
