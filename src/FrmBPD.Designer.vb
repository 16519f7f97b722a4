<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBPD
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
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Me.Btn1 = New System.Windows.Forms.Button()
        Me.Btn2 = New System.Windows.Forms.Button()
        Me.Btn3 = New System.Windows.Forms.Button()
        Me.Btn4 = New System.Windows.Forms.Button()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Tim1 = New System.Windows.Forms.Timer(Me.components)
        Me.Txt1 = New System.Windows.Forms.TextBox()
        Me.Txt2 = New System.Windows.Forms.TextBox()
        Me.Txt3 = New System.Windows.Forms.TextBox()
        Me.Txt4 = New System.Windows.Forms.TextBox()
        Me.Txt5 = New System.Windows.Forms.TextBox()
        Me.Txt6 = New System.Windows.Forms.TextBox()
        Me.Cht1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.Trb1 = New System.Windows.Forms.TrackBar()
        CType(Me.Cht1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Trb1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn1
        '
        Me.Btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Btn1.Location = New System.Drawing.Point(204, 27)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(75, 23)
        Me.Btn1.TabIndex = 4
        Me.Btn1.Tag = "0067"
        Me.Btn1.Text = "0067"
        Me.Btn1.UseVisualStyleBackColor = True
        '
        'Btn2
        '
        Me.Btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Btn2.Location = New System.Drawing.Point(204, 55)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(75, 23)
        Me.Btn2.TabIndex = 5
        Me.Btn2.Tag = "0068"
        Me.Btn2.Text = "0068"
        Me.Btn2.UseVisualStyleBackColor = True
        '
        'Btn3
        '
        Me.Btn3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Btn3.Location = New System.Drawing.Point(285, 27)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.Size = New System.Drawing.Size(75, 23)
        Me.Btn3.TabIndex = 6
        Me.Btn3.Tag = "0027"
        Me.Btn3.Text = "0027"
        Me.Btn3.UseVisualStyleBackColor = True
        '
        'Btn4
        '
        Me.Btn4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Btn4.Location = New System.Drawing.Point(285, 55)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.Size = New System.Drawing.Size(75, 23)
        Me.Btn4.TabIndex = 7
        Me.Btn4.Tag = "0701"
        Me.Btn4.Text = "0701"
        Me.Btn4.UseVisualStyleBackColor = True
        '
        'Lbl1
        '
        Me.Lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl1.Location = New System.Drawing.Point(15, 12)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl1.Size = New System.Drawing.Size(68, 13)
        Me.Lbl1.TabIndex = 152
        Me.Lbl1.Tag = "0061"
        Me.Lbl1.Text = "0061"
        '
        'Lbl10
        '
        Me.Lbl10.AutoSize = True
        Me.Lbl10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl10.Location = New System.Drawing.Point(130, 107)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.Size = New System.Drawing.Size(31, 13)
        Me.Lbl10.TabIndex = 156
        Me.Lbl10.Tag = "0709"
        Me.Lbl10.Text = "0709"
        '
        'Lbl2
        '
        Me.Lbl2.AutoSize = True
        Me.Lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl2.ForeColor = System.Drawing.Color.Blue
        Me.Lbl2.Location = New System.Drawing.Point(89, 12)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(35, 13)
        Me.Lbl2.TabIndex = 153
        Me.Lbl2.Tag = "0706"
        Me.Lbl2.Text = "0706"
        '
        'Lbl3
        '
        Me.Lbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl3.Location = New System.Drawing.Point(15, 33)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl3.Size = New System.Drawing.Size(68, 13)
        Me.Lbl3.TabIndex = 142
        Me.Lbl3.Tag = "0600"
        Me.Lbl3.Text = "0600"
        '
        'Lbl4
        '
        Me.Lbl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl4.Location = New System.Drawing.Point(15, 54)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl4.Size = New System.Drawing.Size(68, 13)
        Me.Lbl4.TabIndex = 145
        Me.Lbl4.Tag = "0702"
        Me.Lbl4.Text = "0702"
        '
        'Lbl5
        '
        Me.Lbl5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl5.Location = New System.Drawing.Point(15, 80)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl5.Size = New System.Drawing.Size(68, 13)
        Me.Lbl5.TabIndex = 147
        Me.Lbl5.Tag = "0703"
        Me.Lbl5.Text = "0703"
        '
        'Lbl6
        '
        Me.Lbl6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl6.Location = New System.Drawing.Point(15, 106)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl6.Size = New System.Drawing.Size(68, 13)
        Me.Lbl6.TabIndex = 150
        Me.Lbl6.Tag = "0704"
        Me.Lbl6.Text = "0704"
        '
        'Lbl7
        '
        Me.Lbl7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl7.Location = New System.Drawing.Point(15, 133)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl7.Size = New System.Drawing.Size(68, 13)
        Me.Lbl7.TabIndex = 151
        Me.Lbl7.Tag = "0705"
        Me.Lbl7.Text = "0705"
        '
        'Lbl8
        '
        Me.Lbl8.AutoSize = True
        Me.Lbl8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl8.Location = New System.Drawing.Point(130, 55)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.Size = New System.Drawing.Size(31, 13)
        Me.Lbl8.TabIndex = 154
        Me.Lbl8.Tag = "0707"
        Me.Lbl8.Text = "0707"
        '
        'Lbl9
        '
        Me.Lbl9.AutoSize = True
        Me.Lbl9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl9.Location = New System.Drawing.Point(128, 81)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.Size = New System.Drawing.Size(31, 13)
        Me.Lbl9.TabIndex = 155
        Me.Lbl9.Tag = "0708"
        Me.Lbl9.Text = "0708"
        '
        'Tim1
        '
        Me.Tim1.Interval = 1000
        '
        'Txt1
        '
        Me.Txt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt1.Location = New System.Drawing.Point(92, 33)
        Me.Txt1.Name = "Txt1"
        Me.Txt1.ReadOnly = True
        Me.Txt1.Size = New System.Drawing.Size(106, 13)
        Me.Txt1.TabIndex = 138
        Me.Txt1.TabStop = False
        Me.Txt1.Text = "88-88-8888 88:88:88"
        '
        'Txt2
        '
        Me.Txt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt2.Location = New System.Drawing.Point(91, 52)
        Me.Txt2.MaxLength = 3
        Me.Txt2.Name = "Txt2"
        Me.Txt2.Size = New System.Drawing.Size(33, 20)
        Me.Txt2.TabIndex = 0
        Me.Txt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt3
        '
        Me.Txt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt3.Location = New System.Drawing.Point(90, 78)
        Me.Txt3.MaxLength = 3
        Me.Txt3.Name = "Txt3"
        Me.Txt3.Size = New System.Drawing.Size(33, 20)
        Me.Txt3.TabIndex = 1
        Me.Txt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt4
        '
        Me.Txt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt4.Location = New System.Drawing.Point(90, 104)
        Me.Txt4.MaxLength = 3
        Me.Txt4.Name = "Txt4"
        Me.Txt4.Size = New System.Drawing.Size(33, 20)
        Me.Txt4.TabIndex = 2
        Me.Txt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt5
        '
        Me.Txt5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt5.Location = New System.Drawing.Point(90, 130)
        Me.Txt5.MaxLength = 255
        Me.Txt5.Name = "Txt5"
        Me.Txt5.Size = New System.Drawing.Size(437, 20)
        Me.Txt5.TabIndex = 3
        '
        'Txt6
        '
        Me.Txt6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Txt6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt6.Location = New System.Drawing.Point(9, 395)
        Me.Txt6.Multiline = True
        Me.Txt6.Name = "Txt6"
        Me.Txt6.ReadOnly = True
        Me.Txt6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt6.Size = New System.Drawing.Size(515, 59)
        Me.Txt6.TabIndex = 137
        Me.Txt6.TabStop = False
        Me.Txt6.Tag = "0055"
        Me.Txt6.Text = "0055"
        '
        'Cht1
        '
        Me.Cht1.BackColor = System.Drawing.SystemColors.Control
        ChartArea1.AxisX.MajorGrid.Enabled = False
        ChartArea1.BackColor = System.Drawing.SystemColors.Control
        ChartArea1.Name = "ChartArea1"
        Me.Cht1.ChartAreas.Add(ChartArea1)
        Me.Cht1.Enabled = False
        Legend1.BackColor = System.Drawing.SystemColors.Control
        Legend1.Name = "Legend1"
        Me.Cht1.Legends.Add(Legend1)
        Me.Cht1.Location = New System.Drawing.Point(536, 12)
        Me.Cht1.Name = "Cht1"
        Me.Cht1.Size = New System.Drawing.Size(515, 386)
        Me.Cht1.TabIndex = 199
        Me.Cht1.Text = "Cht1"
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.AllowUserToDeleteRows = False
        Me.Dgv1.AllowUserToResizeColumns = False
        Me.Dgv1.AllowUserToResizeRows = False
        Me.Dgv1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.Dgv1.CausesValidation = False
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Dgv1.Location = New System.Drawing.Point(11, 156)
        Me.Dgv1.MultiSelect = False
        Me.Dgv1.Name = "Dgv1"
        Me.Dgv1.ReadOnly = True
        Me.Dgv1.RowHeadersVisible = False
        Me.Dgv1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Dgv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dgv1.ShowCellErrors = False
        Me.Dgv1.ShowCellToolTips = False
        Me.Dgv1.ShowEditingIcon = False
        Me.Dgv1.ShowRowErrors = False
        Me.Dgv1.Size = New System.Drawing.Size(515, 233)
        Me.Dgv1.TabIndex = 197
        '
        'Lbl11
        '
        Me.Lbl11.Location = New System.Drawing.Point(584, 442)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.Size = New System.Drawing.Size(351, 13)
        Me.Lbl11.TabIndex = 200
        Me.Lbl11.Text = "Lbl11"
        Me.Lbl11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Trb1
        '
        Me.Trb1.LargeChange = 1
        Me.Trb1.Location = New System.Drawing.Point(587, 412)
        Me.Trb1.Maximum = 5
        Me.Trb1.Name = "Trb1"
        Me.Trb1.Size = New System.Drawing.Size(348, 45)
        Me.Trb1.TabIndex = 8
        '
        'FrmBPD
        '
        Me.AcceptButton = Me.Btn1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btn3
        Me.ClientSize = New System.Drawing.Size(1063, 464)
        Me.Controls.Add(Me.Cht1)
        Me.Controls.Add(Me.Dgv1)
        Me.Controls.Add(Me.Lbl11)
        Me.Controls.Add(Me.Trb1)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.Btn2)
        Me.Controls.Add(Me.Btn3)
        Me.Controls.Add(Me.Btn4)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl6)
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
        Me.Name = "FrmBPD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "0700"
        Me.Text = "0700"
        CType(Me.Cht1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Trb1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn1 As Button
    Friend WithEvents Btn2 As Button
    Friend WithEvents Btn3 As Button
    Friend WithEvents Btn4 As Button
    Friend WithEvents Lbl1 As Label
    Friend WithEvents Lbl10 As Label
    Friend WithEvents Lbl2 As Label
    Friend WithEvents Lbl3 As Label
    Friend WithEvents Lbl4 As Label
    Friend WithEvents Lbl5 As Label
    Friend WithEvents Lbl6 As Label
    Friend WithEvents Lbl7 As Label
    Friend WithEvents Lbl8 As Label
    Friend WithEvents Lbl9 As Label
    Friend WithEvents Tim1 As Timer
    Friend WithEvents Txt1 As TextBox
    Friend WithEvents Txt2 As TextBox
    Friend WithEvents Txt3 As TextBox
    Friend WithEvents Txt4 As TextBox
    Friend WithEvents Txt5 As TextBox
    Friend WithEvents Txt6 As TextBox
    Friend WithEvents Cht1 As DataVisualization.Charting.Chart
    Friend WithEvents Dgv1 As DataGridView
    Friend WithEvents Lbl11 As Label
    Friend WithEvents Trb1 As TrackBar
End Class
