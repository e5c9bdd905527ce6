<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Decrypt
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
        Me.ChkXOR = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'ChkXOR
        '
        Me.ChkXOR.AutoSize = True
        Me.ChkXOR.Checked = True
        Me.ChkXOR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkXOR.Location = New System.Drawing.Point(13, 284)
        Me.ChkXOR.Name = "ChkXOR"
        Me.ChkXOR.Size = New System.Drawing.Size(81, 17)
        Me.ChkXOR.TabIndex = 5
        Me.ChkXOR.Text = "CheckBox1"
        Me.ChkXOR.UseVisualStyleBackColor = True
        Me.ChkXOR.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(553, 284)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Decrypt"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(644, 278)
        Me.TextBox1.TabIndex = 3
        '
        'Decrypt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(642, 316)
        Me.Controls.Add(Me.ChkXOR)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "Decrypt"
        Me.Text = "Decrypt"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ChkXOR As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
