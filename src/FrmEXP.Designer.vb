<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmEXP
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Btn1 = New System.Windows.Forms.Button()
        Me.Btn2 = New System.Windows.Forms.Button()
        Me.Cbx10 = New System.Windows.Forms.CheckBox()
        Me.Cbx20 = New System.Windows.Forms.CheckBox()
        Me.Cbx30 = New System.Windows.Forms.CheckBox()
        Me.Cbx40 = New System.Windows.Forms.CheckBox()
        Me.Cbx50 = New System.Windows.Forms.CheckBox()
        Me.Txt1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Cbx20
        '
        Me.Cbx20.AutoSize = True
        Me.Cbx20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cbx20.Location = New System.Drawing.Point(12, 58)
        Me.Cbx20.Name = "Cbx20"
        Me.Cbx20.Size = New System.Drawing.Size(47, 17)
        Me.Cbx20.TabIndex = 4
        Me.Cbx20.Tag = "0123"
        Me.Cbx20.Text = "0123"
        Me.Cbx20.UseVisualStyleBackColor = True
        '
        'Cbx30
        '
        Me.Cbx30.AutoSize = True
        Me.Cbx30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cbx30.Location = New System.Drawing.Point(12, 35)
        Me.Cbx30.Name = "Cbx30"
        Me.Cbx30.Size = New System.Drawing.Size(47, 17)
        Me.Cbx30.TabIndex = 8
        Me.Cbx30.Tag = "0124"
        Me.Cbx30.Text = "0124"
        Me.Cbx30.UseVisualStyleBackColor = True
        '
        'Cbx50
        '
        Me.Cbx50.AutoSize = True
        Me.Cbx50.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cbx50.Location = New System.Drawing.Point(12, 127)
        Me.Cbx50.Name = "Cbx50"
        Me.Cbx50.Size = New System.Drawing.Size(47, 17)
        Me.Cbx50.TabIndex = 12
        Me.Cbx50.Tag = "0128"
        Me.Cbx50.Text = "0128"
        Me.Cbx50.UseVisualStyleBackColor = True
        '
        'Btn1
        '
        Me.Btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn1.Location = New System.Drawing.Point(12, 150)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(75, 23)
        Me.Btn1.TabIndex = 13
        Me.Btn1.Tag = "0075"
        Me.Btn1.Text = "0075"
        Me.Btn1.UseVisualStyleBackColor = True
        '
        'Btn2
        '
        Me.Btn2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn2.Location = New System.Drawing.Point(93, 150)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(75, 23)
        Me.Btn2.TabIndex = 144
        Me.Btn2.Tag = "0027"
        Me.Btn2.Text = "0027"
        Me.Btn2.UseVisualStyleBackColor = True
        '
        'Cbx10
        '
        Me.Cbx10.AutoSize = True
        Me.Cbx10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cbx10.Location = New System.Drawing.Point(12, 12)
        Me.Cbx10.Name = "Cbx10"
        Me.Cbx10.Size = New System.Drawing.Size(47, 17)
        Me.Cbx10.TabIndex = 0
        Me.Cbx10.Tag = "0122"
        Me.Cbx10.Text = "0122"
        Me.Cbx10.UseVisualStyleBackColor = True
        '
        'Txt1
        '
        Me.Txt1.BackColor = System.Drawing.SystemColors.Control
        Me.Txt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Txt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txt1.Location = New System.Drawing.Point(12, 179)
        Me.Txt1.Multiline = True
        Me.Txt1.Name = "Txt1"
        Me.Txt1.ReadOnly = True
        Me.Txt1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt1.Size = New System.Drawing.Size(360, 62)
        Me.Txt1.TabIndex = 145
        Me.Txt1.Tag = "0055"
        Me.Txt1.Text = "0055"
        '
        'Cbx40
        '
        Me.Cbx40.AutoSize = True
        Me.Cbx40.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cbx40.Location = New System.Drawing.Point(12, 81)
        Me.Cbx40.Name = "Cbx40"
        Me.Cbx40.Size = New System.Drawing.Size(47, 17)
        Me.Cbx40.TabIndex = 147
        Me.Cbx40.Tag = "0123"
        Me.Cbx40.Text = "0123"
        Me.Cbx40.UseVisualStyleBackColor = True
        '
        'FrmEXP
        '
        Me.AcceptButton = Me.Btn1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btn2
        Me.ClientSize = New System.Drawing.Size(384, 251)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.Btn2)
        Me.Controls.Add(Me.Cbx10)
        Me.Controls.Add(Me.Cbx20)
        Me.Controls.Add(Me.Cbx30)
        Me.Controls.Add(Me.Cbx40)
        Me.Controls.Add(Me.Cbx50)
        Me.Controls.Add(Me.Txt1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEXP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmEXP"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn1 As System.Windows.Forms.Button
    Friend WithEvents Btn2 As System.Windows.Forms.Button
    Friend WithEvents Cbx10 As System.Windows.Forms.CheckBox
    Friend WithEvents Cbx20 As System.Windows.Forms.CheckBox
    Friend WithEvents Cbx30 As System.Windows.Forms.CheckBox
    Friend WithEvents Cbx40 As System.Windows.Forms.CheckBox
    Friend WithEvents Cbx50 As System.Windows.Forms.CheckBox
    Friend WithEvents Txt1 As System.Windows.Forms.TextBox
End Class
