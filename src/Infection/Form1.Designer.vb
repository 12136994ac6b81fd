Namespace Infection
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Me.btnColour = New System.Windows.Forms.Button
      Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
      Me.SuspendLayout()
      '
      'btnColour
      '
      Me.btnColour.BackColor = System.Drawing.SystemColors.Control
      Me.btnColour.Location = New System.Drawing.Point(12, 12)
      Me.btnColour.Name = "btnColour"
      Me.btnColour.Size = New System.Drawing.Size(75, 23)
      Me.btnColour.TabIndex = 0
      Me.btnColour.Text = "Colour..."
      '
      'Form1
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackColor = Global.My.MySettings.Default.BackColor
      Me.ClientSize = New System.Drawing.Size(284, 262)
      Me.Controls.Add(Me.btnColour)
      Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.My.MySettings.Default, "BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
      Me.Name = "Form1"
      Me.Text = "Infection"
      Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnColour As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
  End Class
End Namespace
