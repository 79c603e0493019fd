<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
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
        Me.toolStrip = New System.Windows.Forms.ToolStrip
        Me.btnOpen = New System.Windows.Forms.ToolStripButton
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.lblMove = New System.Windows.Forms.ToolStripLabel
        Me.txtMove = New System.Windows.Forms.ToolStripTextBox
        Me.btnMove = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.lblShift = New System.Windows.Forms.ToolStripLabel
        Me.txtShift = New System.Windows.Forms.ToolStripTextBox
        Me.btnEarlier = New System.Windows.Forms.ToolStripButton
        Me.btnLater = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.lblScale = New System.Windows.Forms.ToolStripLabel
        Me.txtScale = New System.Windows.Forms.ToolStripTextBox
        Me.btnScaleUp = New System.Windows.Forms.ToolStripButton
        Me.btnScaleDown = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.lblZoom = New System.Windows.Forms.ToolStripLabel
        Me.cboZoom = New System.Windows.Forms.ToolStripComboBox
        Me.lvCaptions = New System.Windows.Forms.ListView
        Me.colNumber = New System.Windows.Forms.ColumnHeader
        Me.colTimeIn = New System.Windows.Forms.ColumnHeader
        Me.colTimeOut = New System.Windows.Forms.ColumnHeader
        Me.colLength = New System.Windows.Forms.ColumnHeader
        Me.colText = New System.Windows.Forms.ColumnHeader
        Me.picTimeline = New System.Windows.Forms.PictureBox
        Me.hsbTimeline = New System.Windows.Forms.HScrollBar
        Me.statusStrip = New System.Windows.Forms.StatusStrip
        Me.lblWidest = New System.Windows.Forms.ToolStripStatusLabel
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog
        Me.toolStrip.SuspendLayout()
        CType(Me.picTimeline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.statusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolStrip
        '
        Me.toolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOpen, Me.btnSave, Me.toolStripSeparator1, Me.lblMove, Me.txtMove, Me.btnMove, Me.toolStripSeparator2, Me.lblShift, Me.txtShift, Me.btnEarlier, Me.btnLater, Me.toolStripSeparator3, Me.lblScale, Me.txtScale, Me.btnScaleUp, Me.btnScaleDown, Me.toolStripSeparator4, Me.lblZoom, Me.cboZoom})
        Me.toolStrip.Location = New System.Drawing.Point(0, 0)
        Me.toolStrip.Name = "toolStrip"
        Me.toolStrip.Size = New System.Drawing.Size(900, 25)
        Me.toolStrip.TabIndex = 0
        '
        'btnOpen
        '
        Me.btnOpen.Image = Global.SrtTool.My.Resources.Resources.openHS
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(56, 22)
        Me.btnOpen.Text = "Open"
        '
        'btnSave
        '
        Me.btnSave.Image = Global.SrtTool.My.Resources.Resources.saveHS
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(51, 22)
        Me.btnSave.Text = "Save"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'lblMove
        '
        Me.lblMove.Name = "lblMove"
        Me.lblMove.Size = New System.Drawing.Size(57, 22)
        Me.lblMove.Text = "Move ms:"
        '
        'txtMove
        '
        Me.txtMove.Name = "txtMove"
        Me.txtMove.Size = New System.Drawing.Size(70, 25)
        Me.txtMove.Text = "0"
        '
        'btnMove
        '
        Me.btnMove.Name = "btnMove"
        Me.btnMove.Size = New System.Drawing.Size(41, 22)
        Me.btnMove.Text = "Move"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'lblShift
        '
        Me.lblShift.Name = "lblShift"
        Me.lblShift.Size = New System.Drawing.Size(45, 22)
        Me.lblShift.Text = "Shift s:"
        '
        'txtShift
        '
        Me.txtShift.Name = "txtShift"
        Me.txtShift.Size = New System.Drawing.Size(40, 25)
        Me.txtShift.Text = "1"
        '
        'btnEarlier
        '
        Me.btnEarlier.Image = Global.SrtTool.My.Resources.Resources._112_LeftArrowShort_Green_16x16_72
        Me.btnEarlier.Name = "btnEarlier"
        Me.btnEarlier.Size = New System.Drawing.Size(62, 22)
        Me.btnEarlier.Text = "Earlier"
        '
        'btnLater
        '
        Me.btnLater.Image = Global.SrtTool.My.Resources.Resources._112_RightArrowShort_Green_16x16_72
        Me.btnLater.Name = "btnLater"
        Me.btnLater.Size = New System.Drawing.Size(53, 22)
        Me.btnLater.Text = "Later"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'lblScale
        '
        Me.lblScale.Name = "lblScale"
        Me.lblScale.Size = New System.Drawing.Size(51, 22)
        Me.lblScale.Text = "Scale %:"
        '
        'txtScale
        '
        Me.txtScale.Name = "txtScale"
        Me.txtScale.Size = New System.Drawing.Size(40, 25)
        Me.txtScale.Text = "1"
        '
        'btnScaleUp
        '
        Me.btnScaleUp.Name = "btnScaleUp"
        Me.btnScaleUp.Size = New System.Drawing.Size(26, 22)
        Me.btnScaleUp.Text = "Up"
        '
        'btnScaleDown
        '
        Me.btnScaleDown.Name = "btnScaleDown"
        Me.btnScaleDown.Size = New System.Drawing.Size(42, 22)
        Me.btnScaleDown.Text = "Down"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'lblZoom
        '
        Me.lblZoom.Name = "lblZoom"
        Me.lblZoom.Size = New System.Drawing.Size(67, 22)
        Me.lblZoom.Text = "Zoom px/s:"
        '
        'cboZoom
        '
        Me.cboZoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboZoom.Items.AddRange(New Object() {"1", "2", "5", "10", "20", "50", "100"})
        Me.cboZoom.Name = "cboZoom"
        Me.cboZoom.Size = New System.Drawing.Size(60, 25)
        '
        'lvCaptions
        '
        Me.lvCaptions.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colNumber, Me.colTimeIn, Me.colTimeOut, Me.colLength, Me.colText})
        Me.lvCaptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvCaptions.FullRowSelect = True
        Me.lvCaptions.HideSelection = False
        Me.lvCaptions.Location = New System.Drawing.Point(0, 25)
        Me.lvCaptions.Name = "lvCaptions"
        Me.lvCaptions.Size = New System.Drawing.Size(900, 431)
        Me.lvCaptions.TabIndex = 1
        Me.lvCaptions.UseCompatibleStateImageBehavior = False
        Me.lvCaptions.View = System.Windows.Forms.View.Details
        '
        'colNumber
        '
        Me.colNumber.Text = "#"
        Me.colNumber.Width = 50
        '
        'colTimeIn
        '
        Me.colTimeIn.Text = "Time in"
        Me.colTimeIn.Width = 90
        '
        'colTimeOut
        '
        Me.colTimeOut.Text = "Time out"
        Me.colTimeOut.Width = 90
        '
        'colLength
        '
        Me.colLength.Text = "Length (ms)"
        Me.colLength.Width = 80
        '
        'colText
        '
        Me.colText.Text = "Text"
        Me.colText.Width = 450
        '
        'picTimeline
        '
        Me.picTimeline.BackColor = System.Drawing.Color.White
        Me.picTimeline.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.picTimeline.Location = New System.Drawing.Point(0, 456)
        Me.picTimeline.Name = "picTimeline"
        Me.picTimeline.Size = New System.Drawing.Size(900, 60)
        Me.picTimeline.TabIndex = 2
        Me.picTimeline.TabStop = False
        '
        'hsbTimeline
        '
        Me.hsbTimeline.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.hsbTimeline.Location = New System.Drawing.Point(0, 516)
        Me.hsbTimeline.Name = "hsbTimeline"
        Me.hsbTimeline.Size = New System.Drawing.Size(900, 17)
        Me.hsbTimeline.TabIndex = 3
        '
        'statusStrip
        '
        Me.statusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblWidest})
        Me.statusStrip.Location = New System.Drawing.Point(0, 533)
        Me.statusStrip.Name = "statusStrip"
        Me.statusStrip.Size = New System.Drawing.Size(900, 22)
        Me.statusStrip.TabIndex = 4
        '
        'lblWidest
        '
        Me.lblWidest.Name = "lblWidest"
        Me.lblWidest.Size = New System.Drawing.Size(0, 17)
        '
        'dlgOpen
        '
        Me.dlgOpen.CheckFileExists = False
        Me.dlgOpen.Filter = "SRT files (*.srt)|*.srt|All files (*.*)|*.*"
        '
        'dlgSave
        '
        Me.dlgSave.DefaultExt = "srt"
        Me.dlgSave.Filter = "SRT files (*.srt)|*.srt|All files (*.*)|*.*"
        '
        'MainWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 555)
        Me.Controls.Add(Me.lvCaptions)
        Me.Controls.Add(Me.picTimeline)
        Me.Controls.Add(Me.hsbTimeline)
        Me.Controls.Add(Me.statusStrip)
        Me.Controls.Add(Me.toolStrip)
        Me.Name = "MainWindow"
        Me.Text = "SrtTool"
        Me.toolStrip.ResumeLayout(False)
        Me.toolStrip.PerformLayout()
        CType(Me.picTimeline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.statusStrip.ResumeLayout(False)
        Me.statusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblMove As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtMove As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnMove As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblShift As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtShift As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnEarlier As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLater As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblScale As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtScale As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnScaleUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnScaleDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblZoom As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboZoom As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lvCaptions As System.Windows.Forms.ListView
    Friend WithEvents colNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTimeIn As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTimeOut As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLength As System.Windows.Forms.ColumnHeader
    Friend WithEvents colText As System.Windows.Forms.ColumnHeader
    Friend WithEvents picTimeline As System.Windows.Forms.PictureBox
    Friend WithEvents hsbTimeline As System.Windows.Forms.HScrollBar
    Friend WithEvents statusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents lblWidest As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
End Class
