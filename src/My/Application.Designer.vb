Namespace My
  Partial Friend Class MyApplication
    Protected Overrides Sub OnCreateMainForm()
      Me.MainForm = Global.SDC.FrmSDC
    End Sub
  End Class
End Namespace
