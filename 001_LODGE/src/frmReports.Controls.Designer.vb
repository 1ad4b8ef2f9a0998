Partial Friend Class frmReports
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents Frame8 As System.Windows.Forms.GroupBox
#End Region 
End Class
