<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Shortcuts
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(10)
        Me.Label1.Size = New System.Drawing.Size(234, 211)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "New" & vbTab & "Ctrl+N" & vbCrLf & "Open" & vbTab & "Ctrl+O" & vbCrLf & "Save" & vbTab & "Ctrl+S" & vbCrLf & _
            "Undo" & vbTab & "Ctrl+Z" & vbCrLf & "Redo" & vbTab & "Ctrl+Y" & vbCrLf & "Cut" & vbTab & "Ctrl+X" & vbCrLf & _
            "Copy" & vbTab & "Ctrl+C" & vbCrLf & "Paste" & vbTab & "Ctrl+V" & vbCrLf & "Select All" & vbTab & "Ctrl+A" & vbCrLf & _
            "Find" & vbTab & "Ctrl+F"
        '
        'Shortcuts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(234, 211)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Shortcuts"
        Me.Text = "Shortcuts"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
