Namespace Calleza
Module UInt32Bits ' UINTEGER bit helpers

    ''' <summary>
    ''' Bit 0 is the lowest bit; Bit must be 0 to 31.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function IsBitSet(ByVal U As UInteger, ByVal Bit As Integer) As Boolean
        Return (U And (1UI << Bit)) <> 0
    End Function
    <Runtime.CompilerServices.Extension()>
    Function IsBitClear(ByVal U As UInteger, ByVal Bit As Integer) As Boolean
        Return Not IsBitSet(U, Bit)
    End Function

    ''' <summary>
    ''' Stores V and reports True only when it differs from U. The callers qualify the name, since
    ''' IntHelpers has an Integer version of the same name.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function AssignIfChanged(ByRef U As UInteger, ByVal V As UInteger) As Boolean
        If U <> V Then U = V : Return True
        Return False
    End Function

End Module
End Namespace
