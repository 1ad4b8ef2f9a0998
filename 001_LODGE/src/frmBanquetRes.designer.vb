Partial Class frmBanquetRes
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	
    Public WithEvents cmdDeposit As System.Windows.Forms.Button
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents cmdSetup As System.Windows.Forms.Button
    Public WithEvents cmdFunc As System.Windows.Forms.Button
    Public WithEvents txtBackdrop As System.Windows.Forms.TextBox
    Public WithEvents cboSetup As System.Windows.Forms.ComboBox
    Public WithEvents txtTimeServed0 As System.Windows.Forms.TextBox
    Public WithEvents cboFunc As System.Windows.Forms.ComboBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents lvtran As AxMSComctlLib.AxListView
    Public WithEvents lblDate As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents lblEngNo As System.Windows.Forms.Label
    Public WithEvents lblSetupNo As System.Windows.Forms.Label
    Public WithEvents lblMealNo As System.Windows.Forms.Label
    Public WithEvents lblMTNo As System.Windows.Forms.Label
    Public WithEvents lblBanquetNo As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents lblFno As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Public WithEvents cmdMeal As System.Windows.Forms.Button
    Friend WithEvents txtDateReserved As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtConfirmDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTimeServed As System.Windows.Forms.DateTimePicker
    Friend WithEvents Combo2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Combo1 As System.Windows.Forms.DateTimePicker
    Public WithEvents Label20 As System.Windows.Forms.Label
#End Region
End Class
