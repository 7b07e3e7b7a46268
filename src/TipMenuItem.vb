' A menu item that shows a tooltip while hovered and opens the F1 help tip on F1 or on two Shift
' presses within half a second. It reports mouse releases through its own Changed event and
' through Send_Change. It stays subscribed to Global_Events.Translate for its lifetime, and each
' translation resets its font and sets its visible Text from TipText rather than from CaptionText.
Imports System.ComponentModel

Namespace Calleza
Public Class TipMenuItem : Inherits ToolStripMenuItem

    Public Delegate Sub ChangedEventHandler(e As eInfo)

    Dim _CT As String = "", _ST As String = ""

    Public Sub New()
        AddHandler Global_Events.Translate, AddressOf Translate
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Pairs with the AddHandler in the parameterless constructor, so a disposed item no longer
        ' runs Translate.
        If disposing Then RemoveHandler Global_Events.Translate, AddressOf Translate
        MyBase.Dispose(disposing)
    End Sub

    Public Sub New(Name As String, Optional CT As String = "", Optional ST As String = "", Optional Checked As Boolean = False)
        ' Me.New runs first to hook translation, and the final Translate call fills Text at once
        ' instead of waiting for the next global event.
        Me.New
        Me.Name = Name
        Me.CaptionText = Alt(CT, Name)
        Me.TipText = Alt(ST, Name)
        Me.Checked = Checked
        Translate
    End Sub

    <DisplayName("_01_CT")>
    Public Property CaptionText As String
        Get
            Return _CT
        End Get
        Set(value As String)
            _CT = value
        End Set
    End Property

    <DisplayName("_02_ST")>
    Public Property TipText As String
        Get
            Return _ST
        End Get
        Set(value As String)
            _ST = value
        End Set
    End Property
    ''' <summary>
    ''' The aliases are hidden and not serialized, so the designer stores each string only through
    ''' CaptionText or TipText.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property CT As String
        Get
            Return CaptionText
        End Get
        Set(value As String)
            CaptionText = value
        End Set
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ST As String
        Get
            Return TipText
        End Get
        Set(value As String)
            TipText = value
        End Set
    End Property

    Protected Overrides Function ProcessCmdKey(ByRef M As Message, K As Keys) As Boolean
        If Strings.Enthält(K.ToString, "shift") Then
            ' Only this exact LParam counts toward the double-press check. Any other Shift message
            ' clears the timestamp, so the two counted presses must come one after the other.
            If M.LParam = 2752513 Then
                If (Sekunden(Last_Shift_Press) < 0.5) Then
                    Tip_Wrapper.ShowF1Tip()
                Else
                    Last_Shift_Press = Now
                End If
            Else
                Last_Shift_Press = Nothing
            End If
        End If
        ' Returning True marks F1 as handled. The Shift branch above returns nothing itself, so
        ' those keys still go on to the base class.
        If K = Keys.F1 Then
            Tip_Wrapper.ShowF1Tip()
            Return True
        Else
            Return MyBase.ProcessCmdKey(M, K)
        End If
    End Function

    Private Sub _MU(o As Object, e As MouseEventArgs) Handles Me.MouseUp
        ' No event is raised while Startup is set or when Translatorservice returns True for this
        ' release.
        If Not Sprachfunktionen.Translatorservice(Me, e) _
        AndAlso Not Startup Then
            RaiseEvent Changed(New eInfo(Me, 0, 0, ""))
            Send_Change(New eInfo(Me, 0, 0, ""))
        End If
    End Sub

    Private Sub Translate()
        Try
            ' Errors from setting the font or the text are caught and ignored.
            Font = Get_Font(1, False)
            Text = Ü(TipText).Trim
        Catch ex As Exception
        End Try
    End Sub

    Public Event Changed As ChangedEventHandler

    Private Sub _ME(o As Object, e As EventArgs) Handles Me.MouseEnter
        Tip_Wrapper.Show(TipText, "")
    End Sub

    Private Sub _ML(o As Object, e As EventArgs) Handles Me.MouseLeave
        Tip_Hide(False)
    End Sub
End Class
End Namespace
