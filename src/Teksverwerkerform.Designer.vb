<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Teksverwerkerform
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
        Me.Tekstpaneel = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Tekstpaneel
        '
        Me.Tekstpaneel.Location = New System.Drawing.Point(1, 1)
        Me.Tekstpaneel.Multiline = True
        Me.Tekstpaneel.Name = "Tekstpaneel"
        Me.Tekstpaneel.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Tekstpaneel.Size = New System.Drawing.Size(290, 264)
        Me.Tekstpaneel.TabIndex = 1
        Me.Tekstpaneel.WordWrap = False
        '
        'Teksverwerkerform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.Tekstpaneel)
        Me.Name = "Teksverwerkerform"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tekstpaneel As System.Windows.Forms.TextBox

End Class
