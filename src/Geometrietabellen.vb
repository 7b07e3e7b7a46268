' Caches, per radius R, the integer half-chord heights R·sin(acos(X/R)), which equal √(R²−X²); for
' R = 5, X = 3 gives 4. Each array is built once under SAC_Lock and then shared.
Namespace Calleza
Public Module Geometrietabellen

    Public SAC_Cache As Generic.Dictionary(Of Integer, Integer()) = New Generic.Dictionary(Of Integer, Integer())
    Public SAC_Lock As New Object
    Public Function Get_SinAcos(R As Integer) As Integer()
        SyncLock SAC_Lock
            If Not SAC_Cache.ContainsKey(R) Then
                SAC_Cache(R) = New Integer(R) {}
                For X As Integer = 0 To R
                    SAC_Cache(R)(X) = (R * Sin(Acos(X / R)))
                Next
            End If
        End SyncLock
        Return SAC_Cache(R)
    End Function

End Module

End Namespace
