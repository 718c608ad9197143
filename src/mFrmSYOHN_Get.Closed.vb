' When the form closes, calls psb共通終了 on gobjCommDB and then closes its mcnnMate connection, but
' only if gblnDBOpen is set.
Partial Public Class mFrmSYOHN_Get
    Inherits System.Windows.Forms.Form

    Private Sub mFrmSYOHN_GET_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If gblnDBOpen Then
            gobjCommDB.psb共通終了()
            gobjCommDB.mcnnMate.Close()
        End If
    End Sub
End Class
