' The flat controls of the window: each with the members the forms set or call.
Imports System.Drawing.Drawing2D

''' <summary>
''' Base of the painted controls: it turns on user painting, double buffering, redraw on resize and
''' transparent BackColor, starts the text white, and gives subclasses DrawCentered for their
''' OnPaint.
''' </summary>
Public MustInherit Class FlatControl
    Inherits Control

    ' Every flat control paints itself, double-buffered, again on each resize.
    Friend Const PaintStyles As ControlStyles = ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                                                 ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw

    Sub New()
        SetStyle(PaintStyles Or ControlStyles.SupportsTransparentBackColor, True)
        ForeColor = Color.White
    End Sub

    Protected Sub DrawCentered(g As Graphics, text As String, color As Color, r As Rectangle)
        ' The text is centred both ways in r, uses the control's own Font and stays on one line,
        ' so longer text is not wrapped.
        TextRenderer.DrawText(g, text, Font, r, color, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
    End Sub
End Class

''' <summary>
''' Container drawn as a borderless window: a press in the 46-pixel header followed by a left-button
''' drag moves the parent form, and with HeaderMaximize set a double-click there toggles maximised.
''' </summary>
Public Class FormSkin
    Inherits ContainerControl

    Private Const HeaderHeight As Integer = 46
    ''' <summary>
    ''' Press point in client coordinates; only presses above HeaderHeight let a later drag move the
    ''' form.
    ''' </summary>
    Private dragStart As Point
    Public Property BaseColor As Color = Color.FromArgb(60, 70, 73)
    Public Property BorderColor As Color = Color.FromArgb(53, 58, 60)
    Public Property FlatColor As Color = Color.FromArgb(35, 168, 109)
    Public Property HeaderColor As Color = Color.FromArgb(45, 47, 49)
    Public Property HeaderMaximize As Boolean

    Sub New()
        SetStyle(FlatControl.PaintStyles, True)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        dragStart = e.Location
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        ' There is no drag for a maximised or minimised form, for another button, or for a press
        ' below the header.
        If e.Button = MouseButtons.Left AndAlso dragStart.Y < HeaderHeight AndAlso FindForm().WindowState = FormWindowState.Normal Then
            ' The form moves by the pointer's offset from the press point, and the skin moves with
            ' it, so the pointer is back on that point: a press at (100, 20) and a move to (103,
            ' 22) shift the form by (3, 2).
            FindForm().Location += New Size(e.X - dragStart.X, e.Y - dragStart.Y)
        End If
    End Sub

    Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
        MyBase.OnMouseDoubleClick(e)
        ' Maximized goes to Normal; any other state, Minimized included, goes to Maximized.
        If HeaderMaximize AndAlso e.Y < HeaderHeight Then
            FindForm().WindowState = If(FindForm().WindowState = FormWindowState.Maximized, FormWindowState.Normal, FormWindowState.Maximized)
        End If
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g = e.Graphics
        g.Clear(BaseColor)
        Using header As New SolidBrush(HeaderColor), accent As New SolidBrush(FlatColor), border As New Pen(BorderColor)
            g.FillRectangle(header, 0, 0, Width, HeaderHeight)
            g.FillRectangle(accent, 16, 16, 4, 14)
            ' The border is drawn after the fills so it stays on top; Width - 1 and Height - 1 put
            ' its right and bottom edges on the last visible pixel.
            g.DrawRectangle(border, 0, 0, Width - 1, Height - 1)
        End Using
        TextRenderer.DrawText(g, Text, Font, New Point(26, 12), Color.FromArgb(243, 243, 243))
    End Sub
End Class

''' <summary>
''' Tabs are painted by hand: the background is cleared to BaseColor, then each header gets centred
''' text, and the selected one is filled with ActiveColor first.
''' </summary>
Public Class FlatTabControl
    Inherits TabControl

    Public Property ActiveColor As Color = Color.FromArgb(35, 168, 109)
    Public Property BaseColor As Color = Color.FromArgb(45, 47, 49)

    Sub New()
        SetStyle(FlatControl.PaintStyles, True)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        e.Graphics.Clear(BaseColor)
        For i = 0 To TabCount - 1
            Dim r = GetTabRect(i)
            If i = SelectedIndex Then
                Using b As New SolidBrush(ActiveColor)
                    e.Graphics.FillRectangle(b, r)
                End Using
            End If
            TextRenderer.DrawText(e.Graphics, TabPages(i).Text, Font, r, Color.White, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        Next
    End Sub
End Class

Public Class FlatGroupBox
    Inherits ContainerControl

    Public Property BaseColor As Color = Color.FromArgb(60, 70, 73)
    Public Property ShowText As Boolean = True

    Sub New()
        SetStyle(FlatControl.PaintStyles Or ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Using b As New SolidBrush(BaseColor), line As New Pen(Color.FromArgb(45, 47, 49))
            e.Graphics.FillRectangle(b, ClientRectangle)
            ' DrawRectangle covers one pixel more than its size, so a control 100 wide is framed
            ' from column 2 to 97, leaving two free pixels on each side.
            e.Graphics.DrawRectangle(line, 2, 2, Width - 5, Height - 5)
        End Using
        If ShowText Then TextRenderer.DrawText(e.Graphics, Text, Font, New Point(10, 8), Color.White)
    End Sub
End Class

Public Class FlatLabel
    Inherits Label
End Class

''' <summary>
''' Flat text box built from a borderless TextBox child: the wrapper's properties read and write the
''' child, typing in the child reaches the wrapper's TextChanged, and the wrapper paints only the
''' padding.
''' </summary>
Public Class FlatTextBox
    Inherits FlatControl

    ''' <summary>
    ''' The initialiser runs before the constructor body, so Box already exists when setting Size
    ''' triggers OnResize.
    ''' </summary>
    Private WithEvents Box As New TextBox With {.BorderStyle = BorderStyle.None, .BackColor = Color.FromArgb(45, 47, 49)}

    Sub New()
        Size = New Size(135, 29)
        Controls.Add(Box)
        ' Setting Multiline, even to False, also resets the scroll bars and docking and reruns
        ' OnResize now that Box is a child.
        Multiline = False
    End Sub

    Public Overrides Property Text As String
        Get
            Return Box.Text
        End Get
        Set(value As String)
            Box.Text = value
        End Set
    End Property

    Public Property MaxLength As Integer
        Get
            Return Box.MaxLength
        End Get
        Set(value As Integer)
            Box.MaxLength = value
        End Set
    End Property

    Public Property Multiline As Boolean
        Get
            Return Box.Multiline
        End Get
        Set(value As Boolean)
            Box.Multiline = value
            Box.ScrollBars = If(value, ScrollBars.Vertical, ScrollBars.None)
            ' A multiline child fills the wrapper by docking, and OnResize leaves it alone; a
            ' single-line child is placed by hand in OnResize.
            Box.Dock = If(value, DockStyle.Fill, DockStyle.None)
            OnResize(EventArgs.Empty)
        End Set
    End Property

    Public Property [ReadOnly] As Boolean
        Get
            Return Box.ReadOnly
        End Get
        Set(value As Boolean)
            Box.ReadOnly = value
        End Set
    End Property

    Public Property TextAlign As HorizontalAlignment
        Get
            Return Box.TextAlign
        End Get
        Set(value As HorizontalAlignment)
            Box.TextAlign = value
        End Set
    End Property

    Public Property TextColor As Color
        Get
            Return Box.ForeColor
        End Get
        Set(value As Color)
            Box.ForeColor = value
        End Set
    End Property

    Public Property UseSystemPasswordChar As Boolean
        Get
            Return Box.UseSystemPasswordChar
        End Get
        Set(value As Boolean)
            Box.UseSystemPasswordChar = value
        End Set
    End Property

    Private Sub Box_TextChanged(sender As Object, e As EventArgs) Handles Box.TextChanged
        ' Both typing and the Text setter, which writes the child, reach the wrapper's TextChanged
        ' through this handler.
        OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        ' The child keeps its own height, sits 8 pixels in on each side and is centred vertically:
        ' a 135-by-29 wrapper around a child 20 high puts it at y (29 - 20) \ 2 = 4 with width
        ' 119.
        If Not Box.Multiline Then Box.SetBounds(8, (Height - Box.Height) \ 2, Width - 16, Box.Height)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        e.Graphics.Clear(Box.BackColor)
    End Sub
