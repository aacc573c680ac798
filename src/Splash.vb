Imports System.Drawing.Drawing2D

''' <summary>
''' Borderless splash form with rounded corners. A second, semi-transparent black form is drawn
''' behind it as the outline.
''' </summary>
Public Class Splash

    ' This is the helper form that will draw the border
    Dim _borderForm As Form = New Form
    Private ReadOnly _bk1 As Color = Color.FloralWhite
    Private ReadOnly _bk2 As Color = Color.PaleTurquoise

    Private Sub Splash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim currentTime As DateTime = Now
        Dim msg As Integer = currentTime.Minute
        ' An odd minute shows PictureBox1 on FloralWhite, and an even minute shows PictureBox2 on
        ' PaleTurquoise. Both pictures start hidden, so exactly one of them appears.
        If msg Mod 2 = 1 Then
            PictureBox1.Visible = True
            Me.BackColor = _bk1
        Else
            PictureBox2.Visible = True
            Me.BackColor = _bk2
        End If
        lblVersion.Text = "Version: " & Application.ProductVersion
        ' This is the last-write time of the assembly file, so copying or rewriting the file
        ' changes the date shown.
        lbldate.Text = System.IO.File.GetLastWriteTime(System.Reflection.Assembly.GetExecutingAssembly.Location).ToLongDateString

        ' Round the corners of this form
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        ' The region clips the form to the rounded shape. It must be set before the border form,
        ' which copies Me.Bounds.
        Me.Region = New Region(RoundedRectangle(Me.ClientRectangle, 50))

        ' Create and show my "border form".  Note, it will be just
        ' slightly larger than this form, giving the illusion of a border
        With _borderForm
            .ShowInTaskbar = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .StartPosition = Windows.Forms.FormStartPosition.Manual
            .BackColor = Color.Black
            .Opacity = 0.25 'I want some transparency, try removing this line 

            ' Set the location of my "border form" to be slightly larger
            ' than Me.  Note that I set the "border form" behind this form
            Dim newBounds As Rectangle = Me.Bounds
            ' With a 777x361 form, the border form becomes 781x365 and sits 2 pixels up and to the
            ' left.
            newBounds.Inflate(2, 2)
            .Bounds = newBounds
            .Region = New Region(RoundedRectangle(.ClientRectangle, 50))

            ' Now, I want to exclude this form's region from being included
            ' in the "border form"'s region.  The border form's region will become
            ' a "ring".  I created another rounded rectangle 2 pixels smaller
            ' than the main form.  The 48 in that function's call is illusory.  I had to
            ' make it smaller than "diam" of the main form's rounded rectangle 
            Dim activeArea As New Rectangle(3, 3, Width - 4, Height - 4)
            ' These coordinates are in the border form's own space. Cutting out the inner shape
            ' leaves only a thin ring visible around the splash form.
            .Region.Exclude(RoundedRectangle(activeArea, 48))
            ' Show the "border form"
            .Show(Me)
        End With
    End Sub

#Region " Rounded Rectangle "
    ''' <summary>
    ''' The four arcs run clockwise from the top-left corner. diam is the corner diameter, so it
    ''' must not exceed the rectangle's width or height.
    ''' </summary>
    Private Function RoundedRectangle(ByVal rect As RectangleF, ByVal diam As Single) As GraphicsPath
        ' Create a rounded rectangle GraphicsPath
        Dim path As New GraphicsPath
        path.AddArc(rect.Left, rect.Top, diam, diam, 180, 90)
        path.AddArc(rect.Right - diam, rect.Top, diam, diam, 270, 90)
        path.AddArc(rect.Right - diam, rect.Bottom - diam, diam, diam, 0, 90)
        path.AddArc(rect.Left, rect.Bottom - diam, diam, diam, 90, 90)
        path.CloseFigure()
        Return path
    End Function


    Private Sub Splash_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint

        e.Graphics.SmoothingMode = SmoothingMode.HighQuality

        ' Me.Width can stand in for the client width because the form has no border.
        Dim activeAreaRect As New Rectangle(1, 1, Me.Width - 2, Me.Height - 2)
        Dim path As GraphicsPath = RoundedRectangle(activeAreaRect, 48)

        ' Draw a black border
        Using p As New Pen(Color.Black, 2)
            e.Graphics.DrawPath(p, path)
        End Using
        path.Dispose()
    End Sub

#End Region
End Class
