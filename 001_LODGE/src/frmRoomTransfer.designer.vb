Partial Class frmRoomTransfer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents cmbsearch As System.Windows.Forms.ComboBox
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents lvtran As AxMSComctlLib.AxListView
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents lvroom As AxMSComctlLib.AxListView
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents tot As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblGNo As System.Windows.Forms.Label
    Public WithEvents totalpayable As System.Windows.Forms.Label
    Public WithEvents TransDate As System.Windows.Forms.Label
    Public WithEvents RTNo As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblRoomNo As System.Windows.Forms.Label
    Public WithEvents totalcharj As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRoomTransfer))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Command2 = New System.Windows.Forms.Button
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.Command1 = New System.Windows.Forms.Button
        Me.cmbsearch = New System.Windows.Forms.ComboBox
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.lvtran = New AxMSComctlLib.AxListView
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.lvroom = New AxMSComctlLib.AxListView
        Me.tot = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblGNo = New System.Windows.Forms.Label
        Me.totalpayable = New System.Windows.Forms.Label
        Me.TransDate = New System.Windows.Forms.Label
        Me.RTNo = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblRoomNo = New System.Windows.Forms.Label
        Me.totalcharj = New System.Windows.Forms.Label
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.lvtran, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.lvroom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(496, 176)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(89, 25)
        Me.Command2.TabIndex = 19
        Me.Command2.Text = "Exit"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Command1)
        Me.Frame3.Controls.Add(Me.cmbsearch)
        Me.Frame3.Controls.Add(Me.Combo1)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 160)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(585, 49)
        Me.Frame3.TabIndex = 13
        Me.Frame3.TabStop = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(400, 16)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(89, 25)
        Me.Command1.TabIndex = 18
        Me.Command1.Text = "Show All"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmbsearch
        '
        Me.cmbsearch.BackColor = System.Drawing.Color.White
        Me.cmbsearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbsearch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbsearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbsearch.Items.AddRange(New Object() {"Guest ID", "Room No.", "Room Trans. No."})
        Me.cmbsearch.Location = New System.Drawing.Point(64, 16)
        Me.cmbsearch.Name = "cmbsearch"
        Me.cmbsearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbsearch.Size = New System.Drawing.Size(129, 22)
        Me.cmbsearch.TabIndex = 15
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.Color.White
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Location = New System.Drawing.Point(264, 16)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(89, 22)
        Me.Combo1.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(105, 17)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Search by"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(200, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(105, 17)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Search for"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.lvtran)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 8)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(585, 145)
        Me.Frame2.TabIndex = 11
        Me.Frame2.TabStop = False
        '
        'lvtran
        '
        Me.lvtran.Location = New System.Drawing.Point(8, 16)
        Me.lvtran.Name = "lvtran"
        Me.lvtran.OcxState = CType(resources.GetObject("lvtran.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lvtran.Size = New System.Drawing.Size(569, 121)
        Me.lvtran.TabIndex = 12
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lvroom)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 216)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(585, 281)
        Me.Frame1.TabIndex = 9
        Me.Frame1.TabStop = False
        '
        'lvroom
        '
        Me.lvroom.Location = New System.Drawing.Point(8, 16)
        Me.lvroom.Name = "lvroom"
        Me.lvroom.OcxState = CType(resources.GetObject("lvroom.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lvroom.Size = New System.Drawing.Size(569, 257)
        Me.lvroom.TabIndex = 10
        '
        'tot
        '
        Me.tot.BackColor = System.Drawing.SystemColors.Control
        Me.tot.Cursor = System.Windows.Forms.Cursors.Default
        Me.tot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tot.Location = New System.Drawing.Point(624, 416)
        Me.tot.Name = "tot"
        Me.tot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tot.Size = New System.Drawing.Size(81, 25)
        Me.tot.TabIndex = 21
        Me.tot.Text = "Label3"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(624, 384)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(81, 25)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "transcode"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(624, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(81, 25)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "date_now"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblGNo
        '
        Me.lblGNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblGNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGNo.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGNo.Location = New System.Drawing.Point(624, 256)
        Me.lblGNo.Name = "lblGNo"
        Me.lblGNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGNo.Size = New System.Drawing.Size(81, 25)
        Me.lblGNo.TabIndex = 7
        Me.lblGNo.Text = "lblGNo"
        Me.lblGNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'totalpayable
        '
        Me.totalpayable.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.totalpayable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.totalpayable.Cursor = System.Windows.Forms.Cursors.Default
        Me.totalpayable.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totalpayable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.totalpayable.Location = New System.Drawing.Point(624, 320)
        Me.totalpayable.Name = "totalpayable"
        Me.totalpayable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.totalpayable.Size = New System.Drawing.Size(81, 25)
        Me.totalpayable.TabIndex = 6
        Me.totalpayable.Text = "totpay"
        Me.totalpayable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TransDate
        '
        Me.TransDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TransDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TransDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.TransDate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TransDate.Location = New System.Drawing.Point(624, 288)
        Me.TransDate.Name = "TransDate"
        Me.TransDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TransDate.Size = New System.Drawing.Size(81, 25)
        Me.TransDate.TabIndex = 5
        Me.TransDate.Text = "TransDate"
        Me.TransDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RTNo
        '
        Me.RTNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RTNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RTNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.RTNo.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RTNo.Location = New System.Drawing.Point(624, 352)
        Me.RTNo.Name = "RTNo"
        Me.RTNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RTNo.Size = New System.Drawing.Size(81, 25)
        Me.RTNo.TabIndex = 4
        Me.RTNo.Text = "rtno"
        Me.RTNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(624, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(81, 25)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = " transferred @ room "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(624, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(81, 25)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "room_no"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRoomNo
        '
        Me.lblRoomNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblRoomNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRoomNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRoomNo.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoomNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRoomNo.Location = New System.Drawing.Point(624, 96)
        Me.lblRoomNo.Name = "lblRoomNo"
        Me.lblRoomNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRoomNo.Size = New System.Drawing.Size(81, 25)
        Me.lblRoomNo.TabIndex = 1
        Me.lblRoomNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'totalcharj
        '
        Me.totalcharj.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.totalcharj.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.totalcharj.Cursor = System.Windows.Forms.Cursors.Default
        Me.totalcharj.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.totalcharj.ForeColor = System.Drawing.SystemColors.ControlText
        Me.totalcharj.Location = New System.Drawing.Point(624, 224)
        Me.totalcharj.Name = "totalcharj"
        Me.totalcharj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.totalcharj.Size = New System.Drawing.Size(81, 25)
        Me.totalcharj.TabIndex = 0
        Me.totalcharj.Text = "totalcharj"
        Me.totalcharj.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmRoomTransfer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(602, 507)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.tot)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblGNo)
        Me.Controls.Add(Me.totalpayable)
        Me.Controls.Add(Me.TransDate)
        Me.Controls.Add(Me.RTNo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblRoomNo)
        Me.Controls.Add(Me.totalcharj)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRoomTransfer"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transfer"
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        CType(Me.lvtran, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        CType(Me.lvroom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
