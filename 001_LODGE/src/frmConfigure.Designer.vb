Partial Class frmConfigure
    Inherits System.Windows.Forms.Form

    Public WithEvents _Shape1_9 As System.Windows.Forms.Label
    Public WithEvents _lblHead_9 As System.Windows.Forms.Label
    Public WithEvents _Shape1_8 As System.Windows.Forms.Label
    Public WithEvents _lblHead_8 As System.Windows.Forms.Label
    Public WithEvents _Shape1_7 As System.Windows.Forms.Label
    Public WithEvents _lblHead_7 As System.Windows.Forms.Label
    Public WithEvents lblServer As System.Windows.Forms.Label
    Public WithEvents _lblHead_6 As System.Windows.Forms.Label
    Public WithEvents _lbl_10 As System.Windows.Forms.Label
    Public WithEvents _lbl_11 As System.Windows.Forms.Label
    Public WithEvents _lbl_12 As System.Windows.Forms.Label
    Public WithEvents _lbl_13 As System.Windows.Forms.Label
    Public WithEvents _lbl_14 As System.Windows.Forms.Label
    Public WithEvents _Shape1_5 As System.Windows.Forms.Label
    Public WithEvents _lblHead_5 As System.Windows.Forms.Label
    Public WithEvents _lblHead_1 As System.Windows.Forms.Label
    Public WithEvents _lblHead_0 As System.Windows.Forms.Label
    Public WithEvents _lbl_9 As System.Windows.Forms.Label
    Public WithEvents _lbl_8 As System.Windows.Forms.Label
    Public WithEvents _lbl_7 As System.Windows.Forms.Label
    Public WithEvents _lbl_6 As System.Windows.Forms.Label
    Public WithEvents _lbl_5 As System.Windows.Forms.Label
    Public WithEvents _lbl_4 As System.Windows.Forms.Label
    Public WithEvents _lbl_3 As System.Windows.Forms.Label
    Public WithEvents _lbl_2 As System.Windows.Forms.Label
    Public WithEvents _lbl_1 As System.Windows.Forms.Label
    Public WithEvents _lbl_0 As System.Windows.Forms.Label
    Public WithEvents _Shape1_0 As System.Windows.Forms.Label
    Public WithEvents _Shape1_1 As System.Windows.Forms.Label
    Public WithEvents _lblHead_2 As System.Windows.Forms.Label
    Public WithEvents _Shape1_2 As System.Windows.Forms.Label
    Public WithEvents _Shape1_3 As System.Windows.Forms.Label
    Public WithEvents _lblHead_3 As System.Windows.Forms.Label
    Public WithEvents _Shape1_4 As System.Windows.Forms.Label
    Public WithEvents _lblHead_4 As System.Windows.Forms.Label
    Public WithEvents _Shape1_6 As System.Windows.Forms.Label
    Public WithEvents Shape1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents chkPrinter As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblHead As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
End Class
