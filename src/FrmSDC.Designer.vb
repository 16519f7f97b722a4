<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSDC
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
    Me.components = New System.ComponentModel.Container()
    Me.Tim1 = New System.Windows.Forms.Timer(Me.components)
    Me.Lbl1 = New System.Windows.Forms.Label()
    Me.SuspendLayout()
    '
    'Tim1
    '
    Me.Tim1.Interval = 1000
    '
    'Lbl1
    '
    Me.Lbl1.AutoSize = True
    Me.Lbl1.Font = New System.Drawing.Font("Consolas", 9.75!)
    Me.Lbl1.Location = New System.Drawing.Point(8, 8)
    Me.Lbl1.Name = "Lbl1"
    Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Lbl1.Size = New System.Drawing.Size(35, 15)
    Me.Lbl1.Text = "Lbl1"
    '
    'FrmSDC
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(220, 131)
    Me.Controls.Add(Me.Lbl1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Name = "FrmSDC"
    Me.ShowInTaskbar = False
    Me.Text = "SDC - Main screen"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

#Region " Light Controls "

  Friend WithEvents Lbl1 As System.Windows.Forms.Label
  Friend WithEvents Tim1 As System.Windows.Forms.Timer

#End Region

End Class
