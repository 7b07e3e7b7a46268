' Shows a document drawn by Renderer, with clickable link regions, a vertical scrollbar and text
' that can grow through Add. Suggest_Width and Suggest_Height measure the document at the scaled
' default width, while Adjust_Width and Adjust_Height store a size in My_SZ and lay out again
' through Resize_Me. Each paint renders Doc shifted up by the scroll position and keeps the result
' in Info for link hit-testing. It then sizes the scrollbar from the rendered height.
Imports System.ComponentModel
Imports System.Math

Namespace Calleza
Public Class LinkedTextView
  Inherits cB_USER
  Private My_SZ As Size = New Size(-1, -1)

  Sub New()
    InitializeComponent()
    DoubleBuffered = True
    ' _DS removes this handler again, so a disposed control is not called on later translations.
    AddHandler Global_Events.Translate, AddressOf Translate
  End Sub
  Private Sub _DS(ByVal o As Object, ByVal e As EventArgs) Handles Me.Disposed
    RemoveHandler Global_Events.Translate, AddressOf Translate
  End Sub

#Region "SIZES"
  Private Sub _VC(ByVal o As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
    If Visible Then Resize_Me()
  End Sub

  Public Function Suggest_Width() 'Return Type > Mögliche Inputtypes bei der Config
    If Not Get_Props.Measure Then Return 0
    If Get_Props.SZ_Measure Then Return DefaultSize.Width * ScaleFactor
    Return Measure_Me.X
  End Function
  Public Function Suggest_Height()
    If Get_Props.Fixed_H Then Return DefaultSize.Height * ScaleFactor
    Return Measure_Me.Y
  End Function
  Public Sub Adjust_Width(ByVal W As Int32)
    If AssignIfDifferent(My_SZ.Width, W) Then Resize_Me()
  End Sub
  Public Sub Adjust_Height(ByVal H As Int32)
    ' H is held between the measured content height and the scaled default height. With content 40
    ' and default 100, a request of 150 becomes 100 and a request of 10 becomes 40.
    ClampInPlace(H, CInt(Suggest_Height), CInt(DefaultSize.Height * ScaleFactor))
    If AssignIfDifferent(My_SZ.Height, H) Then Resize_Me()
  End Sub
  Public Sub Resize_Me()
    If DesignMode Then Exit Sub
    U(Me, -1, -1, ScaledWidth(My_SZ, DefaultSize), ScaledHeight(My_SZ, DefaultSize), TriState.UseDefault, TriState.UseDefault, Nothing, Nothing, "NONE")
    Adjust_Scrollbar(0)
    Refresh()
  End Sub
#End Region


#Region "TEXT"
  <DisplayName("_10_Scrollbars")>
  Public Property Scrollbars As Boolean = False

  <Browsable(False),
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
  Public Property DocumentText As String
    Get
      Return Doc
    End Get
    Set(ByVal V As String)
      Doc = V
      Refresh()
    End Set
  End Property
  Private Sub _P(ByVal o As Object, ByVal e As PaintEventArgs) Handles Me.Paint
#If Not _Clean Then
    Check_ST()
    Using BR As New SolidBrush(BackColor)
      e.Graphics.FillRectangle(BR, 0, 0, Width, Height)
    End Using
    Info = Renderer.Render(e.Graphics, Nothing, Width - PickInt(Scrollbars, W_Box, 0), 0, Doc, False, 0, -ScrollBar.Value * H_Def, Nothing, 1)
    ' Overflow is counted in whole H_Def rows, rounded up: rendered height 500, control height 300
    ' and H_Def 20 give 10.
    Adjust_Scrollbar(Ceiling((Info.Size.Y - Height) / H_Def))
#End If
  End Sub

  Public Sub Clear()
    DocumentText = ""
  End Sub
  Private Sub Adjust_Scrollbar(ByVal Max As Int32)
    Max = mathematik.Max(Max, 0)
    U(ScrollBar, Width - ScrollBar.Width, 0, W_Box, Height, Max > 0, TriState.UseDefault, Nothing, Nothing, "NONE")
    ' The scrollbar shows only when there is overflow. A zero range resets the value to the top,
    ' while a positive range is widened by one, so 10 rows of overflow give Max 11.
    If Max = 0 Then ScrollBar.Value = 0 : Else Max += 1
    ScrollBar.Max = Max
    ScrollBar.Value = ScrollBar.Value
  End Sub

  'Link
  Dim Info As Renderer.RenderResult
  Dim Link As String = ""
  Private Sub _MM(ByVal o As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
    ' Link is cleared on every move, so a click outside all link regions passes an empty string to
    ' CT_Link.
    Link = ""
    If Info Is Nothing Then Exit Sub
    Dim MP As New _Punkt.Point4D(e.X, e.Y, 0, 0)
    For Each LK As Renderer.LinkEntry In Info.Links
      SIT(Link, LK.Tracker.Inside(MP, 0), LK.Target)
    Next
    If Link <> "" Then Cursor = Cursors.Hand : Else Cursor = Cursors.Default
  End Sub
  Private Sub _MC(ByVal o As Object, ByVal e As MouseEventArgs) Handles Me.MouseClick
    If Sprachfunktionen.Translatorservice(Me, e) Then Exit Sub
    CT_Link(Link)
  End Sub

  Private Sub SB_Scroll(ByVal e As eInfo) Handles ScrollBar.Changed
    Refresh()
  End Sub
#End Region

#Region "UPDATE DOC"
  Public Sub Add(ByVal S As String, Optional BC As Color = Nothing)
    ' Appends do not repaint at once. The timer is armed only when it is not already running, so a
    ' burst of Add calls ends in one refresh.
    Doc &= S
    If BC <> Nothing Then BackColor = BC
    If T_Refresh Is Nothing Then T_Refresh = New Timer
    If Not T_Refresh.Enabled Then Reset(T_Refresh, 250)
  End Sub
  Public Sub Add_Line(ByVal S As String, Optional BC As Color = Nothing)
    Add(S & vbCrLf, BC)
  End Sub
  Public Sub Update_Line(ByVal S As String)
    DocumentText = Remove_Last_Line(DocumentText) & S & vbCrLf
  End Sub
  Public WithEvents T_Refresh As Timer
  Private Sub _RF() Handles T_Refresh.Tick
    ' After the batched refresh the view jumps to the last scroll position, showing the newest
    ' text.
    T_Refresh.Stop()
    Refresh()
    If ScrollBar.Value <> ScrollBar.Max Then ScrollBar.Value = ScrollBar.Max
  End Sub

#End Region

#Region "ST"
  Dim Doc As String = ""
  Private Sub Check_ST()
    ' When ToolTipText is set and Ü of it is non-empty, that value overwrites Doc. Painting and
    ' measuring both call this, so it wins over DocumentText.
    If ToolTipText = "" OrElse Ü(ToolTipText) = "" Then Exit Sub
    Doc = Ü(ToolTipText)
  End Sub
#End Region

#Region "ORGINAL"
  Public Function Measure_Me() As _Punkt.Point4D

    If IsDisposed Then Return Nothing
    Check_ST()
    Using G As Graphics = CreateGraphics()
      Return Renderer.Render(G, Nothing, DefaultSize.Width * ScaleFactor - PickInt(ScrollBar.Visible, ScrollBar.Width, 0), 0, Doc, True, 0, 0, Nothing, 1).Size
    End Using
  End Function
#End Region

#Region "TRANSLATE"
  Private Sub Translate() 'Angepasst nach Übersetzung
    Resize_Me()
  End Sub
#End Region

End Class
End Namespace
