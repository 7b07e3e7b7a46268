Namespace Calleza
''' <summary>
''' Base form of the dialogs. ST is the dialog's title and tip key; the caption is its translation
''' and follows every language change.
''' </summary>
Public Class DialogBase : Inherits Form

    Public Property ST As String = ""

    Public Sub New()
        ' The dialogs handle Enter and Escape on the form itself.
        KeyPreview = True
        AddHandler Global_Events.Translate, AddressOf Translate_Title
    End Sub

    ''' <summary>
    ''' Shows the dialog owned by Owner's form, modal or not. A dialog that is already visible is
    ''' only brought to the front. Flag is not used here.
    ''' </summary>
    Public Sub Anzeigen(Owner As Control, Modal As Boolean, Flag As Boolean)
        Translate_Title()
        Dim F As Form = Nothing
        If Owner IsNot Nothing Then F = Owner.FindForm()
        If Visible Then
            BringToFront()
        ElseIf Modal Then
            ShowDialog(F)
        Else
            Show(F)
            BringToFront()
        End If
    End Sub

    Private Sub Translate_Title()
        If ST <> "" Then Text = Ü(ST)
    End Sub

    Private Sub _L(o As Object, e As EventArgs) Handles Me.Load
        Translate_Title()
    End Sub

    ''' <summary>
    ''' A modal dialog closed by hiding (Visible = False) with no DialogResult ends Mono's modal loop
    ''' without the closed events, which give the other forms back; Cancel raises them.
    ''' </summary>
    Private Sub _HD(o As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible AndAlso Modal AndAlso DialogResult = DialogResult.None Then DialogResult = DialogResult.Cancel
    End Sub

    Private Sub _D(o As Object, e As EventArgs) Handles Me.Disposed
        RemoveHandler Global_Events.Translate, AddressOf Translate_Title
    End Sub

End Class
End Namespace
