<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLOG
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
        Me.Btn1 = New System.Windows.Forms.Button()
        Me.Btn2 = New System.Windows.Forms.Button()
        Me.Rbt1 = New System.Windows.Forms.RadioButton()
        Me.Rbt2 = New System.Windows.Forms.RadioButton()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Txt1 = New System.Windows.Forms.TextBox()
        Me.Cbx1 = New System.Windows.Forms.CheckBox()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Txt2 = New System.Windows.Forms.TextBox()
        Me.Txt6 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Btn1
        '
        Me.Btn1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn1.Location = New System.Drawing.Point(12, 133)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(75, 21)
        Me.Btn1.TabIndex = 13
        Me.Btn1.Tag = "0026"
        Me.Btn1.Text = "0026"
        Me.Btn1.UseVisualStyleBackColor = True
        '
        'Btn2
        '
        Me.Btn2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn2.Location = New System.Drawing.Point(93, 133)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(75, 21)
        Me.Btn2.TabIndex = 14
        Me.Btn2.Tag = "0027"
        Me.Btn2.Text = "0027"
        Me.Btn2.UseVisualStyleBackColor = True
        '
        'Rbt1
        '
        Me.Rbt1.AutoSize = True
        Me.Rbt1.Checked = True
        Me.Rbt1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Rbt1.Location = New System.Drawing.Point(12, 12)
        Me.Rbt1.Name = "Rbt1"
        Me.Rbt1.Size = New System.Drawing.Size(48, 17)
        Me.Rbt1.TabIndex = 3
        Me.Rbt1.TabStop = True
        Me.Rbt1.Tag = "0030"
        Me.Rbt1.Text = "0030"
        Me.Rbt1.UseVisualStyleBackColor = True
        '
        'Rbt2
        '
        Me.Rbt2.AutoSize = True
        Me.Rbt2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Rbt2.Location = New System.Drawing.Point(12, 35)
        Me.Rbt2.Name = "Rbt2"
        Me.Rbt2.Size = New System.Drawing.Size(48, 17)
        Me.Rbt2.TabIndex = 4
        Me.Rbt2.Tag = "0031"
        Me.Rbt2.Text = "0031"
        Me.Rbt2.UseVisualStyleBackColor = True
        '
        'Lbl5
        '
        Me.Lbl5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl5.Location = New System.Drawing.Point(12, 226)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(309, 152)
        Me.Lbl5.TabIndex = 15
        Me.Lbl5.Text = "Lbl1"
        '
        'Lbl2
        '
        Me.Lbl2.AutoSize = True
        Me.Lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl2.Location = New System.Drawing.Point(174, 83)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl2.Size = New System.Drawing.Size(31, 13)
        Me.Lbl2.TabIndex = 203
        Me.Lbl2.Tag = "0106"
        Me.Lbl2.Text = "0073"
        '
        'Lbl1
        '
        Me.Lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl1.Location = New System.Drawing.Point(9, 83)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(68, 13)
        Me.Lbl1.TabIndex = 202
        Me.Lbl1.Tag = "0106"
        Me.Lbl1.Text = "0149"
        '
        'Txt1
        '
        Me.Txt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt1.Location = New System.Drawing.Point(93, 81)
        Me.Txt1.MaxLength = 10
        Me.Txt1.Name = "Txt1"
        Me.Txt1.Size = New System.Drawing.Size(75, 20)
        Me.Txt1.TabIndex = 201
        Me.Txt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cbx1
        '
        Me.Cbx1.AutoSize = True
        Me.Cbx1.Location = New System.Drawing.Point(11, 58)
        Me.Cbx1.Name = "Cbx1"
        Me.Cbx1.Size = New System.Drawing.Size(49, 17)
        Me.Cbx1.TabIndex = 204
        Me.Cbx1.Text = "Male"
        Me.Cbx1.UseVisualStyleBackColor = True
        '
        'Lbl4
        '
        Me.Lbl4.AutoSize = True
        Me.Lbl4.Location = New System.Drawing.Point(174, 109)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.Size = New System.Drawing.Size(31, 13)
        Me.Lbl4.TabIndex = 207
        Me.Lbl4.Tag = "0109"
        Me.Lbl4.Text = "0109"
        '
        'Lbl3
        '
        Me.Lbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl3.Location = New System.Drawing.Point(9, 109)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(68, 13)
        Me.Lbl3.TabIndex = 206
        Me.Lbl3.Tag = "0106"
        Me.Lbl3.Text = "0106"
        '
        'Txt2
        '
        Me.Txt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt2.Location = New System.Drawing.Point(93, 107)
        Me.Txt2.MaxLength = 3
        Me.Txt2.Name = "Txt2"
        Me.Txt2.Size = New System.Drawing.Size(75, 20)
        Me.Txt2.TabIndex = 205
        Me.Txt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt6
        '
        Me.Txt6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Txt6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt6.Location = New System.Drawing.Point(12, 160)
        Me.Txt6.Multiline = True
        Me.Txt6.Name = "Txt6"
        Me.Txt6.ReadOnly = True
        Me.Txt6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt6.Size = New System.Drawing.Size(309, 63)
        Me.Txt6.TabIndex = 208
        Me.Txt6.TabStop = False
        Me.Txt6.Tag = "0055"
        Me.Txt6.Text = "0055"
        '
        'FrmLOG
        '
        Me.AcceptButton = Me.Btn1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btn2
        Me.ClientSize = New System.Drawing.Size(332, 388)
        Me.Controls.Add(Me.Txt6)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Txt2)
        Me.Controls.Add(Me.Cbx1)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Txt1)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.Btn2)
        Me.Controls.Add(Me.Rbt1)
        Me.Controls.Add(Me.Rbt2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLOG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "0044"
        Me.Text = "0044"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn1 As System.Windows.Forms.Button
    Friend WithEvents Btn2 As System.Windows.Forms.Button
    Friend WithEvents Rbt1 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbt2 As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl5 As System.Windows.Forms.Label
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents Txt1 As System.Windows.Forms.TextBox
    Friend WithEvents Cbx1 As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents Txt2 As TextBox
    Friend WithEvents Txt6 As TextBox
End Class
