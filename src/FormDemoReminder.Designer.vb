Option Explicit On 
Option Strict On
Partial Public Class FormDemoReminder
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents LabelDemoText As System.Windows.Forms.Label
    Friend WithEvents LinkLabelBuyOnline As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBoxSunsetLogo As System.Windows.Forms.PictureBox
    Friend WithEvents LabelHeader As System.Windows.Forms.Label
    Friend WithEvents GroupBoxDemoText As System.Windows.Forms.GroupBox
    Friend WithEvents LabelCopyRight As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormDemoReminder))
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.LabelDemoText = New System.Windows.Forms.Label
        Me.GroupBoxDemoText = New System.Windows.Forms.GroupBox
        Me.LabelCopyRight = New System.Windows.Forms.Label
        Me.LabelHeader = New System.Windows.Forms.Label
        Me.LinkLabelBuyOnline = New System.Windows.Forms.LinkLabel
        Me.PictureBoxSunsetLogo = New System.Windows.Forms.PictureBox
        Me.GroupBoxDemoText.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(124, 297)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(120, 32)
        Me.ButtonOK.TabIndex = 0
        Me.ButtonOK.Text = "OK"
        '
        'LabelDemoText
        '
        Me.LabelDemoText.Location = New System.Drawing.Point(16, 184)
        Me.LabelDemoText.Name = "LabelDemoText"
        Me.LabelDemoText.Size = New System.Drawing.Size(336, 40)
        Me.LabelDemoText.TabIndex = 1
        Me.LabelDemoText.Text = "This is a Demo Version of ImageButton.net. This Version is for evaluation only. " & _
        "Please do not distribute or redistribute this version of ImageButton.net."
        Me.LabelDemoText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBoxDemoText
        '
        Me.GroupBoxDemoText.Controls.Add(Me.LabelCopyRight)
        Me.GroupBoxDemoText.Controls.Add(Me.LabelHeader)
        Me.GroupBoxDemoText.Controls.Add(Me.LabelDemoText)
        Me.GroupBoxDemoText.Controls.Add(Me.LinkLabelBuyOnline)
        Me.GroupBoxDemoText.Controls.Add(Me.PictureBoxSunsetLogo)
        Me.GroupBoxDemoText.Location = New System.Drawing.Point(5, 0)
        Me.GroupBoxDemoText.Name = "GroupBoxDemoText"
        Me.GroupBoxDemoText.Size = New System.Drawing.Size(360, 284)
        Me.GroupBoxDemoText.TabIndex = 2
        Me.GroupBoxDemoText.TabStop = False
        '
        'LabelCopyRight
        '
        Me.LabelCopyRight.Location = New System.Drawing.Point(16, 71)
        Me.LabelCopyRight.Name = "LabelCopyRight"
        Me.LabelCopyRight.Size = New System.Drawing.Size(336, 32)
        Me.LabelCopyRight.TabIndex = 4
        Me.LabelCopyRight.Text = "Copyright 2003-2006 by Example Vendor Inc. All right reserved."
        Me.LabelCopyRight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelHeader
        '
        Me.LabelHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHeader.Location = New System.Drawing.Point(16, 24)
        Me.LabelHeader.Name = "LabelHeader"
        Me.LabelHeader.Size = New System.Drawing.Size(336, 32)
        Me.LabelHeader.TabIndex = 3
        Me.LabelHeader.Text = "Demo Version ImageButton.net"
        Me.LabelHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabelBuyOnline
        '
        Me.LinkLabelBuyOnline.LinkArea = New System.Windows.Forms.LinkArea(45, 16)
        Me.LinkLabelBuyOnline.Location = New System.Drawing.Point(16, 240)
        Me.LinkLabelBuyOnline.Name = "LinkLabelBuyOnline"
        Me.LinkLabelBuyOnline.Size = New System.Drawing.Size(328, 32)
        Me.LinkLabelBuyOnline.TabIndex = 2
        Me.LinkLabelBuyOnline.TabStop = True
        Me.LinkLabelBuyOnline.Text = "Clieck here to buy ImageButton.net online at www.gallelin.example"
        Me.LinkLabelBuyOnline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxSunsetLogo
        '
        Me.PictureBoxSunsetLogo.Image = CType(resources.GetObject("PictureBoxSunsetLogo.Image"), System.Drawing.Image)
        Me.PictureBoxSunsetLogo.Location = New System.Drawing.Point(81, 111)
        Me.PictureBoxSunsetLogo.Name = "PictureBoxSunsetLogo"
        Me.PictureBoxSunsetLogo.Size = New System.Drawing.Size(199, 43)
        Me.PictureBoxSunsetLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxSunsetLogo.TabIndex = 3
        Me.PictureBoxSunsetLogo.TabStop = False
        '
        'FormDemoReminder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(370, 336)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBoxDemoText)
        Me.Controls.Add(Me.ButtonOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormDemoReminder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Demo Version Reminder"
        Me.GroupBoxDemoText.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
