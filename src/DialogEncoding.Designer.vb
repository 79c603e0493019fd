<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogEncoding
    Inherits System.Windows.Forms.Form

    'Form-Overrides slutar bero på komponentförteckningen.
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

    'Krävs av Windows Form-designern
    Private components As System.ComponentModel.IContainer

    'OBS: Följande procedur krävs av Windows Form-Designer
    'Kan ändras med hjälp av Windows Form-designern.  
    'Ändra det inte med hjälp av kodredigeraren.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.radioUnicode = New System.Windows.Forms.RadioButton
        Me.radioSwe = New System.Windows.Forms.RadioButton
        Me.radioThisEncoding = New System.Windows.Forms.RadioButton
        Me.cboEnc = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'radioUnicode
        '
        Me.radioUnicode.AutoSize = True
        Me.radioUnicode.Checked = True
        Me.radioUnicode.Location = New System.Drawing.Point(8, 8)
        Me.radioUnicode.Name = "radioUnicode"
        Me.radioUnicode.Size = New System.Drawing.Size(165, 17)
        Me.radioUnicode.TabIndex = 0
        Me.radioUnicode.TabStop = True
        Me.radioUnicode.Text = "International Unicode (UTF-8)"
        Me.radioUnicode.UseVisualStyleBackColor = True
        '
        'radioSwe
        '
        Me.radioSwe.AutoSize = True
        Me.radioSwe.Location = New System.Drawing.Point(8, 32)
        Me.radioSwe.Name = "radioSwe"
        Me.radioSwe.Size = New System.Drawing.Size(120, 17)
        Me.radioSwe.TabIndex = 1
        Me.radioSwe.Text = "Latin 1 (ISO-8859-1)"
        Me.radioSwe.UseVisualStyleBackColor = True
        '
        'radioThisEncoding
        '
        Me.radioThisEncoding.AutoSize = True
        Me.radioThisEncoding.Location = New System.Drawing.Point(8, 56)
        Me.radioThisEncoding.Name = "radioThisEncoding"
        Me.radioThisEncoding.Size = New System.Drawing.Size(63, 17)
        Me.radioThisEncoding.TabIndex = 2
        Me.radioThisEncoding.Text = "Custom:"
        Me.radioThisEncoding.UseVisualStyleBackColor = True
        '
        'cboEnc
        '
        Me.cboEnc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEnc.FormattingEnabled = True
        Me.cboEnc.Location = New System.Drawing.Point(24, 76)
        Me.cboEnc.MaxDropDownItems = 16
        Me.cboEnc.Name = "cboEnc"
        Me.cboEnc.Size = New System.Drawing.Size(372, 21)
        Me.cboEnc.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(240, 116)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(320, 116)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'DialogEncoding
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(404, 148)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboEnc)
        Me.Controls.Add(Me.radioThisEncoding)
        Me.Controls.Add(Me.radioSwe)
        Me.Controls.Add(Me.radioUnicode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogEncoding"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Text encoding"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents radioUnicode As System.Windows.Forms.RadioButton
    Friend WithEvents radioSwe As System.Windows.Forms.RadioButton
    Friend WithEvents radioThisEncoding As System.Windows.Forms.RadioButton
	Friend WithEvents cboEnc As System.Windows.Forms.ComboBox
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
