Partial Class EditReservation_NEW
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents lblGC As System.Windows.Forms.Label
	Public WithEvents lblOCDate As System.Windows.Forms.Label
	Public WithEvents lblCharges As System.Windows.Forms.Label
	Public WithEvents Label22 As System.Windows.Forms.Label
	Public WithEvents Label26 As System.Windows.Forms.Label
	Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents Shape1 As System.Windows.Forms.Label
	Public WithEvents l As AxMSComctlLib.AxListView
	Public WithEvents frmTab As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
#End Region 
End Class
