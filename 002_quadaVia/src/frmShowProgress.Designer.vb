<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowProgress
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShowProgress))
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.tbProgress = New System.Windows.Forms.TextBox()
        Me.ProgressBarOverall = New System.Windows.Forms.ProgressBar()
        Me.lblThisItem = New System.Windows.Forms.Label()
        Me.lblOverall = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(12, 68)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(461, 23)
        Me.ProgressBar.TabIndex = 1
        '
        'tbProgress
        '
        Me.tbProgress.Location = New System.Drawing.Point(12, 97)
        Me.tbProgress.Multiline = True
        Me.tbProgress.Name = "tbProgress"
        Me.tbProgress.Size = New System.Drawing.Size(461, 130)
        Me.tbProgress.TabIndex = 2
        '
        'ProgressBarOverall
        '
        Me.ProgressBarOverall.Location = New System.Drawing.Point(12, 22)
        Me.ProgressBarOverall.Name = "ProgressBarOverall"
        Me.ProgressBarOverall.Size = New System.Drawing.Size(461, 23)
        Me.ProgressBarOverall.TabIndex = 3
        '
        'lblThisItem
        '
        Me.lblThisItem.AutoSize = True
        Me.lblThisItem.Location = New System.Drawing.Point(9, 53)
        Me.lblThisItem.Name = "lblThisItem"
        Me.lblThisItem.Size = New System.Drawing.Size(50, 13)
        Me.lblThisItem.TabIndex = 4
        Me.lblThisItem.Text = "This Item"
        '
        'lblOverall
        '
        Me.lblOverall.AutoSize = True
        Me.lblOverall.Location = New System.Drawing.Point(9, 6)
        Me.lblOverall.Name = "lblOverall"
        Me.lblOverall.Size = New System.Drawing.Size(84, 13)
        Me.lblOverall.TabIndex = 5
        Me.lblOverall.Text = "Overall Progress"
        '
        'frmShowProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(488, 233)
        Me.Controls.Add(Me.lblOverall)
        Me.Controls.Add(Me.lblThisItem)
        Me.Controls.Add(Me.ProgressBarOverall)
        Me.Controls.Add(Me.tbProgress)
        Me.Controls.Add(Me.ProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmShowProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "4Pay operation is in progress..."
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents tbProgress As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBarOverall As System.Windows.Forms.ProgressBar
    Friend WithEvents lblThisItem As System.Windows.Forms.Label
    Friend WithEvents lblOverall As System.Windows.Forms.Label
End Class
