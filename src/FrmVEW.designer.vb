<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVEW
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
    Me.Cbx1 = New System.Windows.Forms.CheckBox()
    Me.Cmb1 = New System.Windows.Forms.ComboBox()
    Me.Dgv1 = New System.Windows.Forms.DataGridView()
    Me.Lbl1 = New System.Windows.Forms.Label()
    Me.Txt1 = New System.Windows.Forms.TextBox()
    CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Btn1
    '
    Me.Btn1.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Btn1.Location = New System.Drawing.Point(453, 430)
    Me.Btn1.Name = "Btn1"
    Me.Btn1.Size = New System.Drawing.Size(75, 23)
    Me.Btn1.TabIndex = 4
    Me.Btn1.Tag = "0027"
    Me.Btn1.Text = "0027"
    Me.Btn1.UseVisualStyleBackColor = True
    '
    'Cbx1
    '
    Me.Cbx1.AutoSize = True
    Me.Cbx1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Cbx1.Location = New System.Drawing.Point(165, 14)
    Me.Cbx1.Name = "Cbx1"
    Me.Cbx1.Size = New System.Drawing.Size(47, 17)
    Me.Cbx1.TabIndex = 1
    Me.Cbx1.Tag = "0094"
    Me.Cbx1.Text = "0094"
    Me.Cbx1.UseVisualStyleBackColor = True
    '
    'Cmb1
    '
    Me.Cmb1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.Cmb1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Cmb1.FormattingEnabled = True
    Me.Cmb1.Location = New System.Drawing.Point(94, 12)
    Me.Cmb1.Name = "Cmb1"
    Me.Cmb1.Size = New System.Drawing.Size(53, 21)
    Me.Cmb1.TabIndex = 0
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
    Me.Dgv1.Location = New System.Drawing.Point(11, 37)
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
    Me.Dgv1.Size = New System.Drawing.Size(518, 327)
    Me.Dgv1.TabIndex = 2
    '
    'Lbl1
    '
    Me.Lbl1.Location = New System.Drawing.Point(12, 15)
    Me.Lbl1.Name = "Lbl1"
    Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Lbl1.Size = New System.Drawing.Size(76, 13)
    Me.Lbl1.TabIndex = 2
    Me.Lbl1.Tag = "0093"
    Me.Lbl1.Text = "0093"
    '
    'Txt1
    '
    Me.Txt1.BackColor = System.Drawing.SystemColors.Control
    Me.Txt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Txt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
    Me.Txt1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Txt1.Location = New System.Drawing.Point(11, 369)
    Me.Txt1.Multiline = True
    Me.Txt1.Name = "Txt1"
    Me.Txt1.ReadOnly = True
    Me.Txt1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.Txt1.Size = New System.Drawing.Size(518, 56)
    Me.Txt1.TabIndex = 3
    Me.Txt1.Tag = "0055"
    Me.Txt1.Text = "0055"
    '
    'FrmVEW
    '
    Me.AcceptButton = Me.Btn1
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.Btn1
    Me.ClientSize = New System.Drawing.Size(540, 464)
    Me.Controls.Add(Me.Btn1)
    Me.Controls.Add(Me.Cbx1)
    Me.Controls.Add(Me.Cmb1)
    Me.Controls.Add(Me.Dgv1)
    Me.Controls.Add(Me.Lbl1)
    Me.Controls.Add(Me.Txt1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FrmVEW"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Tag = "0096"
    Me.Text = "0096"
    CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Btn1 As Button
  Friend WithEvents Cbx1 As CheckBox
  Friend WithEvents Cmb1 As ComboBox
  Friend WithEvents Dgv1 As DataGridView
  Friend WithEvents Lbl1 As Label
  Friend WithEvents Txt1 As TextBox
End Class
