' A check box that draws itself from shared square bitmaps and keeps its checked state in
' Standards under the control's Name, with DefaultValue as the fallback. A click, Enter or Space
' flips that state and reports it through Changed and then Global_Events. Resize_Me sizes the
' control, sets the caption through Set_TXT and rebuilds the shared images when their height no
' longer fits. It runs again on each Global_Events.Translate, and that handler is removed on
' Dispose.
Imports System.ComponentModel

Namespace Calleza
Public Class ImageCheckBox

    Private My_SZ As Size = New Size(-1, -1)
    Sub New()
        InitializeComponent()
        DoubleBuffered = True
        ForeColor = Color.Black
        BackColor = Color.White
        ' The subscription on Global_Events is undone in _D when the control is disposed.
        AddHandler Global_Events.Translate, AddressOf Translate
    End Sub
    Sub New(Name As String, CT As String, ST As String, LO As String, Optional Parent As Control = Nothing)
        Me.New()
        If ST = "" Then ST = Name
        Me.Name = Name
        Me.ControlText = CT
        Me.ToolTipText = ST
        Me.LayoutName = LO
        DefaultSize = New Size(100, 20)
        TabIndex = 100
        If Parent IsNot Nothing Then Parent.Controls.Add(Me)
    End Sub

    ''' <summary>
    ''' Set_TXT and Update_Font run first, so the measured Text and Font are the ones Paint will
    ''' use, and W_Box adds the box part to the caption width.
    ''' </summary>
    Function Suggest_Width() As Integer
        Set_TXT()
        Update_Font(Me, 1.0, False)
        Return Str_W(Text, Font) + W_Box()
    End Function
    Function Suggest_Height()
        Return H_Def()
    End Function
    Sub Adjust_Width(W As Integer)
        ' Resize_Me runs only when AssignIfDifferent reports a new width, so repeated layout
        ' passes with the same width do no work.
        If AssignIfDifferent(My_SZ.Width, W) Then Resize_Me()
    End Sub
    Sub Adjust_Height(H As Integer)
    End Sub
    Sub Resize_Me()
        Set_TXT()
        Update_Font(Me, 1.0, False)
        U(Me, -1, -1, ScaledWidth(My_SZ, DefaultSize), ScaledHeight(My_SZ, DefaultSize), TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
        ' All ImageCheckBox instances share the four CheckBoxImages squares, so they are rebuilt
        ' only when their height differs from this control's. The inactive copies are derived from
        ' the new active ones, so they must be built after them.
        If CheckBoxImages.CheckYes.Height <> Height Then
            CheckBoxImages.CheckYes = Render_BMP("Checked", Height, Height, False, 0, True)
            CheckBoxImages.CheckNo = Render_BMP("Unchecked", Height, Height, True, 0, True)
            CheckBoxImages.CheckYesInactive = Desaturate_and_Lighten(CheckBoxImages.CheckYes, True)
            CheckBoxImages.CheckNoInactive = Desaturate_and_Lighten(CheckBoxImages.CheckNo, True)
        End If
    End Sub

    <DisplayName("_10_Def")> Property DefaultValue As Boolean = False
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Def As Boolean
        Get
            Return DefaultValue
        End Get
        Set(value As Boolean)
            DefaultValue = value
        End Set
    End Property
    ''' <summary>
    ''' No field holds the state: two controls with the same Name share one Standards entry, and an
    ''' unset entry reads as DefaultValue. The setter repaints at once.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> Shadows Property Checked As Boolean
        Get
            Return Standards.GetBool(Name, DefaultValue)
        End Get
        Set(value As Boolean)
            Standards.SetBool(Name, value)
            Refresh()
        End Set
    End Property

    Protected Overrides Function ProcessCmdKey(ByRef M As System.Windows.Forms.Message, ByVal K As Keys) As Boolean
        If Tab_Key_Handling(Me, K) Then Return True
        ' Enter and Space toggle and report the change, but the key still goes on to
        ' MyBase.ProcessCmdKey.
        If K = Keys.Enter OrElse K = Keys.Space Then
            Checked = Not Checked
            Send_Change()
        End If
        Return MyBase.ProcessCmdKey(M, K)
    End Function
    Sub Set_TXT()
        ' Text is blanked when No_Text is set or the box is centered, because centered Paint draws
        ' only the image. In the designer ToolTipText is shown without Ü.
        If Props.No_Text OrElse Props.Align = Alignment2.Center2 Then
            Text = ""
        ElseIf DesignMode Then
            Text = ToolTipText
        Else
            Text = Ü(ToolTipText)
        End If
    End Sub

    Public Tabkeyselected As Boolean = False
    Private Sub _MC(o As Object, e As EventArgs) Handles Me.MouseClick
        If Sprachfunktionen.Translatorservice(Me, e) Then Exit Sub
        Checked = Not Checked
        Send_Change()
    End Sub
    Private Sub _P(o As Object, e As PaintEventArgs) Handles Me.Paint
        Dim G = e.Graphics
        Make_HQ(e.Graphics)
        If DesignMode Then
            G.DrawRectangle(Pens.Black, 0, 0, Width - 1, Height - 1)
            G.DrawString(ToolTipText, Font_Def, Brushes.Black, 0, 0)
            G.DrawImage(Render_BMP("Checked", Height, Height, False, 0, True), Width - Height, 0)
            Exit Sub
        End If
        Dim BMP = PickBitmap(Checked, CheckBoxImages.CheckYes, CheckBoxImages.CheckNo)
        If Not Enabled Then BMP = PickBitmap(Checked, CheckBoxImages.CheckYesInactive, CheckBoxImages.CheckNoInactive)
        Dim B As Brush = PickBrush(Enabled, Brushes.Black, Brushes.Gray)
        If Tabkeyselected Then G.DrawRectangle(Pen_Thick_Blue, 2, 2, Width - 4, Height - 4)
        ' The image is a square of side Height. Left places it at x = 0 with the text from x =
        ' Height. Center2 places it at Width/2 - Height/2, e.g. Width 100 and Height 20 give x =
        ' 40. R places it at Width - Height and anchors the text there with Rechtsbündig.
        If Props.Align = Alignment2.L Then
            G.DrawImage(BMP, 0, 0)
            G.DrawString(Text, Font, B, Height, 0)
        End If
        If Props.Align = Alignment2.Center2 Then
            G.DrawImage(BMP, CInt(Width / 2 - Height / 2), 0)
        End If
        If Props.Align = Alignment2.R Then
            G.DrawImage(BMP, Width - Height, 0)
            G.DrawString(Text, Font, B, Width - Height, 0, Rechtsbündig)
        End If
        G = Nothing
    End Sub
    Private Sub _LF(o As Object, e As EventArgs) Handles Me.LostFocus
        ' Removes the Tab focus frame and repaints only when ReadAndClearFlag reports the flag was
        ' set.
        If ReadAndClearFlag(Tabkeyselected) Then Refresh()
    End Sub
    Private Sub Translate()
        Resize_Me()
    End Sub
    Private Sub _D(o As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Global_Events.Translate, AddressOf Translate
    End Sub
    Event Changed(e As eInfo)
    Private Sub Send_Change()
        ' Changed subscribers see the eInfo before Global_Events does, and both get the new
        ' Checked value in Aktiv.
        Dim E As eInfo = New eInfo(Me, 0, 0, "") With {.Aktiv = Checked}
        RaiseEvent Changed(E)
        Global_Events.Send_Change(E)
    End Sub

End Class
End Namespace
