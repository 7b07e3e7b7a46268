' Shared check-box bitmaps for the checked, unchecked and inactive states, each created at 1×1
' pixels.
Namespace Calleza
Public Module CheckBoxImages 'CHK als Grafik erstellt

    Public CheckYes As New Bitmap(1, 1), CheckNo As New Bitmap(1, 1), CheckYesInactive As New Bitmap(1, 1), CheckNoInactive As New Bitmap(1, 1)


End Module
End Namespace
