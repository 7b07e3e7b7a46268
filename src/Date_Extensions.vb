Namespace Calleza
Module Date_Extensions ' Elapsed time since D, measured against Now

    <Runtime.CompilerServices.Extension()>
    Function Sekunden(ByVal D As Date) As Double
        Return (Now - D).TotalSeconds
    End Function
    <Runtime.CompilerServices.Extension()>
    Function Millisekunden(ByVal D As Date) As Double
        Return (Now - D).TotalMilliseconds
    End Function
    ''' <summary>
    ''' Fractional days, so 12 hours give 0.5.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Function Tage(ByVal D As Date) As Double
        Return (Now - D).TotalDays
    End Function

End Module
End Namespace
