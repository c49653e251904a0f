' Implements a clickable image control that swaps among normal, hover and pressed images on
' ButtonLabel as the mouse and focus change, and republishes clicks as its own Click event. Two
' child controls share the text and alignment settings, and GraphicsMode chooses which one is
' visible: ButtonLabel with its image states in User mode, ButtonTemplate in System mode. Clicks
' on either child go through ButtonLabel_Click, which counts them and, while _bDV is true, shows
' FormDemoReminder modally on every third click before raising Click. Enter and Space raise Click
' from the keyboard handler after briefly showing the pressed image.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.ComponentModel.Design.Serialization

<System.ComponentModel.DefaultPropertyAttribute("ImageNormal")> _
<ToolboxBitmap(GetType(ImageButton), "dllbuttonblau.bmp")> _
<System.ComponentModel.DefaultEventAttribute("Click")> Partial Public Class ImageButton
    Event Click(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Sub New()
        MyBase.New()

        InitializeComponent()
        ' Lets the control accept a transparent BackColor, so a parent's background can show
        ' around the images.
        MyBase.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        ' Runs the default mode through the setter so the visibility of both children matches
        ' _enuGraphicsMode from the start; with the default Mode.User, ButtonLabel is shown and
        ' ButtonTemplate hidden.
        Me.GraphicsMode = _enuGraphicsMode

    End Sub

    Private _imgNormal As Image

    Public Property ImageNormal() As Image
        Get
            Return _imgNormal
        End Get
        Set(ByVal Value As Image)
            Try
                _imgNormal = Value
                ' Only the normal image is shown at once; the hover and pressed images are just
                ' stored until the mouse and focus handlers swap them in.
                ButtonLabel.Image = _imgNormal
            Catch
            End Try
        End Set
    End Property

    Private _imgHover As Image

    Public Property ImageHover() As Image
        Get
            Return _imgHover
        End Get
        Set(ByVal Value As Image)
            Try
                _imgHover = Value
            Catch
            End Try
        End Set
    End Property

    Private _imgPressed As Image

    Public Property ImagePressed() As Image
        Get
            Return _imgPressed
        End Get
        Set(ByVal Value As Image)
            Try
                _imgPressed = Value
            Catch
            End Try
        End Set
    End Property
    Private _imgDisabled As Image

    Public Property ImageAlign() As ContentAlignment
        Get
            ' Reads from ButtonLabel alone; the setter keeps both children equal, so either would
            ' give the same value.
            ImageAlign = ButtonLabel.ImageAlign
        End Get
        Set(ByVal Value As ContentAlignment)
            ButtonLabel.ImageAlign = Value
            ButtonTemplate.ImageAlign = Value
        End Set
    End Property

    Public Property TextAlign() As ContentAlignment
        Get
            TextAlign = ButtonLabel.TextAlign
        End Get
        Set(ByVal Value As ContentAlignment)
            ButtonLabel.TextAlign = Value
            ButtonTemplate.TextAlign = Value
        End Set
    End Property

    Private _strText As String

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
     System.ComponentModel.Browsable(True), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
     System.ComponentModel.Localizable(True)> _
   Overrides Property Text() As String
        Get
            ' Returns the stored field rather than reading a child, so the value is the last one
            ' assigned even though both children also hold it.
            Text = _strText
        End Get
        Set(ByVal Value As String)
            _strText = Value
            ButtonLabel.Text = Value
            ButtonTemplate.Text = Value
        End Set
    End Property

    Public Enum Mode
        System = 0
        User = 1
    End Enum
    Private _enuGraphicsMode As Mode = Mode.User
    Public Property GraphicsMode() As Mode
        Get
            GraphicsMode = _enuGraphicsMode
        End Get
        Set(ByVal Value As Mode)
            _enuGraphicsMode = Value
            If _enuGraphicsMode = Mode.System Then
                ButtonLabel.Visible = False
                ButtonTemplate.Visible = True
            Else
                ButtonLabel.Visible = True
                ButtonTemplate.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Also handles GotFocus, so keyboard focus shows the hover image just as the mouse does;
    ''' Refresh repaints at once instead of waiting for the next paint.
    ''' </summary>
    Private Sub ButtonLabel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLabel.MouseEnter, Me.GotFocus
        Try
            ButtonLabel.Image = _imgHover
            Me.Refresh()
        Catch
        End Try
    End Sub

    Private Sub ButtonLabel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLabel.MouseLeave, Me.LostFocus
        Try
            ButtonLabel.Image = _imgNormal
            Me.Refresh()
        Catch
        End Try
    End Sub

    Private Sub ButtonLabel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonLabel.MouseDown
        Try
            ButtonLabel.Image = _imgPressed
            Me.Refresh()
        Catch
        End Try
    End Sub

    Private Sub ButtonLabel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonLabel.MouseUp
        Try
            ' Goes back to the hover image rather than the normal one, since the pointer is still
            ' over the label when the button is released.
            ButtonLabel.Image = _imgHover
            Me.Refresh()
        Catch
        End Try
    End Sub


    Private _intDVCounter As Integer = 0
    Private _bDV As Boolean = True
    Private Sub ButtonLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLabel.Click, ButtonTemplate.Click
        If _bDV Then
            Try
                _intDVCounter = _intDVCounter + 1
                ' The counter rises on every click, so clicks 1 and 2 pass straight through, click
                ' 3 gives 3 Mod 3 = 0 and shows the reminder, and so on at 6, 9 and later.
                If _intDVCounter Mod 3 = 0 Then
                    Dim _formDemoReminderForm As New FormDemoReminder
                    _formDemoReminderForm.ShowDialog()
                    ' A form shown with ShowDialog is not disposed when it closes, so it is
                    ' disposed here.
                    _formDemoReminderForm.Dispose()
                    _formDemoReminderForm = Nothing
                End If
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
        End If
        ' Outside the If and the Try, so Click is raised after the reminder closes, and also after
        ' an error was shown in the message box.
        RaiseEvent Click(Me, e)
    End Sub

    ''' <summary>
    ''' Enter and Space raise Click directly, not through ButtonLabel_Click, so key
    ''' presses never advance the reminder counter.
    ''' </summary>
    Private Sub ImageButton_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' ControlChars.Cr is the character the Enter key produces in KeyPress.
        If e.KeyChar = ControlChars.Cr Or e.KeyChar = " "c Then 'typed <ENTER> or <SPACE>
            ButtonLabel.Image = _imgPressed
            Me.Refresh()
            'raise Click-Event
            'note that in focused state the image may be graphically incorrect
            RaiseEvent Click(Me, e)
            ButtonLabel.Image = _imgNormal
            Me.Refresh()
        End If
    End Sub
End Class
