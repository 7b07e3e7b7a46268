Namespace Calleza
Module Boolean_Extensions ' BOOLEAN Extensions

#Region " Pick"
    ''' <summary>
    ''' Both values are evaluated by the caller before the pick, unlike If(B, A, C).
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function PickString(ByVal B As Boolean, ByVal A As String, ByVal C As String) As String
        If B Then Return A Else Return C
    End Function
    <Runtime.CompilerServices.Extension()>
    Function PickStrings(ByVal B As Boolean, ByVal A() As String, ByVal C() As String) As String()
        If B Then Return A Else Return C
    End Function
    <Runtime.CompilerServices.Extension()>
    Function PickDouble(ByVal B As Boolean, ByVal A As Double, ByVal C As Double) As Double
        If B Then Return A Else Return C
    End Function
    <Runtime.CompilerServices.Extension()>
    Function PickInt(ByVal B As Boolean, ByVal A As Integer, ByVal C As Integer) As Integer
        If B Then Return A Else Return C
    End Function
    ''' <summary>
    ''' Generic, so the result keeps the caller's enum type.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function PickEnum(Of T)(ByVal B As Boolean, ByVal A As T, ByVal C As T) As T
        If B Then Return A Else Return C
    End Function
    <Runtime.CompilerServices.Extension()>
    Function PickColor(ByVal B As Boolean, ByVal A As Color, ByVal C As Color) As Color
        If B Then Return A Else Return C
    End Function
    <Runtime.CompilerServices.Extension()>
    Function PickPen(ByVal B As Boolean, ByVal A As Pen, ByVal C As Pen) As Pen
        If B Then Return A Else Return C
    End Function
    <Runtime.CompilerServices.Extension()>
    Function PickBrush(ByVal B As Boolean, ByVal A As Brush, ByVal C As Brush) As Brush
        If B Then Return A Else Return C
    End Function
    <Runtime.CompilerServices.Extension()>
    Function PickBitmap(ByVal B As Boolean, ByVal A As Bitmap, ByVal C As Bitmap) As Bitmap
        If B Then Return A Else Return C
    End Function
    <Runtime.CompilerServices.Extension()>
    Function PickObject(Of T)(ByVal B As Boolean, ByVal A As T, ByVal C As T) As T
        If B Then Return A Else Return C
    End Function
    ''' <summary>
    ''' Returns the instance itself, not a copy.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function PickItem(ByVal B As Boolean, ByVal A As Contour, ByVal C As Contour) As Contour
        If B Then Return A Else Return C
    End Function
    <Runtime.CompilerServices.Extension()>
    Function PickPoint(ByVal B As Boolean, ByVal A As Point4D, ByVal C As Point4D) As Point4D
        If B Then Return A Else Return C
    End Function
#End Region
#Region " Flags"
    ''' <summary>
    ''' Returns the old value and leaves the flag False, so a set flag is handled only once.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function ReadAndClearFlag(ByRef B As Boolean) As Boolean
        ReadAndClearFlag = B : B = False
    End Function
    ''' <summary>
    ''' Returns the old value and leaves the flag True: False only on the first call.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function ReadAndSetFlag(ByRef B As Boolean) As Boolean
        ReadAndSetFlag = B : B = True
    End Function
    ''' <summary>
    ''' Returns Not the old value and leaves the flag True: True only on the first call.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function ReadInvertedAndSetFlag(ByRef B As Boolean) As Boolean
        ReadInvertedAndSetFlag = Not B : B = True
    End Function
    ''' <summary>
    ''' Returns Not the old value and leaves the flag False.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function ReadInvertedAndClearFlag(ByRef B As Boolean) As Boolean
        ReadInvertedAndClearFlag = Not B : B = False
    End Function

    ''' <summary>
    ''' Leaves B unchanged when Cond is False; the Boolean twin of Strings.SIT.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Sub SetIfTrue(ByRef B As Boolean, ByVal Cond As Boolean, ByVal V As Boolean)
        If Cond Then B = V
    End Sub
#End Region
#Region " Format"
    ''' <summary>
    ''' "Y" or "N"; Strings.To_B reads it back, since only the "N" contains an n.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function ToYesNoLetter(ByVal B As Boolean) As String
        If B Then Return "Y" Else Return "N"
    End Function
#End Region
End Module
End Namespace
