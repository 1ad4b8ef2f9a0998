Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        DataGridViewTextBoxColumn446.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn447.HeaderText = "3"
        DataGridViewTextBoxColumn447.Name = "DataGridViewTextBoxColumn447"
        DataGridViewTextBoxColumn447.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn448.HeaderText = "3"
        DataGridViewTextBoxColumn448.Name = "DataGridViewTextBoxColumn448"
        DataGridViewTextBoxColumn448.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn452.HeaderText = "3"
        DataGridViewTextBoxColumn452.Name = "DataGridViewTextBoxColumn452"
        DataGridViewTextBoxColumn452.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn453.HeaderText = "3"
        DataGridViewTextBoxColumn453.Name = "DataGridViewTextBoxColumn453"
        DataGridViewTextBoxColumn453.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn454.HeaderText = "3"
        DataGridViewTextBoxColumn454.Name = "DataGridViewTextBoxColumn454"
        DataGridViewTextBoxColumn454.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn455.HeaderText = "3"
        DataGridViewTextBoxColumn455.Name = "DataGridViewTextBoxColumn455"
        DataGridViewTextBoxColumn455.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn456.HeaderText = "3"
        DataGridViewTextBoxColumn456.Name = "DataGridViewTextBoxColumn456"
        DataGridViewTextBoxColumn456.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn457.HeaderText = "3"
        DataGridViewTextBoxColumn457.Name = "DataGridViewTextBoxColumn457"
        DataGridViewTextBoxColumn457.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn458.HeaderText = "3"
        DataGridViewTextBoxColumn458.Name = "DataGridViewTextBoxColumn458"
        DataGridViewTextBoxColumn458.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn459.HeaderText = "3"
        DataGridViewTextBoxColumn459.Name = "DataGridViewTextBoxColumn459"
        DataGridViewTextBoxColumn459.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn460.HeaderText = "3"
        DataGridViewTextBoxColumn460.Name = "DataGridViewTextBoxColumn460"
        DataGridViewTextBoxColumn460.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn461.HeaderText = "3"
        DataGridViewTextBoxColumn461.Name = "DataGridViewTextBoxColumn461"
        DataGridViewTextBoxColumn461.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn462.HeaderText = "3"
        DataGridViewTextBoxColumn462.Name = "DataGridViewTextBoxColumn462"
        DataGridViewTextBoxColumn462.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn463.HeaderText = "3"
        DataGridViewTextBoxColumn463.Name = "DataGridViewTextBoxColumn463"
        DataGridViewTextBoxColumn463.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn464.HeaderText = "3"
        DataGridViewTextBoxColumn464.Name = "DataGridViewTextBoxColumn464"
        DataGridViewTextBoxColumn464.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn465.HeaderText = "3"
        DataGridViewTextBoxColumn465.Name = "DataGridViewTextBoxColumn465"
        DataGridViewTextBoxColumn465.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn466.HeaderText = "3"
        DataGridViewTextBoxColumn466.Name = "DataGridViewTextBoxColumn466"
        DataGridViewTextBoxColumn466.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn467.HeaderText = "3"
        DataGridViewTextBoxColumn467.Name = "DataGridViewTextBoxColumn467"
        DataGridViewTextBoxColumn467.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn468.HeaderText = "3"
        DataGridViewTextBoxColumn468.Name = "DataGridViewTextBoxColumn468"
        DataGridViewTextBoxColumn468.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn469.HeaderText = "3"
        DataGridViewTextBoxColumn469.Name = "DataGridViewTextBoxColumn469"
        DataGridViewTextBoxColumn469.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn479.HeaderText = "3"
        DataGridViewTextBoxColumn479.Name = "DataGridViewTextBoxColumn479"
        DataGridViewTextBoxColumn479.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn480.HeaderText = "3"
        DataGridViewTextBoxColumn480.Name = "DataGridViewTextBoxColumn480"
        DataGridViewTextBoxColumn480.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn481.HeaderText = "3"
        DataGridViewTextBoxColumn481.Name = "DataGridViewTextBoxColumn481"
        DataGridViewTextBoxColumn481.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn482.HeaderText = "3"
        DataGridViewTextBoxColumn482.Name = "DataGridViewTextBoxColumn482"
        DataGridViewTextBoxColumn482.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn483.HeaderText = "3"
        DataGridViewTextBoxColumn483.Name = "DataGridViewTextBoxColumn483"
        DataGridViewTextBoxColumn483.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn484.HeaderText = "3"
        DataGridViewTextBoxColumn484.Name = "DataGridViewTextBoxColumn484"
        DataGridViewTextBoxColumn484.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn485.HeaderText = "3"
        DataGridViewTextBoxColumn485.Name = "DataGridViewTextBoxColumn485"
        DataGridViewTextBoxColumn485.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn486.HeaderText = "3"
        DataGridViewTextBoxColumn486.Name = "DataGridViewTextBoxColumn486"
        DataGridViewTextBoxColumn486.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn487.HeaderText = "3"
        DataGridViewTextBoxColumn487.Name = "DataGridViewTextBoxColumn487"
        DataGridViewTextBoxColumn487.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn488.HeaderText = "3"
        DataGridViewTextBoxColumn488.Name = "DataGridViewTextBoxColumn488"
        DataGridViewTextBoxColumn488.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn489.HeaderText = "3"
        DataGridViewTextBoxColumn489.Name = "DataGridViewTextBoxColumn489"
        DataGridViewTextBoxColumn489.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn490.HeaderText = "3"
        DataGridViewTextBoxColumn490.Name = "DataGridViewTextBoxColumn490"
        DataGridViewTextBoxColumn490.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn491.HeaderText = "3"
        DataGridViewTextBoxColumn491.Name = "DataGridViewTextBoxColumn491"
        DataGridViewTextBoxColumn491.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn492.HeaderText = "3"
        DataGridViewTextBoxColumn492.Name = "DataGridViewTextBoxColumn492"
        DataGridViewTextBoxColumn492.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn493.HeaderText = "3"
        DataGridViewTextBoxColumn493.Name = "DataGridViewTextBoxColumn493"
        DataGridViewTextBoxColumn493.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn494.HeaderText = "3"
        DataGridViewTextBoxColumn494.Name = "DataGridViewTextBoxColumn494"
        DataGridViewTextBoxColumn494.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn495.HeaderText = "3"
        DataGridViewTextBoxColumn495.Name = "DataGridViewTextBoxColumn495"
        DataGridViewTextBoxColumn495.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn496.HeaderText = "3"
        DataGridViewTextBoxColumn496.Name = "DataGridViewTextBoxColumn496"
        DataGridViewTextBoxColumn496.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn497.HeaderText = "3"
        DataGridViewTextBoxColumn497.Name = "DataGridViewTextBoxColumn497"
        DataGridViewTextBoxColumn497.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn498.HeaderText = "3"
        DataGridViewTextBoxColumn498.Name = "DataGridViewTextBoxColumn498"
        DataGridViewTextBoxColumn498.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn499.HeaderText = "3"
        DataGridViewTextBoxColumn499.Name = "DataGridViewTextBoxColumn499"
        DataGridViewTextBoxColumn499.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn500.HeaderText = "3"
        DataGridViewTextBoxColumn500.Name = "DataGridViewTextBoxColumn500"
        DataGridViewTextBoxColumn500.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn501.HeaderText = "3"
        DataGridViewTextBoxColumn501.Name = "DataGridViewTextBoxColumn501"
        DataGridViewTextBoxColumn501.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn502.HeaderText = "3"
        DataGridViewTextBoxColumn502.Name = "DataGridViewTextBoxColumn502"
        DataGridViewTextBoxColumn502.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1231, 708)
        Me.Controls.Add(Me.lblPath)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.ShapeGridBorder)
        Me.Controls.Add(Me.lblLoad)
        Me.Controls.Add(Me.LblCompany)
        Me.Controls.Add(Me.lblToday)
        Me.Controls.Add(Me.cmdBanquet)
        Me.Controls.Add(Me.cmdCalRef)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Combo4)
        Me.Controls.Add(Me.chkDate)
        Me.Controls.Add(Me.chkMonth)
        Me.Controls.Add(Me.ComboYearSelection)
        Me.Controls.Add(Me.ComboMonthSelection)
        Me.Controls.Add(Me.dtStartB)
        Me.Controls.Add(Me.dtEndB)
        Me.Controls.Add(Me.dtTodayB)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(11, 17)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "4LODGE - Lodge Management System "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.mnuViewCalC.ResumeLayout(False)
        Me.mnuViewCalR.ResumeLayout(False)
        Me.mnuViewCal.ResumeLayout(False)
        Me.PanelLoadReports.ResumeLayout(False)
        Me.PanelLoadReports.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCellStatusLegend.ResumeLayout(False)
        Me.pnlCellStatusLegend.PerformLayout()
        Me.ShapeGridBorder.ResumeLayout(False)
        Me.ShapeGridBorder.PerformLayout()
        CType(Me.fill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
