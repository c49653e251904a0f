''' <summary>
''' Checks ImageButton from outside by finding its inner "ButtonLabel" and "ButtonTemplate" children
''' and calling their protected On... methods by reflection through Raise, instead of sending real
''' input. NewButton builds each button in designer order. The assertions then read the inner
''' controls to see which image, text, alignment and visibility reached them. WatchReminder wraps
''' any action that may open FormDemoReminder, logging and dismissing it so the Click log shows
''' where the reminder fell. It finds the reminder through Application.OpenForms, which the whole
''' process shares, and the assembly attribute in the reminder tests turns off parallel test runs.
''' </summary>
Public Class ImageButtonTests

    ' Sets Text and GraphicsMode first, as the designer does.
    Private Shared Function NewButton(mode As ImageButton.Mode) As ImageButton
        Dim button As New ImageButton()
        button.Text = "Go"
        button.GraphicsMode = mode
        Return button
    End Function

    ' Raises a control's event through its protected On... method, so the handlers bound to it run.
    Friend Shared Sub Raise(target As Control, method As String, e As EventArgs)
        ' GetMethod gives Nothing for a wrong name, which fails here with a
        ' NullReferenceException; exceptions thrown by the handlers come back wrapped in
        ' TargetInvocationException.
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {e})
    End Sub

    Private Shared Function Inner(button As ImageButton, name As String) As Control
        ' Looks up a direct child by its Name; an absent name gives Nothing, so the caller's cast
        ' still succeeds and the failure shows only on use.
        Return button.Controls(name)
    End Function

    ' Runs the action while a timer watches for the reminder: the timer logs "reminder" and closes it
    ' with its OK button, as a user would.
    Private Shared Sub WatchReminder(log As List(Of String), action As Action)
        ' A Windows Forms timer ticks only while messages are pumped, so during this synchronous
        ' action it can reach a reminder only if the action runs a message loop, as a modal form
        ' does.
        Using timer As New Timer()
            timer.Interval = 50
            AddHandler timer.Tick, Sub()
                                       For Each form As Form In Application.OpenForms
                                           If TypeOf form Is FormDemoReminder Then
                                               log.Add("reminder")
                                               CType(form.Controls("ButtonOK"), Button).PerformClick()
                                               ' Stop here: the click closes the form, which
                                               ' removes it from OpenForms while that collection is
                                               ' being enumerated.
                                               Exit For
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
    End Sub

    <Fact>
    Public Sub NormalImageTextAndAlignmentsReachBothInnerControls()
        Dim normal As New Bitmap(4, 4)
        Dim button As ImageButton = NewButton(ImageButton.Mode.User)
        button.ImageNormal = normal
        button.Text = "Start"
        button.ImageAlign = ContentAlignment.TopLeft
        button.TextAlign = ContentAlignment.BottomRight
        Dim label As Label = CType(Inner(button, "ButtonLabel"), Label)
        Dim template As Button = CType(Inner(button, "ButtonTemplate"), Button)
        Assert.Same(normal, label.Image)
        Assert.Equal("Start", label.Text)
        Assert.Equal("Start", template.Text)
        Assert.Equal(ContentAlignment.TopLeft, template.ImageAlign)
        Assert.Equal(ContentAlignment.TopLeft, button.ImageAlign)
        Assert.Equal(ContentAlignment.BottomRight, template.TextAlign)
        Assert.Equal(ContentAlignment.BottomRight, button.TextAlign)
    End Sub

    <Fact>
    Public Sub MouseAndFocusShowTheStateImages()
        Dim button As ImageButton = NewButton(ImageButton.Mode.User)
        button.ImageNormal = New Bitmap(4, 4)
        button.ImageHover = New Bitmap(4, 4)
        button.ImagePressed = New Bitmap(4, 4)
        Dim label As Label = CType(Inner(button, "ButtonLabel"), Label)
        ' Left button, one click, at (2, 2), wheel delta 0; the same arguments serve for both
        ' press and release.
        Dim mouse As New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)
        Raise(label, "OnMouseEnter", EventArgs.Empty)
        Assert.Same(button.ImageHover, label.Image)
        Raise(label, "OnMouseDown", mouse)
        Assert.Same(button.ImagePressed, label.Image)
        Raise(label, "OnMouseUp", mouse)
        ' After release the pointer is still over the label, so the hover image returns rather
        ' than the normal one.
        Assert.Same(button.ImageHover, label.Image)
        Raise(label, "OnMouseLeave", EventArgs.Empty)
        Assert.Same(button.ImageNormal, label.Image)
        ' Focus is raised on the outer button, not on the label, yet it still swaps the label's
        ' image.
        Raise(button, "OnGotFocus", EventArgs.Empty)
        Assert.Same(button.ImageHover, label.Image)
        Raise(button, "OnLostFocus", EventArgs.Empty)
        Assert.Same(button.ImageNormal, label.Image)
    End Sub

    <Fact>
    Public Sub GraphicsModeShowsOneInnerControl()
        Dim button As ImageButton = NewButton(ImageButton.Mode.System)
        Assert.True(Inner(button, "ButtonTemplate").Visible)
        Assert.False(Inner(button, "ButtonLabel").Visible)
        button.GraphicsMode = ImageButton.Mode.User
        Assert.False(Inner(button, "ButtonTemplate").Visible)
        Assert.True(Inner(button, "ButtonLabel").Visible)
        ' Made in code with GraphicsMode never set: the default User mode shows the label alone.
        Dim plain As New ImageButton()
        Assert.Equal(ImageButton.Mode.User, plain.GraphicsMode)
        Assert.False(Inner(plain, "ButtonTemplate").Visible)
        Assert.True(Inner(plain, "ButtonLabel").Visible)
    End Sub

    <Fact>
    Public Sub ClickOnEitherInnerControlRaisesClickFromTheButton()
        Dim button As ImageButton = NewButton(ImageButton.Mode.User)
        Dim senders As New List(Of Object)
        AddHandler button.Click, Sub(sender, e) senders.Add(sender)
        ' Both inner controls are raised even in User mode, where the template is hidden.
        Raise(Inner(button, "ButtonLabel"), "OnClick", EventArgs.Empty)
        Raise(Inner(button, "ButtonTemplate"), "OnClick", EventArgs.Empty)
        ' The handler must see the outer button as sender each time, never the inner control.
        Assert.Equal(New Object() {button, button}, senders)
    End Sub

    <Fact>
    Public Sub EnterAndSpaceRaiseClickWithoutCountingForTheReminder()
        Dim button As ImageButton = NewButton(ImageButton.Mode.User)
        Dim log As New List(Of String)
        AddHandler button.Click, Sub(sender, e) log.Add("click")
        ' Carriage return and space each raise Click, and the letters do nothing: three entries in
        ' all, none of them a reminder.
        For Each key As Char In {ControlChars.Cr, " "c, "a"c, ControlChars.Cr, "b"c}
            WatchReminder(log, Sub() Raise(button, "OnKeyPress", New KeyPressEventArgs(key)))
        Next
        Assert.Equal(3, log.Count)
        ' Two mouse clicks follow; with keys not counted they are only the first and second, so no
        ' reminder may appear.
        For click As Integer = 1 To 2
            WatchReminder(log, Sub() Raise(Inner(button, "ButtonLabel"), "OnClick", EventArgs.Empty))
        Next
        Assert.Equal({"click", "click", "click", "click", "click"}, log)
    End Sub

    <Fact>
    Public Sub EveryThirdMouseClickShowsTheReminderBeforeClick()
        Dim button As ImageButton = NewButton(ImageButton.Mode.System)
        Dim log As New List(Of String)
        AddHandler button.Click, Sub(sender, e) log.Add("click")
        For click As Integer = 1 To 6
            ' Odd clicks go to the template and even ones to the label, so the count must be
            ' shared by both inner controls.
            Dim name As String = If(click Mod 2 = 0, "ButtonLabel", "ButtonTemplate")
            WatchReminder(log, Sub() Raise(Inner(button, name), "OnClick", EventArgs.Empty))
        Next
        ' The reminder is logged before the third and sixth clicks, so it opens and is closed
        ' before Click is raised.
        Assert.Equal({"click", "click", "reminder", "click", "click", "click", "reminder", "click"}, log)
    End Sub

    <Fact>
    Public Sub ToolboxBitmapIsFoundFromTheAttribute()
        Dim attribute As ToolboxBitmapAttribute = CType(System.Attribute.GetCustomAttribute(GetType(ImageButton), GetType(ToolboxBitmapAttribute)), ToolboxBitmapAttribute)
        ' GetImage loads the bitmap the attribute points to; if the attribute itself were missing,
        ' the line above leaves Nothing and this call throws.
        Assert.NotNull(attribute.GetImage(GetType(ImageButton)))
    End Sub
End Class