End Class

Public Class FlatButton
    Inherits FlatControl

    Public Property BaseColor As Color = Color.FromArgb(35, 168, 109)
    Public Property Rounded As Boolean
    Public Property TextColor As Color = Color.FromArgb(243, 243, 243)

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Using b As New SolidBrush(BaseColor)
            If Rounded Then
                ' The pill is two circles of diameter Height - 1 at both ends plus a rectangle
                ' between their centres: at 120 by 30 the circles start at x 0 and x 90, and the
                ' rectangle spans x 15 to 105.
                e.Graphics.FillEllipse(b, 0, 0, Height - 1, Height - 1)
                e.Graphics.FillEllipse(b, Width - Height, 0, Height - 1, Height - 1)
                e.Graphics.FillRectangle(b, Height \ 2, 0, Width - Height, Height)
            Else
                e.Graphics.FillRectangle(b, ClientRectangle)
            End If
        End Using
        DrawCentered(e.Graphics, Text, TextColor, ClientRectangle)
    End Sub
End Class

' A box that a click checks and unchecks.
Public MustInherit Class FlatCheckControl
    Inherits FlatControl

    Private _checked As Boolean

    Public Property Checked As Boolean
        Get
            Return _checked
        End Get
        Set(value As Boolean)
            _checked = value
            ' Every change of Checked, whether from a click or from code, repaints the control.
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnClick(e As EventArgs)
        ' Checked is flipped before MyBase.OnClick, so Click handlers already see the new value.
        Checked = Not Checked
        MyBase.OnClick(e)
    End Sub
