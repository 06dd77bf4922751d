<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btnSave = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.picBottomAd = New System.Windows.Forms.PictureBox()
        Me.picRightAd = New System.Windows.Forms.PictureBox()
        Me.picLeftAd = New System.Windows.Forms.PictureBox()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.txtGoal = New System.Windows.Forms.TextBox()
        Me.dteTargetDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grdActionSteps = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.txtMotivation = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDummy = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.picBottomAd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRightAd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLeftAd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.grdActionSteps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.LightGreen
        Me.btnSave.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.btnSave.Location = New System.Drawing.Point(300, 446)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(133, 36)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "SAVE"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1089, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.OptionsToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'picBottomAd
        '
        Me.picBottomAd.Location = New System.Drawing.Point(181, 545)
        Me.picBottomAd.Name = "picBottomAd"
        Me.picBottomAd.Size = New System.Drawing.Size(728, 90)
        Me.picBottomAd.TabIndex = 438
        Me.picBottomAd.TabStop = False
        '
        'picRightAd
        '
        Me.picRightAd.Location = New System.Drawing.Point(919, 35)
        Me.picRightAd.Name = "picRightAd"
        Me.picRightAd.Size = New System.Drawing.Size(160, 600)
        Me.picRightAd.TabIndex = 439
        Me.picRightAd.TabStop = False
        '
        'picLeftAd
        '
        Me.picLeftAd.Location = New System.Drawing.Point(11, 35)
        Me.picLeftAd.Name = "picLeftAd"
        Me.picLeftAd.Size = New System.Drawing.Size(160, 600)
        Me.picLeftAd.TabIndex = 440
        Me.picLeftAd.TabStop = False
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.txtGoal)
        Me.pnlMain.Controls.Add(Me.dteTargetDate)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.grdActionSteps)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.dteStartDate)
        Me.pnlMain.Controls.Add(Me.txtMotivation)
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.btnSave)
        Me.pnlMain.Controls.Add(Me.txtDummy)
        Me.pnlMain.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMain.Location = New System.Drawing.Point(181, 34)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(728, 510)
        Me.pnlMain.TabIndex = 441
        '
        'txtGoal
        '
        Me.txtGoal.Location = New System.Drawing.Point(49, 109)
        Me.txtGoal.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtGoal.Multiline = True
        Me.txtGoal.Name = "txtGoal"
        Me.txtGoal.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGoal.Size = New System.Drawing.Size(366, 73)
        Me.txtGoal.TabIndex = 33
        '
        'dteTargetDate
        '
        Me.dteTargetDate.CustomFormat = "dddd,MMMM dd, yyyy "
        Me.dteTargetDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dteTargetDate.Location = New System.Drawing.Point(220, 43)
        Me.dteTargetDate.Name = "dteTargetDate"
        Me.dteTargetDate.Size = New System.Drawing.Size(138, 25)
        Me.dteTargetDate.TabIndex = 31
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(217, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 17)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Target Date:"
        '
        'grdActionSteps
        '
        Me.grdActionSteps.BackgroundColor = System.Drawing.Color.AntiqueWhite
        Me.grdActionSteps.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdActionSteps.ColumnHeadersVisible = False
        Me.grdActionSteps.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdActionSteps.DefaultCellStyle = DataGridViewCellStyle1
        Me.grdActionSteps.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdActionSteps.Location = New System.Drawing.Point(49, 216)
        Me.grdActionSteps.Name = "grdActionSteps"
        Me.grdActionSteps.RowHeadersVisible = False
        Me.grdActionSteps.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdActionSteps.Size = New System.Drawing.Size(366, 199)
        Me.grdActionSteps.TabIndex = 3
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.HeaderText = "Todo"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(46, 196)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 17)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Action Steps:"
        '
        'dteStartDate
        '
        Me.dteStartDate.CustomFormat = "dddd,MMMM dd, yyyy "
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dteStartDate.Location = New System.Drawing.Point(49, 43)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(138, 25)
        Me.dteStartDate.TabIndex = 1
        '
        'txtMotivation
        '
        Me.txtMotivation.Location = New System.Drawing.Point(457, 108)
        Me.txtMotivation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMotivation.Multiline = True
        Me.txtMotivation.Name = "txtMotivation"
        Me.txtMotivation.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMotivation.Size = New System.Drawing.Size(223, 307)
        Me.txtMotivation.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(454, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 17)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Motivation:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(46, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 17)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "My Goal:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(46, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 17)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Start Date:"
        '
        'txtDummy
        '
        Me.txtDummy.Location = New System.Drawing.Point(509, 140)
        Me.txtDummy.Name = "txtDummy"
        Me.txtDummy.Size = New System.Drawing.Size(34, 25)
        Me.txtDummy.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1089, 645)
        Me.Controls.Add(Me.picLeftAd)
        Me.Controls.Add(Me.picRightAd)
        Me.Controls.Add(Me.picBottomAd)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.pnlMain)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Goal Planner"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.picBottomAd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRightAd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLeftAd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.grdActionSteps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnSave As Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents OptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents picBottomAd As PictureBox
    Friend WithEvents picRightAd As PictureBox
    Friend WithEvents picLeftAd As PictureBox
    Friend WithEvents pnlMain As Panel
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label4 As Label
    Friend WithEvents txtMotivation As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents grdActionSteps As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents Label2 As Label
    Friend WithEvents dteStartDate As DateTimePicker
    Friend WithEvents txtDummy As TextBox
    Friend WithEvents dteTargetDate As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents txtGoal As TextBox
End Class
