' A button drawn as a rounded gradient box with a vector icon and a caption, all rendered into
' Picture by Render_Pic. Changes to Aktiv, Enabled, Text, PictureSpec, size, hover and press all
' lead to Render_Pic, mostly through UpdatePicture, which skips hidden buttons; becoming visible
' therefore triggers Resize_Me. Backgrounds are cached in Pic_Cache under a key of state flags,
' size, PictureSpec and scales, and the caption is drawn on a fresh copy each time. A press raises
' Changed and Global_Events.Send_Change but leaves Aktiv as it was.
Imports System.ComponentModel

Namespace Calleza
Public Class PictureButton
    Inherits CustomPictureBox

    Private My_SZ As Size = New Size(-1, -1)
    Private Pic As String = ""
    <DisplayName("_11_Align")> Public Property Align As Alignment2 = Alignment2.Center2
    Sub New()
        DoubleBuffered = True
        AddHandler Global_Events.Translate, AddressOf Translate
    End Sub

    Sub New(Name As String, CT As String, ST As String, SZ As Size, LO As String, Optional Pic As String = "", Optional V As Boolean = True, Optional Parent As Form = Nothing)
        Me.New()
        If ST = "" Then ST = Name
        Me.Name = Name
        Me.ControlText = CT
        Me.ToolTipText = ST
        Me.DefaultSize = SZ
        Me.LayoutName = LO
        PictureSpec = Pic
        Align = Alignment2.BC
        Me.TabIndex = 0
        Me.TabStop = False
        Me.Visible = V
        If Not Parent Is Nothing Then Parent.Controls.Add(Me)
    End Sub

    Sub New(Name As String, CT As String, ST As String, Optional Pic As String = "", Optional X As Integer = -1, Optional Y As Integer = -1, Optional W As Integer = -1, Optional H As Integer = -1, Optional Parent As Form = Nothing, Optional Handler As [Delegate] = Nothing)
        Me.New()
        Me.Name = Name
        U(Me, X, Y, W, H, TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        Me.ControlText = CT
        Me.ToolTipText = ST
        PictureSpec = Pic
        ' Handler must be a ChangedEventHandler, since DirectCast throws for any other delegate
        ' type.
        If Not Handler Is Nothing Then AddHandler Changed, DirectCast(Handler, ChangedEventHandler)
        If Not Parent Is Nothing Then Parent.Controls.Add(Me)
    End Sub

    ''' <summary>
    ''' This hides the base Enabled only for callers typed as PictureButton. The EnabledChanged
    ''' handler also re-renders, which covers changes made through the base type.
    ''' </summary>
    Overloads Property Enabled As Boolean
        Get
            Return MyBase.Enabled
        End Get
        Set(value As Boolean)
            MyBase.Enabled = value
            UpdatePicture()
        End Set
    End Property

    Overloads Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            If Strings.Was_Diff(MyBase.Text, value) Then UpdatePicture()
        End Set
    End Property

    Function Text_X_Shift() As Integer
        ' A centered caption shifts right by Height to clear the square icon when a picture is
        ' set. Otherwise the function returns the Integer default 0.
        If Align = Alignment2.Center2 AndAlso Pic <> "" Then Return Height
    End Function

    Function Suggest_Width()
        ' Without text only the scaled default width is needed; otherwise the caption width plus
        ' its shift, but never less than that default. The font is the one the button shows.
        Update_Font(Me, Get_Props.Scale, False)
        If Get_Props.No_Text Then Return DefaultSize.Width * ScaleFactor
        Return Max(DefaultSize.Width * ScaleFactor, Str_W(Alt(Text, Ü(ToolTipText)), Font) + Text_X_Shift())
    End Function
    Function Suggest_Height()
        Return DefaultSize.Height * ScaleFactor
    End Function
    Sub Adjust_Width(W As Integer)
        ' AndAlso short-circuits, so with a fixed width My_SZ is left untouched and no resize
        ' happens.
        If Not Get_Props.Fixed_W AndAlso AssignIfDifferent(My_SZ.Width, W) Then Resize_Me()
    End Sub
    Sub Adjust_Height(H As Integer)
        If Not Get_Props.Fixed_H AndAlso AssignIfDifferent(My_SZ.Height, H) Then Resize_Me()
    End Sub
    Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then Resize_Me()
    End Sub
    Private Sub _SC(o As Object, e As EventArgs) Handles Me.SizeChanged
        If Visible Then UpdatePicture()
    End Sub
    Sub Resize_Me()
        Update_Font(Me, Get_Props.Scale, False)
        U(Me, -1, -1, ScaledWidth(My_SZ, DefaultSize), ScaledHeight(My_SZ, DefaultSize), TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        UpdatePicture()
    End Sub

    Property PictureSpec As String
        Get
            Return Pic
        End Get
        Set(value As String)
            ' Was_Diff is the only place the shown code stores into Pic, and the picture is
            ' rebuilt only when it reports a change.
            If Strings.Was_Diff(Pic, value) Then UpdatePicture()
        End Set
    End Property
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property _Pic As String
        Get
            Return PictureSpec
        End Get
        Set(value As String)
            PictureSpec = value
        End Set
    End Property

    Private _Aktiv As Boolean = False
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> Property Aktiv As Boolean
        Get
            Return _Aktiv
        End Get
        Set(value As Boolean)
            If IntHelpers.AssignIfChanged(_Aktiv, value) Then UpdatePicture()
        End Set
    End Property

    Friend WithEvents t_Blink As Timer = Nothing
    Dim _Blink As Boolean
    Private Sub t_Blink_T(o As Object, e As EventArgs) Handles t_Blink.Tick
        ' Each tick draws the active look when _Blink is set and the inactive one otherwise, then
        ' flips _Blink.
        Render_Pic(_Blink, Not _Blink, False)
        Toggle(_Blink)
    End Sub
    Sub Blink(An As Boolean)
        ' The single-line If creates the timer only when blinking is switched on. Switching it off
        ' before any timer exists just returns.
        If t_Blink Is Nothing Then If Not An Then Exit Sub Else t_Blink = New Timer
        If An Then
            Reset(t_Blink, 500)
        Else
            t_Blink.Stop()
        End If
    End Sub
    Private Last_ID As String = ""
    Private Last_Copy As Bitmap = Nothing
    Sub Render_Pic(Aktiv As Boolean, Inaktiv As Boolean, Highlight As Boolean)
        Dim T = Text
        If Text = "" AndAlso Not Get_Props.No_Text Then T = Ü(ToolTipText).Trim
        If Get_Props.No_Text Then T = ""
        ' The cache key leaves out the caption, so cached bitmaps hold only background and icon.
        ' Any change of size, flags, spec or scale gives a new key.
        Dim ID = Verketten(New String() {ToYesNoLetter(Aktiv), ToYesNoLetter(Inaktiv), ToYesNoLetter(Highlight), ToYesNoLetter(Enabled), CStr(Width), CStr(Height), PictureSpec, CStr(ScaleFactor), CStr(Get_Props.Scale)}, ";", True, 0, -1)
        If IS_Same(Last_ID, ID & T) Then Exit Sub
        If Pic_Cache.ContainsKey(ID) Then
            Picture = Pic_Cache(ID)
        Else
            Dim P1 = Bis_First(PictureSpec, ";", False)
            Dim P2 = Ab_First(PictureSpec, ";", False)
            ' When the part after the first ; parses as a number, it is a numeric argument and not
            ' a second icon, so the active look reuses P1. For example, a;b draws b when active
            ' and a otherwise, while a;2 draws a in both.
            If ParseValue(Ab_First(PictureSpec, ";", False), Nothing, Double.MinValue) <> Double.MinValue Then P2 = P1
            ' The flags apply in order, so Highlight overrides the other two. With all three
            ' False, Picture keeps its previous image before desaturation and caching.
            If Aktiv Then Picture = Create_Image(Color.DimGray, Color.DarkGray, New c_Vektorrenderer(P2), T, True, False)
            If Inaktiv Then Picture = Create_Image(Color.White, Color.LightGray, New c_Vektorrenderer(P1), T, False, False)
            If Highlight Then Picture = Create_Image(Color.White, Color.SkyBlue, New c_Vektorrenderer(P1), T, True, False)
            If Not Enabled Then Picture = Desaturate_and_Lighten(Picture, True)
            Pic_Cache.Add(ID, Picture)

        End If
        ' The caption goes on a copy so the cached bitmap stays clean. The old copy is disposed
        ' only after Picture points to the new one.
        Dim Copy = New Bitmap(Picture)
        Picture = Copy
        If Last_Copy IsNot Nothing Then Last_Copy.Dispose()
        Last_Copy = Copy
        Dim G = BMP_HQ_Graphics(Picture)
        Dim MS = G.MeasureString(T, Font, Width)
        Dim MS2 = G.MeasureString("A", Font, Width)
        ' BC centres the caption 2 * ScaleFactor above the bottom, using the height of A as line
        ' height. Center2 centres it in the area right of Text_X_Shift, e.g. Width 120, Height 30,
        ' a picture and text 40 wide give x = 30 + 45 - 20 = 55.
        If Align = Alignment2.BC Then G.DrawString(T, Font, Brushes.Black, CSng(Width / 2 - MS.Width / 2), CSng(Height - MS2.Height - 2 * ScaleFactor))
        If Align = Alignment2.Center2 Then G.DrawString(T, Font, Brushes.Black, CSng(Text_X_Shift() + (Width - Text_X_Shift()) / 2 - MS.Width / 2), (Height - MS2.Height) / 2)
        G.Dispose()
        Refresh()
    End Sub
    Private Function Create_Image(C1 As Color, C2 As Color, Renderer As c_Vektorrenderer, Text As String, Aktiv As Boolean, Deaktiviert As Boolean) As Bitmap
        Dim W As Integer = Width
        Dim H As Integer = Height
        ' A Bitmap cannot have a zero or negative size, so a 1 by 1 bitmap is returned while the
        ' control has no area.
        If W < 1 OrElse H < 1 Then Return New Bitmap(1, 1, Imaging.PixelFormat.Format32bppArgb)
        Dim BMP = New Bitmap(W, H, Imaging.PixelFormat.Format32bppArgb)
        Dim G = BMP_HQ_Graphics(BMP)
        ' The corner radius is 15 percent of the height, e.g. 6 for H = 40, and the gradient runs
        ' from C1 at the top to C2 at the bottom.
        Dim GP As Drawing2D.GraphicsPath = Create_Rounded_Box(0, 0, W - 1, H - 1, CSng(H * 0.15))
        Dim LGB = New Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, H), C1, C2)
        G.FillPath(LGB, GP)
        G.DrawPath(Pen_Fixed_Border, GP)
        Renderer.Render(G, H - 1, 1, Aktiv, SplitPartAsDouble(PictureSpec, 1, ";", 0), 1000, 1000)
        G.Dispose()
        LGB.Dispose()
        GP.Dispose()
        Return BMP
    End Function
    Sub UpdatePicture()
        If Visible Then Render_Pic(Aktiv, Not Aktiv, False)
    End Sub

    Private Sub _ME(o As Object, e As EventArgs) Handles Me.MouseEnter
        ' Only inactive buttons get the hover highlight. MouseLeave, MouseUp and EnabledChanged
        ' restore the state look through UpdatePicture.
        If Not Aktiv Then Render_Pic(False, False, True)
    End Sub
    Private Sub _LEC() Handles Me.MouseLeave, Me.MouseUp, Me.EnabledChanged
        UpdatePicture()
    End Sub
    Private Sub _MD(o As Object, e As MouseEventArgs) Handles Me.MouseDown
        If Sprachfunktionen.Translatorservice(Me, e) Then Exit Sub
        Focus()
        Blink(False)
        ' The pressed look is drawn without setting Aktiv, so MouseUp reverts it unless a Changed
        ' subscriber sets Aktiv. The eInfo carries Aktiv as it stood before any subscriber ran.
        Render_Pic(True, False, False)
        Send_Change(e.Button)
    End Sub

    Sub UpdateByState(E As [Enum])
        If E Is Nothing Then Exit Sub
        ' Aktiv becomes True when Any_Para finds E's name among the ;-separated parts of
        ' ControlText, e.g. Edit;View with E = View. An active button is also stored in Dock_CTRL.
        Aktiv = Any_Para(ControlText, E.ToString, ";")
        If Aktiv Then Dock_CTRL = Me
    End Sub
    Private Sub Translate()
        Resize_Me()
    End Sub
    Private Sub _DI(o As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Global_Events.Translate, AddressOf Translate
    End Sub
    Event Changed(e As eInfo)
    Private Sub Send_Change(Button As MouseButtons)
        Dim E As eInfo = New eInfo(Me, 0, 0, "") With {.Aktiv = Aktiv, .Button = Button}
        RaiseEvent Changed(E)
        Global_Events.Send_Change(E)
    End Sub

End Class

End Namespace
