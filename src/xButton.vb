''' <summary>
''' User control that wraps an inner button and exposes the button's text and image index. It
''' re-raises the button's Click as Clicked, so hosts can handle an event on the control itself. The
''' mouse handlers restyle the inner button for each state: on hover it uses Standard style with a
''' blue border, while pressed it shows dark blue, and on leave it turns flat and borderless with
''' black text. When the control's own Enabled value changes, the text switches between black and
''' silver.
''' </summary>
Public Class xbutton

    ' ########################################
    ' * Properties
    ' ########################################
    Public Property ButtonText() As String
        Get
            Return btn.Text
        End Get
        Set(ByVal value As String)
            btn.Text = value
        End Set
    End Property
    Public Property ButtonImageIndex() As Integer
        Get
            ' ImageIndex points into the inner button's ImageList, which must be set for an image
            ' to appear.
            Return btn.ImageIndex
        End Get
        Set(ByVal value As Integer)
            btn.ImageIndex = value
        End Set
    End Property

    ' ########################################
    ' * Methods
    ' ########################################
    Private Sub btn_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn.EnabledChanged

    End Sub
    Private Sub btn_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn.GotFocus
        ' Clears the border width when focus arrives. This has an effect only while the button is
        ' in Flat style.
        btn.FlatAppearance.BorderSize = 0
    End Sub
    Private Sub btn_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btn.MouseDown
        btn.FlatAppearance.MouseOverBackColor = Color.White
        btn.FlatAppearance.BorderColor = Color.DarkBlue
        btn.BackColor = Color.White
        btn.ForeColor = Color.DarkBlue
    End Sub
    Private Sub btn_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn.MouseHover
        btn.FlatStyle = Windows.Forms.FlatStyle.Standard
        btn.FlatAppearance.BorderSize = 1
        btn.FlatAppearance.MouseOverBackColor = Color.White
        btn.FlatAppearance.BorderColor = Color.Blue
        btn.BackColor = Color.White
        btn.ForeColor = Color.Blue
    End Sub
    Private Sub btn_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn.MouseLeave
        ' Leaving returns the button to Flat style, undoing the Standard style set on hover.
        btn.FlatStyle = Windows.Forms.FlatStyle.Flat
        btn.FlatAppearance.BorderSize = 0
        btn.FlatAppearance.MouseOverBackColor = Color.White
        btn.FlatAppearance.BorderColor = Color.LightSkyBlue
        btn.BackColor = Color.White
        btn.ForeColor = Color.Black
    End Sub
    Private Sub btn_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btn.MouseUp
        btn.FlatAppearance.MouseOverBackColor = Color.White
        btn.FlatAppearance.BorderColor = Color.Blue
        btn.BackColor = Color.White
        btn.ForeColor = Color.Black
    End Sub
    Private Sub btn_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles btn.Paint
        ' Sets the white hover colour again on every repaint.
        btn.FlatAppearance.MouseOverBackColor = Color.White
    End Sub
    Private Sub btn_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn.Click
        ' Passes the inner button as the sender, not this control.
        RaiseEvent Clicked(sender, e)
    End Sub
    Private Sub xbutton_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If Me.Enabled = True Then
            ' Black matches the resting text colour that is set on mouse leave.
            btn.ForeColor = Color.Black
        Else
            btn.ForeColor = Color.Silver
        End If
    End Sub
End Class
