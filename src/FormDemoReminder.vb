Partial Public Class FormDemoReminder

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Me.Close()
    End Sub

    Private Sub LinkLabelBuyOnline_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelBuyOnline.LinkClicked
        ' Marks the clicked link visited so it is drawn in the visited color.
        LinkLabelBuyOnline.Links(LinkLabelBuyOnline.Links.IndexOf(e.Link)).Visited = True
        Dim target As String = "www.gallelin.example/index.php?id=imagebutton"
        ' If the value looks like a URL, navigate to it.
        If (Not Nothing = target) And target.StartsWith("www") Then
            ' Process.Start hands the string to the shell, which opens it with the default
            ' handler.
            Process.Start(target)
        End If
    End Sub
End Class