End Class

Public Class FlatCheckBox
    Inherits FlatCheckControl

    Public Enum _Options
        Style1
        Style2
    End Enum

    Private style As _Options
    Public Property BaseColor As Color = Color.FromArgb(45, 47, 49)
    Public Property BorderColor As Color = Color.FromArgb(35, 168, 109)

    Public Property Options As _Options
        Get
            Return style
        End Get
        Set(value As _Options)
            style = value
        End Set
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        e.Graphics.Clear(BackColor)
        ' The 15-pixel box is centred vertically: a Height of 22 gives y (22 - 16) \ 2 = 3.
        Dim box As New Rectangle(0, (Height - 16) \ 2, 15, 15)
        Using b As New SolidBrush(BaseColor), p As New Pen(BorderColor), mark As New SolidBrush(BorderColor)
            e.Graphics.FillRectangle(b, box)
            e.Graphics.DrawRectangle(p, box)
            If Checked Then e.Graphics.FillRectangle(mark, 4, box.Y + 4, 8, 8)
        End Using
        TextRenderer.DrawText(e.Graphics, Text, Font, New Point(20, (Height - Font.Height) \ 2), ForeColor)
    End Sub
End Class

Public Class FlatToggle
    Inherits FlatCheckControl

    Public Enum _Options
        Style1
        Style2
        Style3
    End Enum

    Private style As _Options
    Public Event CheckedChanged(sender As Object)

    Public Property Options As _Options
        Get
            Return style
        End Get
        Set(value As _Options)
            style = value
        End Set
    End Property

    ' Only a click raises CheckedChanged: setting Checked from code does not.
    Protected Overrides Sub OnClick(e As EventArgs)
        ' MyBase.OnClick flips Checked first, so CheckedChanged handlers read the new state.
        MyBase.OnClick(e)
        RaiseEvent CheckedChanged(Me)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Dim track As New Rectangle(0, 0, Width - 1, Height - 1)
        Using b As New SolidBrush(If(Checked, Color.FromArgb(35, 168, 109), Color.FromArgb(45, 47, 49))), knob As New SolidBrush(Color.FromArgb(243, 243, 243))
            e.Graphics.FillRectangle(b, track)
            ' The knob's side is Height - 7; it sits 3 pixels in from the left when off and at
            ' Width - Height + 3 when on: at 76 by 27 that is a 20-pixel knob at x 3 or x 52.
            e.Graphics.FillRectangle(knob, If(Checked, Width - Height + 3, 3), 3, Height - 7, Height - 7)
        End Using
        ' The label goes in the part of the track that the knob leaves free: left when on, right
        ' when off.
        DrawCentered(e.Graphics, If(Checked, "ON", "OFF"), Color.White, If(Checked, New Rectangle(0, 0, Width - Height, Height), New Rectangle(Height, 0, Width - Height, Height)))
    End Sub
End Class

''' <summary>
''' Coloured banner: kind picks the background, the text wraps within 10-pixel margins, a change of
''' kind or text repaints it, and a click hides it.
''' </summary>
Public Class FlatAlertBox
    Inherits FlatControl

    Public Enum _Kind
        Success
        [Error]
        Info
    End Enum

    Private alertKind As _Kind

    Public Property kind As _Kind
        Get
            Return alertKind
        End Get
        Set(value As _Kind)
            alertKind = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        Hide()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim colors = {Color.FromArgb(35, 168, 109), Color.FromArgb(212, 86, 86), Color.FromArgb(72, 133, 195)}
        ' The array is indexed by the enum value, Success 0, Error 1, Info 2, so _Kind and the
        ' colours must stay in the same order; any other value fails here.
        e.Graphics.Clear(colors(alertKind))
        TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(10, 0, Width - 20, Height), Color.White, TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
    End Sub
