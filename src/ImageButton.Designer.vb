Partial Class ImageButton
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents ButtonLabel As System.Windows.Forms.Label
    Friend WithEvents ButtonTemplate As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ButtonLabel = New System.Windows.Forms.Label
        Me.ButtonTemplate = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ButtonLabel
        '
        Me.ButtonLabel.BackColor = System.Drawing.Color.Transparent
        Me.ButtonLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonLabel.Location = New System.Drawing.Point(0, 0)
        Me.ButtonLabel.Name = "ButtonLabel"
        Me.ButtonLabel.Size = New System.Drawing.Size(192, 80)
        Me.ButtonLabel.TabIndex = 0
        Me.ButtonLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonTemplate
        '
        Me.ButtonTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonTemplate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonTemplate.Location = New System.Drawing.Point(0, 0)
        Me.ButtonTemplate.Name = "ButtonTemplate"
        Me.ButtonTemplate.Size = New System.Drawing.Size(192, 80)
        Me.ButtonTemplate.TabIndex = 1
        Me.ButtonTemplate.Text = "Button Text"
        '
        'ImageButton
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.ButtonTemplate)
        Me.Controls.Add(Me.ButtonLabel)
        Me.Name = "ImageButton"
        Me.Size = New System.Drawing.Size(192, 80)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
