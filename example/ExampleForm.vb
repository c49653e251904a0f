' Hosts two ImageButtons, set up as the designer would; each click prints a line naming its button.
Public Class ExampleForm
    Inherits Form

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach the click handlers; each field gets its
    ''' ImageButton before the constructor body runs.
    ''' </summary>
    Friend WithEvents ImageButtonUser As New ImageButton()
    Friend WithEvents ImageButtonSystem As New ImageButton()

    Public Sub New()
        Text = "ImageButton example"
        ClientSize = New Size(212, 190)
        ImageButtonUser.Text = "User"
        ' User mode draws the three state images through the inner label, so this button needs its
        ' normal, hover and pressed swatches.
        ImageButtonUser.GraphicsMode = ImageButton.Mode.User
        ImageButtonUser.ImageAlign = ContentAlignment.MiddleCenter
        ImageButtonUser.TextAlign = ContentAlignment.MiddleCenter
        ImageButtonUser.ImageNormal = Swatch(Color.SteelBlue)
        ImageButtonUser.ImageHover = Swatch(Color.LightSkyBlue)
        ImageButtonUser.ImagePressed = Swatch(Color.Navy)
        ImageButtonUser.Location = New Point(10, 10)
        ImageButtonSystem.Text = "System"
        ' System mode shows the inner template button instead, so no images are given here.
        ImageButtonSystem.GraphicsMode = ImageButton.Mode.System
        ImageButtonSystem.TextAlign = ContentAlignment.MiddleCenter
        ImageButtonSystem.Location = New Point(10, 100)
        Controls.Add(ImageButtonUser)
        Controls.Add(ImageButtonSystem)
    End Sub

    Private Shared Function Swatch(color As Color) As Bitmap
        ' Each swatch is a 192 by 80 solid fill; the Graphics is disposed, but the bitmap goes to
        ' the caller and stays in use by the button.
        Dim bitmap As New Bitmap(192, 80)
        Using graphics As Graphics = Graphics.FromImage(bitmap)
            graphics.Clear(color)
        End Using
        Return bitmap
    End Function

    Private Sub ImageButtonUser_Click(sender As Object, e As EventArgs) Handles ImageButtonUser.Click
        Console.WriteLine("ImageButtonUser clicked")
    End Sub

    Private Sub ImageButtonSystem_Click(sender As Object, e As EventArgs) Handles ImageButtonSystem.Click
        Console.WriteLine("ImageButtonSystem clicked")
    End Sub

    <STAThread>
    Shared Sub Main()
        Application.Run(New ExampleForm())
    End Sub
End Class
