Partial Class frmCashup
    Inherits System.Windows.Forms.Form

    Public WithEvents lblCoinName As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDrawCoin As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDrawNoCoin As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDrawNoNote As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDrawNote As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblGridTotal As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblNoteName As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblTillCoin As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblTillNote As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents picContainer As Microsoft.VisualBasic.Compatibility.VB6.PanelArray
    Public WithEvents txtDrawCoin As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtDrawNote As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtEdit As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtTillCoin As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtTillNote As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
