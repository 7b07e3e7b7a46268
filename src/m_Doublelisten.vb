' Parses semicolon-separated numbers written with comma or point decimals, and finds the list
' index nearest a value.
Namespace Calleza
Public Module m_Doublelisten
    Function Doubleliste_From_Str(S As String) As List(Of Double)
        Dim List As New List(Of Double)
        For Each I As String In S.Split(";"c)
            ' Skipping empty parts lets a trailing or doubled semicolon pass without error.
            If I = "" Then Continue For
            List.Add(Double.Parse(I.Replace(",", "."), Globalization.NumberStyles.Float, Konstanten.EN_US))
        Next
        Return List
    End Function
    Function Doublelist_Nearest_Index(L As List(Of Double), V As Double) As Integer
        ' SIdx starts at 0, so an empty list returns index 0.
        Dim SIdx As Integer, SV As Double
        SV = Double.MaxValue
        For Idx = 0 To L.Count - 1
            SetIfLowerInt(Math.Abs(L(Idx) - V), SV, SIdx, Idx)
        Next
        Return SIdx
    End Function
End Module
End Namespace
