Namespace Calleza

''' <summary>
''' Return value of each CMD sub 
''' </summary>
Public Class CMD_Result

    Public Valid As Boolean = False
    Public Go_On As Boolean = False
    ''' <summary>
    ''' The parameterless constructor sets Valid and Go_On to True, overriding these False
    ''' initialisers.
    ''' </summary>
    Public Delay As Double = 0

    ''' <param name="Go_On">if false, waitloop is terminated</param>
    ''' <param name="Delay">waiting time in milli-seconds until next cycle</param>
    Public Sub New(Optional Valid As Boolean = True, Optional Go_On As Boolean = True, Optional Delay As Double = 0)
        Me.Valid = Valid
        Me.Go_On = Go_On
        Me.Delay = Delay
    End Sub

End Class

End Namespace
