<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDAT
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Btn1 = New System.Windows.Forms.Button()
        Me.Btn2 = New System.Windows.Forms.Button()
        Me.Btn3 = New System.Windows.Forms.Button()
        Me.Btn4 = New System.Windows.Forms.Button()
        Me.Cmb1 = New System.Windows.Forms.ComboBox()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Txt1 = New System.Windows.Forms.TextBox()
        Me.Txt2 = New System.Windows.Forms.TextBox()
        Me.Txt3 = New System.Windows.Forms.TextBox()
        Me.Txt4 = New System.Windows.Forms.TextBox()
        Me.Txt5 = New System.Windows.Forms.TextBox()
        Me.Txt6 = New System.Windows.Forms.TextBox()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn1
        '
        Me.Btn1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn1.Location = New System.Drawing.Point(369, 36)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(75, 23)
        Me.Btn1.TabIndex = 153
        Me.Btn1.Tag = "0067"
        Me.Btn1.Text = "0067"
        Me.Btn1.UseVisualStyleBackColor = True
        '
        'Btn2
        '
        Me.Btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn2.Location = New System.Drawing.Point(370, 62)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(75, 23)
        Me.Btn2.TabIndex = 154
        Me.Btn2.Tag = "0068"
        Me.Btn2.Text = "0068"
        Me.Btn2.UseVisualStyleBackColor = True
        '
        'Btn3
        '
        Me.Btn3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn3.Location = New System.Drawing.Point(450, 36)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.Size = New System.Drawing.Size(75, 23)
        Me.Btn3.TabIndex = 155
        Me.Btn3.Tag = "0027"
        Me.Btn3.Text = "0027"
        Me.Btn3.UseVisualStyleBackColor = True
        '
        'Btn4
        '
        Me.Btn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn4.Location = New System.Drawing.Point(450, 63)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.Size = New System.Drawing.Size(75, 23)
        Me.Btn4.TabIndex = 156
        Me.Btn4.Tag = "0082"
        Me.Btn4.Text = "0082"
        Me.Btn4.UseVisualStyleBackColor = True
        '
        'Cmb1
        '
        Me.Cmb1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmb1.FormattingEnabled = True
        Me.Cmb1.Location = New System.Drawing.Point(139, 39)
        Me.Cmb1.Name = "Cmb1"
        Me.Cmb1.Size = New System.Drawing.Size(224, 21)
        Me.Cmb1.TabIndex = 148
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.AllowUserToDeleteRows = False
        Me.Dgv1.AllowUserToOrderColumns = False
        Me.Dgv1.AllowUserToResizeColumns = False
        Me.Dgv1.AllowUserToResizeRows = False
        Me.Dgv1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.Dgv1.CausesValidation = False
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Dgv1.MultiSelect = False
        Me.Dgv1.ReadOnly = True
        Me.Dgv1.RowHeadersVisible = False
        Me.Dgv1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Dgv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dgv1.ShowCellErrors = False
        Me.Dgv1.ShowCellToolTips = False
        Me.Dgv1.ShowEditingIcon = False
        Me.Dgv1.ShowRowErrors = False
        Me.Dgv1.Location = New System.Drawing.Point(11, 170)
        Me.Dgv1.Name = "Dgv1"
        Me.Dgv1.Size = New System.Drawing.Size(515, 197)
        Me.Dgv1.TabIndex = 166
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(10, 18)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl1.Size = New System.Drawing.Size(123, 17)
        Me.Lbl1.TabIndex = 157
        Me.Lbl1.Tag = "0061"
        Me.Lbl1.Text = "0061"
        '
        'Lbl10
        '
        Me.Lbl10.AutoSize = True
        Me.Lbl10.Location = New System.Drawing.Point(213, 120)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.Size = New System.Drawing.Size(31, 13)
        Me.Lbl10.TabIndex = 165
        Me.Lbl10.Tag = "0092"
        Me.Lbl10.Text = "0092"
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(10, 69)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl2.Size = New System.Drawing.Size(123, 17)
        Me.Lbl2.TabIndex = 158
        Me.Lbl2.Tag = "0062"
        Me.Lbl2.Text = "0062"
        '
        'Lbl3
        '
        Me.Lbl3.Location = New System.Drawing.Point(10, 94)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl3.Size = New System.Drawing.Size(123, 17)
        Me.Lbl3.TabIndex = 159
        Me.Lbl3.Tag = "0063"
        Me.Lbl3.Text = "0063"
        '
        'Lbl4
        '
        Me.Lbl4.Location = New System.Drawing.Point(10, 120)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl4.Size = New System.Drawing.Size(123, 17)
        Me.Lbl4.TabIndex = 160
        Me.Lbl4.Tag = "0064"
        Me.Lbl4.Text = "0064"
        '
        'Lbl5
        '
        Me.Lbl5.Location = New System.Drawing.Point(11, 144)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl5.Size = New System.Drawing.Size(123, 17)
        Me.Lbl5.TabIndex = 161
        Me.Lbl5.Tag = "0065"
        Me.Lbl5.Text = "0065"
        '
        'Lbl7
        '
        Me.Lbl7.AutoSize = True
        Me.Lbl7.Location = New System.Drawing.Point(195, 18)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.Size = New System.Drawing.Size(31, 13)
        Me.Lbl7.TabIndex = 162
        Me.Lbl7.Tag = "0706"
        Me.Lbl7.Text = "0706"
        '
        'Lbl8
        '
        Me.Lbl8.Location = New System.Drawing.Point(10, 43)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl8.Size = New System.Drawing.Size(123, 17)
        Me.Lbl8.TabIndex = 163
        Me.Lbl8.Tag = "0077"
        Me.Lbl8.Text = "0077"
        '
        'Lbl9
        '
        Me.Lbl9.AutoSize = True
        Me.Lbl9.Location = New System.Drawing.Point(213, 94)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.Size = New System.Drawing.Size(31, 13)
        Me.Lbl9.TabIndex = 164
        Me.Lbl9.Tag = "0092"
        Me.Lbl9.Text = "0092"
        '
        'Txt1
        '
        Me.Txt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt1.Location = New System.Drawing.Point(139, 13)
        Me.Txt1.Name = "Txt1"
        Me.Txt1.Size = New System.Drawing.Size(50, 20)
        Me.Txt1.TabIndex = 147
        Me.Txt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt2
        '
        Me.Txt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt2.Location = New System.Drawing.Point(139, 66)
        Me.Txt2.MaxLength = 255
        Me.Txt2.Name = "Txt2"
        Me.Txt2.Size = New System.Drawing.Size(225, 20)
        Me.Txt2.TabIndex = 149
        '
        'Txt3
        '
        Me.Txt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt3.Location = New System.Drawing.Point(139, 92)
        Me.Txt3.MaxLength = 10
        Me.Txt3.Name = "Txt3"
        Me.Txt3.Size = New System.Drawing.Size(68, 20)
        Me.Txt3.TabIndex = 150
        '
        'Txt4
        '
        Me.Txt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt4.Location = New System.Drawing.Point(139, 118)
        Me.Txt4.MaxLength = 10
        Me.Txt4.Name = "Txt4"
        Me.Txt4.Size = New System.Drawing.Size(68, 20)
        Me.Txt4.TabIndex = 151
        '
        'Txt5
        '
        Me.Txt5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt5.Location = New System.Drawing.Point(140, 144)
        Me.Txt5.Name = "Txt5"
        Me.Txt5.Size = New System.Drawing.Size(67, 20)
        Me.Txt5.TabIndex = 152
        Me.Txt5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt6
        '
        Me.Txt6.BackColor = System.Drawing.SystemColors.Control
        Me.Txt6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Txt6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt6.Location = New System.Drawing.Point(13, 375)
        Me.Txt6.Multiline = True
        Me.Txt6.Name = "Txt6"
        Me.Txt6.ReadOnly = True
        Me.Txt6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt6.Size = New System.Drawing.Size(513, 62)
        Me.Txt6.TabIndex = 168
        Me.Txt6.Tag = "0055"
        Me.Txt6.Text = "0055"
        '
        'FrmDAT
        '
        Me.AcceptButton = Me.Btn1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CancelButton = Me.Btn3
        Me.ClientSize = New System.Drawing.Size(540, 447)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.Btn2)
        Me.Controls.Add(Me.Btn3)
        Me.Controls.Add(Me.Btn4)
        Me.Controls.Add(Me.Cmb1)
        Me.Controls.Add(Me.Dgv1)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.Txt1)
        Me.Controls.Add(Me.Txt2)
        Me.Controls.Add(Me.Txt3)
        Me.Controls.Add(Me.Txt4)
        Me.Controls.Add(Me.Txt5)
        Me.Controls.Add(Me.Txt6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDAT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "0059"
        Me.Text = "0059"
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn1 As Button
    Friend WithEvents Btn2 As Button
    Friend WithEvents Btn3 As Button
    Friend WithEvents Btn4 As Button
    Friend WithEvents Cmb1 As ComboBox
    Friend WithEvents Dgv1 As DataGridView
    Friend WithEvents Lbl1 As Label
    Friend WithEvents Lbl10 As Label
    Friend WithEvents Lbl2 As Label
    Friend WithEvents Lbl3 As Label
    Friend WithEvents Lbl4 As Label
    Friend WithEvents Lbl5 As Label
    Friend WithEvents Lbl7 As Label
    Friend WithEvents Lbl8 As Label
    Friend WithEvents Lbl9 As Label
    Friend WithEvents Txt1 As TextBox
    Friend WithEvents Txt2 As TextBox
    Friend WithEvents Txt3 As TextBox
    Friend WithEvents Txt4 As TextBox
    Friend WithEvents Txt5 As TextBox
    Friend WithEvents Txt6 As TextBox
End Class
