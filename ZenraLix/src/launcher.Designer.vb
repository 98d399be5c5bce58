<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class launcher
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Open_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Open_Button
        '
        Me.Open_Button.Location = New System.Drawing.Point(12, 12)
        Me.Open_Button.Name = "Open_Button"
        Me.Open_Button.Size = New System.Drawing.Size(120, 23)
        Me.Open_Button.TabIndex = 0
        Me.Open_Button.Text = "Open editor"
        '
        'launcher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(250, 50)
        Me.Controls.Add(Me.Open_Button)
        Me.Name = "launcher"
        Me.Text = "ZenraLix"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Open_Button As System.Windows.Forms.Button

End Class
