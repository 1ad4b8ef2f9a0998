' Handles the Reprint menu by sending the arrData element at nRow, nCol to GenerateRePrint.
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	Sub mnuReprint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReprint.Click
        ' DoEvents processes pending window messages before and after the reprint, keeping the
        ' form responsive.
        System.Windows.Forms.Application.DoEvents()
        GenerateRePrint(arrData(nRow, nCol))
        System.Windows.Forms.Application.DoEvents()
    End Sub
	
End Class
