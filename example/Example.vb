' A calling program's part: it opens its own common session, lends it to the product search
' screen, shows the screen as a dialog and prints what was chosen.
Imports System.Windows.Forms

Module Example
    <STAThread()>
    Sub Main()
        Dim objCommDB As New clsCommDB.mclsCommDB
        objCommDB.mstrPATH = Application.StartupPath
        If Not objCommDB.pfc共通開始(Nothing) OrElse Not objCommDB.pfcDBOpen() Then
            Console.WriteLine("The database could not be opened.")
            Environment.Exit(1)
        End If

        Dim frm As New frmSYOHN_get.mFrmSYOHN_Get
        frm.CommDB = objCommDB
        frm.intInkaisya = CInt(objCommDB.Xml初期設定.Xml会社)
        frm.ShowDialog()
        Console.WriteLine("blnOutFLAG=" & frm.blnOutFLAG & " lngOutJAN=" & frm.lngOutJAN)

        objCommDB.mcnnMate.Close()
    End Sub
End Module
