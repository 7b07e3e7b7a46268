Namespace Calleza
Module Array_Extensions

#Region " Bounds"
    ''' <summary>
    ''' The highest index, not the length: an empty array gives -1, and Nothing makes UBound throw.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function CNT(ByVal A As Array) As Integer
        Return UBound(A)
    End Function

    ''' <summary>
    ''' True when all arrays have the same upper bound, so they can be walked with one index.
    ''' </summary>
    Function Bounds_Synced(ByVal ParamArray A() As Array) As Boolean
        For Each E In A
            If UBound(E) <> UBound(A(0)) Then Return False
        Next
        Return True
    End Function
#End Region
#Region " Init"
    ''' <summary>
    ''' Puts a new instance into every slot, e.g. an empty list per element.
    ''' </summary>
    Sub Init(Of T As New)(ByVal A() As T)
        For I = 0 To UBound(A)
            A(I) = New T
        Next
    End Sub
    ''' <summary>
    ''' Fills Von to Bis with V; Bis = -1 stands for the last element.
    ''' </summary>
    Sub Init(Of T)(ByVal A() As T, ByVal V As T, Optional ByVal Von As Integer = 0, Optional ByVal Bis As Integer = -1)
        If Bis = -1 Then Bis = UBound(A)
        For I = Von To Bis
            A(I) = V
        Next
    End Sub
#End Region
#Region " CSV"
    ''' <summary>
    ''' The parts are joined with ";", the separator the settings file reads back with SplitPart.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function To_CSV(ByVal A() As Integer) As String
        Return String.Join(";", A)
    End Function
    ''' <summary>
    ''' Written as Y/N letters, since To_B would read "False" as True (it contains no n).
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function To_CSV(ByVal A() As Boolean) As String
        Dim S(UBound(A)) As String
        For I = 0 To UBound(A)
            S(I) = A(I).ToYesNoLetter
        Next
        Return String.Join(";", S)
    End Function
    ''' <summary>
    ''' Items must not contain ";" themselves, or they come back split.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function To_CSV(ByVal A() As String) As String
        Return String.Join(";", A)
    End Function

    ''' <summary>
    ''' The array keeps its length: element I takes the I-th ";" part, and parts that are missing,
    ''' empty or unreadable give Def. An empty S means nothing was stored, so A stays as it is.
    ''' </summary>
    Sub From_CSV(ByRef A() As Integer, ByVal S As String, ByVal Def As Integer)
        If S = "" Then Exit Sub
        For I = 0 To UBound(A)
            A(I) = SplitPartAsInt(S, I, ";"c, Def)
        Next
    End Sub
    Sub From_CSV(ByRef A() As Boolean, ByVal S As String, ByVal Def As Boolean)
        If S = "" Then Exit Sub
        For I = 0 To UBound(A)
            A(I) = SplitPartAsBool(S, I, ";"c, Def)
        Next
    End Sub
    ''' <summary>
    ''' Here an empty part stays an empty string; only parts beyond the end of S give Def.
    ''' </summary>
    Sub From_CSV(ByRef A() As String, ByVal S As String, ByVal Def As String)
        If S = "" Then Exit Sub
        For I = 0 To UBound(A)
            A(I) = SplitPart(S, I, ";"c, Def)
        Next
    End Sub
#End Region

End Module
End Namespace
