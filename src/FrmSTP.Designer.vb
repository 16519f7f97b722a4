<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSTP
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
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Me.Btn1 = New System.Windows.Forms.Button()
        Me.Btn2 = New System.Windows.Forms.Button()
        Me.Btn3 = New System.Windows.Forms.Button()
        Me.Btn4 = New System.Windows.Forms.Button()
        Me.Cht1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Trb1 = New System.Windows.Forms.TrackBar()
        Me.Txt1 = New System.Windows.Forms.TextBox()
        Me.Txt2 = New System.Windows.Forms.TextBox()
        Me.Txt3 = New System.Windows.Forms.TextBox()
        Me.Txt4 = New System.Windows.Forms.TextBox()
        CType(Me.Cht1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Trb1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn1
        '
        Me.Btn1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Btn1.Location = New System.Drawing.Point(220, 23)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(75, 23)
        Me.Btn1.TabIndex = 2
        Me.Btn1.Tag = "0067"
        Me.Btn1.Text = "0067"
        Me.Btn1.UseVisualStyleBackColor = True
        '
        'Btn2
        '
        Me.Btn2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Btn2.Location = New System.Drawing.Point(220, 51)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(75, 23)
        Me.Btn2.TabIndex = 3
        Me.Btn2.Tag = "0068"
        Me.Btn2.Text = "0068"
        Me.Btn2.UseVisualStyleBackColor = True
        '
        'Btn3
        '
        Me.Btn3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Btn3.Location = New System.Drawing.Point(300, 23)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.Size = New System.Drawing.Size(75, 23)
        Me.Btn3.TabIndex = 4
        Me.Btn3.Tag = "0027"
        Me.Btn3.Text = "0027"
        Me.Btn3.UseVisualStyleBackColor = True
        '
        'Btn4
        '
        Me.Btn4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Btn4.Location = New System.Drawing.Point(300, 51)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.Size = New System.Drawing.Size(75, 23)
        Me.Btn4.TabIndex = 5
        Me.Btn4.Tag = "0701"
        Me.Btn4.Text = "0701"
        Me.Btn4.UseVisualStyleBackColor = True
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
        Me.Cht1.TabIndex = 195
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
        Me.Dgv1.Location = New System.Drawing.Point(13, 106)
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
        Me.Dgv1.Size = New System.Drawing.Size(515, 287)
        Me.Dgv1.TabIndex = 6
        '
        'Lbl1
        '
        Me.Lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl1.Location = New System.Drawing.Point(12, 10)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl1.Size = New System.Drawing.Size(68, 13)
        Me.Lbl1.TabIndex = 191
        Me.Lbl1.Tag = "0061"
        Me.Lbl1.Text = "0061"
        '
        'Lbl2
        '
        Me.Lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl2.ForeColor = System.Drawing.Color.Blue
        Me.Lbl2.Location = New System.Drawing.Point(86, 10)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl2.Size = New System.Drawing.Size(59, 13)
        Me.Lbl2.TabIndex = 8
        Me.Lbl2.Tag = "0706"
        Me.Lbl2.Text = "0706"
        '
        'Lbl3
        '
        Me.Lbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl3.Location = New System.Drawing.Point(12, 28)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl3.Size = New System.Drawing.Size(68, 13)
        Me.Lbl3.TabIndex = 190
        Me.Lbl3.Tag = "0706"
        Me.Lbl3.Text = "0706"
        '
        'Lbl4
        '
        Me.Lbl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl4.Location = New System.Drawing.Point(12, 56)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl4.Size = New System.Drawing.Size(68, 13)
        Me.Lbl4.TabIndex = 193
        Me.Lbl4.Tag = "0106"
        Me.Lbl4.Text = "0106"
        '
        'Lbl5
        '
        Me.Lbl5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Lbl5.Location = New System.Drawing.Point(12, 83)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl5.Size = New System.Drawing.Size(68, 13)
        Me.Lbl5.TabIndex = 197
        Me.Lbl5.Tag = "0705"
        Me.Lbl5.Text = "0705"
        '
        'Lbl6
        '
        Me.Lbl6.Location = New System.Drawing.Point(584, 442)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.Size = New System.Drawing.Size(351, 13)
        Me.Lbl6.TabIndex = 196
        Me.Lbl6.Text = "Lbl6"
        Me.Lbl6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Trb1
        '
        Me.Trb1.LargeChange = 1
        Me.Trb1.Location = New System.Drawing.Point(587, 412)
        Me.Trb1.Maximum = 5
        Me.Trb1.Name = "Trb1"
        Me.Trb1.Size = New System.Drawing.Size(348, 45)
        Me.Trb1.TabIndex = 194
        '
        'Txt1
        '
        Me.Txt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt1.Location = New System.Drawing.Point(86, 26)
        Me.Txt1.MaxLength = 10
        Me.Txt1.Name = "Txt1"
        Me.Txt1.Size = New System.Drawing.Size(60, 20)
        Me.Txt1.TabIndex = 187
        Me.Txt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt2
        '
        Me.Txt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt2.Location = New System.Drawing.Point(86, 54)
        Me.Txt2.MaxLength = 8
        Me.Txt2.Name = "Txt2"
        Me.Txt2.Size = New System.Drawing.Size(60, 20)
        Me.Txt2.TabIndex = 0
        Me.Txt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt3
        '
        Me.Txt3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt3.Location = New System.Drawing.Point(86, 80)
        Me.Txt3.MaxLength = 255
        Me.Txt3.Name = "Txt3"
        Me.Txt3.Size = New System.Drawing.Size(441, 20)
        Me.Txt3.TabIndex = 1
        '
        'Txt4
        '
        Me.Txt4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Txt4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt4.Location = New System.Drawing.Point(14, 391)
        Me.Txt4.Multiline = True
        Me.Txt4.Name = "Txt4"
        Me.Txt4.ReadOnly = True
        Me.Txt4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt4.Size = New System.Drawing.Size(516, 63)
        Me.Txt4.TabIndex = 7
        Me.Txt4.TabStop = False
        Me.Txt4.Tag = "0055"
        Me.Txt4.Text = "0055"
        '
        'FrmSTP
        '
        Me.AcceptButton = Me.Btn1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btn3
        Me.ClientSize = New System.Drawing.Size(1063, 464)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.Btn2)
        Me.Controls.Add(Me.Btn3)
        Me.Controls.Add(Me.Btn4)
        Me.Controls.Add(Me.Cht1)
        Me.Controls.Add(Me.Dgv1)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Trb1)
        Me.Controls.Add(Me.Txt1)
        Me.Controls.Add(Me.Txt2)
        Me.Controls.Add(Me.Txt3)
        Me.Controls.Add(Me.Txt4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSTP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "0307"
        Me.Text = "0307"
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
    Friend WithEvents Cht1 As DataVisualization.Charting.Chart
    Friend WithEvents Dgv1 As DataGridView
    Friend WithEvents Lbl1 As Label
    Friend WithEvents Lbl2 As Label
    Friend WithEvents Lbl3 As Label
    Friend WithEvents Lbl4 As Label
    Friend WithEvents Lbl5 As Label
    Friend WithEvents Lbl6 As Label
    Friend WithEvents Trb1 As TrackBar
    Friend WithEvents Txt1 As TextBox
    Friend WithEvents Txt2 As TextBox
    Friend WithEvents Txt3 As TextBox
    Friend WithEvents Txt4 As TextBox
End Class
