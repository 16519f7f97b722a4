<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCAL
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
        Me.Pnl2 = New System.Windows.Forms.Panel()
        Me.Rbt1 = New System.Windows.Forms.RadioButton()
        Me.Rbt4 = New System.Windows.Forms.RadioButton()
        Me.Rbt3 = New System.Windows.Forms.RadioButton()
        Me.Rbt2 = New System.Windows.Forms.RadioButton()
        Me.Btn2 = New System.Windows.Forms.Button()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Btn1 = New System.Windows.Forms.Button()
        Me.Cbx1 = New System.Windows.Forms.CheckBox()
        Me.Txt2 = New System.Windows.Forms.TextBox()
        Me.Txt1 = New System.Windows.Forms.TextBox()
        Me.Txt3 = New System.Windows.Forms.TextBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Pnl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pnl2
        '
        Me.Pnl2.Controls.Add(Me.Rbt1)
        Me.Pnl2.Controls.Add(Me.Rbt4)
        Me.Pnl2.Controls.Add(Me.Rbt3)
        Me.Pnl2.Controls.Add(Me.Rbt2)
        Me.Pnl2.Location = New System.Drawing.Point(16, 41)
        Me.Pnl2.Name = "Pnl2"
        Me.Pnl2.Size = New System.Drawing.Size(537, 94)
        Me.Pnl2.TabIndex = 2
        '
        'Rbt1
        '
        Me.Rbt1.AutoSize = True
        Me.Rbt1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Rbt1.Location = New System.Drawing.Point(7, 2)
        Me.Rbt1.Name = "Rbt1"
        Me.Rbt1.Size = New System.Drawing.Size(48, 17)
        Me.Rbt1.TabIndex = 3
        Me.Rbt1.Tag = "0034"
        Me.Rbt1.Text = "0034"
        Me.Rbt1.UseVisualStyleBackColor = True
        '
        'Rbt4
        '
        Me.Rbt4.AutoSize = True
        Me.Rbt4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Rbt4.Location = New System.Drawing.Point(7, 71)
        Me.Rbt4.Name = "Rbt4"
        Me.Rbt4.Size = New System.Drawing.Size(48, 17)
        Me.Rbt4.TabIndex = 6
        Me.Rbt4.Tag = "0037"
        Me.Rbt4.Text = "0037"
        Me.Rbt4.UseVisualStyleBackColor = True
        '
        'Rbt3
        '
        Me.Rbt3.AutoSize = True
        Me.Rbt3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Rbt3.Location = New System.Drawing.Point(7, 48)
        Me.Rbt3.Name = "Rbt3"
        Me.Rbt3.Size = New System.Drawing.Size(48, 17)
        Me.Rbt3.TabIndex = 5
        Me.Rbt3.Tag = "0036"
        Me.Rbt3.Text = "0036"
        Me.Rbt3.UseVisualStyleBackColor = True
        '
        'Rbt2
        '
        Me.Rbt2.AutoSize = True
        Me.Rbt2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Rbt2.Location = New System.Drawing.Point(7, 25)
        Me.Rbt2.Name = "Rbt2"
        Me.Rbt2.Size = New System.Drawing.Size(48, 17)
        Me.Rbt2.TabIndex = 4
        Me.Rbt2.Tag = "0035"
        Me.Rbt2.Text = "0035"
        Me.Rbt2.UseVisualStyleBackColor = True
        '
        'Btn2
        '
        Me.Btn2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn2.Location = New System.Drawing.Point(117, 166)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Btn2.Size = New System.Drawing.Size(94, 23)
        Me.Btn2.TabIndex = 9
        Me.Btn2.Text = "0027"
        Me.Btn2.UseVisualStyleBackColor = True
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(16, 13)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl1.Size = New System.Drawing.Size(74, 13)
        Me.Lbl1.TabIndex = 54
        Me.Lbl1.Tag = "0032"
        Me.Lbl1.Text = "0032"
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(147, 13)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl2.Size = New System.Drawing.Size(121, 13)
        Me.Lbl2.TabIndex = 55
        Me.Lbl2.Tag = "0033"
        Me.Lbl2.Text = "0033"
        '
        'Btn1
        '
        Me.Btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn1.Location = New System.Drawing.Point(16, 166)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(94, 23)
        Me.Btn1.TabIndex = 8
        Me.Btn1.Tag = "0026"
        Me.Btn1.Text = "0026"
        Me.Btn1.UseVisualStyleBackColor = True
        '
        'Cbx1
        '
        Me.Cbx1.AutoSize = True
        Me.Cbx1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cbx1.Location = New System.Drawing.Point(16, 144)
        Me.Cbx1.Name = "Cbx1"
        Me.Cbx1.Size = New System.Drawing.Size(47, 17)
        Me.Cbx1.TabIndex = 7
        Me.Cbx1.Tag = "0038"
        Me.Cbx1.Text = "0038"
        Me.Cbx1.UseVisualStyleBackColor = True
        '
        'Txt2
        '
        Me.Txt2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Txt2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Txt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt2.Location = New System.Drawing.Point(273, 10)
        Me.Txt2.MaxLength = 4
        Me.Txt2.Name = "Txt2"
        Me.Txt2.Size = New System.Drawing.Size(30, 20)
        Me.Txt2.TabIndex = 1
        '
        'Txt1
        '
        Me.Txt1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Txt1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Txt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt1.Location = New System.Drawing.Point(97, 10)
        Me.Txt1.MaxLength = 4
        Me.Txt1.Name = "Txt1"
        Me.Txt1.Size = New System.Drawing.Size(30, 20)
        Me.Txt1.TabIndex = 0
        '
        'Txt3
        '
        Me.Txt3.BackColor = System.Drawing.SystemColors.Control
        Me.Txt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Txt3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt3.Location = New System.Drawing.Point(15, 195)
        Me.Txt3.Multiline = True
        Me.Txt3.Name = "Txt3"
        Me.Txt3.ReadOnly = True
        Me.Txt3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt3.Size = New System.Drawing.Size(538, 56)
        Me.Txt3.TabIndex = 53
        Me.Txt3.TabStop = False
        Me.Txt3.Tag = "0055"
        Me.Txt3.Text = "0055"
        '
        'Lbl3
        '
        Me.Lbl3.Location = New System.Drawing.Point(309, 13)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(244, 122)
        Me.Lbl3.TabIndex = 57
        Me.Lbl3.Tag = "0148"
        Me.Lbl3.Text = "0148"
        '
        'FrmCAL
        '
        Me.AcceptButton = Me.Btn1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btn2
        Me.ClientSize = New System.Drawing.Size(564, 261)
        Me.Controls.Add(Me.Pnl2)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.Btn2)
        Me.Controls.Add(Me.Cbx1)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Txt1)
        Me.Controls.Add(Me.Txt2)
        Me.Controls.Add(Me.Txt3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCAL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "0045"
        Me.Text = "0045"
        Me.Pnl2.ResumeLayout(False)
        Me.Pnl2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn1 As System.Windows.Forms.Button
    Friend WithEvents Btn2 As System.Windows.Forms.Button
    Friend WithEvents Cbx1 As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents Pnl2 As System.Windows.Forms.Panel
    Friend WithEvents Rbt1 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbt2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbt3 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbt4 As System.Windows.Forms.RadioButton
    Friend WithEvents Txt1 As System.Windows.Forms.TextBox
    Friend WithEvents Txt2 As System.Windows.Forms.TextBox
    Friend WithEvents Txt3 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl3 As Label
End Class
