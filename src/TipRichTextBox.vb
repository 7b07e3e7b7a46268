' A rich text box that shows its TipText as a tooltip while the mouse is over it. It reports every
' key release, with the current text, through its Changed event and through Send_Change.
' Translation here only refreshes the font; it runs when Global_Events.Translate fires and
' whenever the box becomes visible.
Imports System.ComponentModel

Namespace Calleza
Public Class TipRichTextBox : Inherits RichTextBox

    Public Delegate Sub ChangedEventHandler(e As eInfo)

    Dim _CT As String = "", _ST As String = ""

    Sub New()
        AddHandler Global_Events.Translate, AddressOf Translate
    End Sub

    Private Sub Translate()
        Update_Font(Me, 1, False)
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Pairs with the AddHandler in the constructor, so a disposed box stops receiving
        ' Translate.
        If disposing Then RemoveHandler Global_Events.Translate, AddressOf Translate
        MyBase.Dispose(disposing)
    End Sub

    Protected Overrides Function IsInputKey(Key As Keys) As Boolean
        ' Treating Tab as an input key lets it be typed into the box instead of moving focus to
        ' the next control.
        If Key = Keys.Tab Then
            Return True
        Else
            Return MyBase.IsInputKey(Key)
        End If
    End Function

    Private Sub _KD(o As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.A AndAlso KEY_CTRL() Then SelectAll()
    End Sub

    Private Sub _KU(o As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Fires on every key release, including arrows and modifiers, so listeners get the text
        ' even when it has not changed.
        RaiseEvent Changed(New eInfo(Me, 0, 0, "") With {.Text = Me.Text})
        Send_Change(New eInfo(Me, 0, 0, "") With {.Text = Me.Text})
    End Sub

    Private Sub _VC(o As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then Translate()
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
    ''' CT and ST are hidden, unserialized aliases of CaptionText and TipText.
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

    Public Event Changed As ChangedEventHandler

    Private Sub _ME(o As Object, e As EventArgs) Handles Me.MouseEnter
        Tip_Wrapper.Show(TipText, "")
    End Sub

    Private Sub _ML(o As Object, e As EventArgs) Handles Me.MouseLeave
        Tip_Hide(False)
    End Sub
End Class
End Namespace