End Class

''' <summary>
''' Number box with "-" and "+" buttons in its right 48 pixels; a press steps Value by one within
''' Minimum and Maximum, but a Value set from code is stored as given.
''' </summary>
Public Class FlatNumeric
    Inherits FlatControl

    Private _value As Long
    Public Property Minimum As Long
    Public Property Maximum As Long = 100
    Public Property BaseColor As Color = Color.FromArgb(45, 47, 49)
    Public Property ButtonColor As Color = Color.FromArgb(35, 168, 109)

    Public Property Value As Long
        Get
            Return _value
        End Get
        Set(value As Long)
            _value = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' "+" is the right 24 pixels and "-" the 24 before them: for Width 100, x 76 to 99 adds
        ' one while below Maximum, x 52 to 75 subtracts one while above Minimum, and anywhere else
        ' does nothing.
        If e.X >= Width - 24 AndAlso Value < Maximum Then
            Value += 1
        ElseIf e.X >= Width - 48 AndAlso e.X < Width - 24 AndAlso Value > Minimum Then
            Value -= 1
        End If
    End Sub

    ' A quick second press raises DoubleClick instead of Click: it changed Value as well.
    Protected Overrides Sub OnDoubleClick(e As EventArgs)
        MyBase.OnDoubleClick(e)
        OnClick(e)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Using b As New SolidBrush(BaseColor), buttons As New SolidBrush(ButtonColor)
            e.Graphics.FillRectangle(b, ClientRectangle)
            e.Graphics.FillRectangle(buttons, Width - 48, 0, 48, Height)
        End Using
        DrawCentered(e.Graphics, Value.ToString(), ForeColor, New Rectangle(0, 0, Width - 48, Height))
        DrawCentered(e.Graphics, "-", Color.White, New Rectangle(Width - 48, 0, 24, Height))
        DrawCentered(e.Graphics, "+", Color.White, New Rectangle(Width - 24, 0, 24, Height))
    End Sub
End Class

''' <summary>
''' Caption button: OnPaint clears to BaseColor and passes a 2-pixel pen in TextColor to each
''' subclass's DrawGlyph, which must not keep the pen, since it is disposed afterwards.
''' </summary>
Public MustInherit Class FlatCaptionButton
    Inherits FlatControl

    Public Property BaseColor As Color = Color.FromArgb(45, 47, 49)
    Public Property TextColor As Color = Color.FromArgb(243, 243, 243)

    Protected MustOverride Sub DrawGlyph(g As Graphics, p As Pen)

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        e.Graphics.Clear(BaseColor)
        Using p As New Pen(TextColor, 2)
            DrawGlyph(e.Graphics, p)
        End Using
    End Sub
End Class

Public Class FlatMax
    Inherits FlatCaptionButton

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        FindForm().WindowState = If(FindForm().WindowState = FormWindowState.Maximized, FormWindowState.Normal, FormWindowState.Maximized)
    End Sub

    Protected Overrides Sub DrawGlyph(g As Graphics, p As Pen)
        g.DrawRectangle(p, 4, 4, Width - 9, Height - 9)
    End Sub
End Class

Public Class FlatMini
    Inherits FlatCaptionButton

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        FindForm().WindowState = FormWindowState.Minimized
    End Sub

    Protected Overrides Sub DrawGlyph(g As Graphics, p As Pen)
        g.DrawLine(p, 4, Height - 5, Width - 5, Height - 5)
    End Sub
End Class

Public Class FlatClose
    Inherits FlatCaptionButton

    ' The Click handlers run first (they give the lock back), then the program ends.
    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        ' Environment.Exit ends the process without the forms' FormClosing or FormClosed events,
        ' so nothing runs after the Click handlers.
        Environment.Exit(0)
    End Sub

    Protected Overrides Sub DrawGlyph(g As Graphics, p As Pen)
        g.DrawLine(p, 4, 4, Width - 5, Height - 5)
        g.DrawLine(p, Width - 5, 4, 4, Height - 5)
    End Sub
End Class
