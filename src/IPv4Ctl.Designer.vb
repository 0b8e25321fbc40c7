Namespace IPv4Ctl

  <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
  Partial Class IPv4Ctl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
      MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Me.Txt1 = New System.Windows.Forms.TextBox
      Me.Dot1 = New System.Windows.Forms.Label
      Me.Txt2 = New System.Windows.Forms.TextBox
      Me.Dot2 = New System.Windows.Forms.Label
      Me.Txt3 = New System.Windows.Forms.TextBox
      Me.Dot3 = New System.Windows.Forms.Label
      Me.Txt4 = New System.Windows.Forms.TextBox
      Me.SuspendLayout()
      '
      'Txt1
      '
      Me.Txt1.Location = New System.Drawing.Point(2, 1)
      Me.Txt1.MaxLength = 3
      Me.Txt1.Name = "Txt1"
      Me.Txt1.Size = New System.Drawing.Size(30, 20)
      Me.Txt1.TabIndex = 0
      Me.Txt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'Dot1
      '
      Me.Dot1.Location = New System.Drawing.Point(32, 4)
      Me.Dot1.Name = "Dot1"
      Me.Dot1.Size = New System.Drawing.Size(8, 14)
      Me.Dot1.Text = "."
      '
      'Txt2
      '
      Me.Txt2.Location = New System.Drawing.Point(40, 1)
      Me.Txt2.MaxLength = 3
      Me.Txt2.Name = "Txt2"
      Me.Txt2.Size = New System.Drawing.Size(30, 20)
      Me.Txt2.TabIndex = 1
      Me.Txt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'Dot2
      '
      Me.Dot2.Location = New System.Drawing.Point(70, 4)
      Me.Dot2.Name = "Dot2"
      Me.Dot2.Size = New System.Drawing.Size(8, 14)
      Me.Dot2.Text = "."
      '
      'Txt3
      '
      Me.Txt3.Location = New System.Drawing.Point(78, 1)
      Me.Txt3.MaxLength = 3
      Me.Txt3.Name = "Txt3"
      Me.Txt3.Size = New System.Drawing.Size(30, 20)
      Me.Txt3.TabIndex = 2
      Me.Txt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'Dot3
      '
      Me.Dot3.Location = New System.Drawing.Point(108, 4)
      Me.Dot3.Name = "Dot3"
      Me.Dot3.Size = New System.Drawing.Size(8, 14)
      Me.Dot3.Text = "."
      '
      'Txt4
      '
      Me.Txt4.Location = New System.Drawing.Point(116, 1)
      Me.Txt4.MaxLength = 3
      Me.Txt4.Name = "Txt4"
      Me.Txt4.Size = New System.Drawing.Size(30, 20)
      Me.Txt4.TabIndex = 3
      Me.Txt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
      '
      'IPv4Ctl
      '
      Me.Controls.Add(Me.Txt1)
      Me.Controls.Add(Me.Dot1)
      Me.Controls.Add(Me.Txt2)
      Me.Controls.Add(Me.Dot2)
      Me.Controls.Add(Me.Txt3)
      Me.Controls.Add(Me.Dot3)
      Me.Controls.Add(Me.Txt4)
      Me.Name = "IPv4Ctl"
      Me.Size = New System.Drawing.Size(150, 22)
      Me.ResumeLayout(False)
      Me.PerformLayout()

    End Sub
    Friend WithEvents Txt1 As System.Windows.Forms.TextBox
    Friend WithEvents Dot1 As System.Windows.Forms.Label
    Friend WithEvents Txt2 As System.Windows.Forms.TextBox
    Friend WithEvents Dot2 As System.Windows.Forms.Label
    Friend WithEvents Txt3 As System.Windows.Forms.TextBox
    Friend WithEvents Dot3 As System.Windows.Forms.Label
    Friend WithEvents Txt4 As System.Windows.Forms.TextBox

  End Class

End Namespace
