<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Serverconfig
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Serverconfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 200)
        Me.Name = "Serverconfig"
        Me.Text = "Serverconfig"
        Me.ResumeLayout(False)

    End Sub
End Class
