Namespace Calleza
''' <summary>
''' Preview painting in picture mode (PathMode.PIC): the halftone of Halftoner, called from
''' Zeichnen.
''' </summary>
Friend Module Modul_Paint_Halftoner

    ''' <summary>Background bitmap in picture mode: work area, the halftone and the zero point.</summary>
    Public Sub Paint_Buffer_Halftoner(ByVal G As Graphics)
        modul_paint.Paint_Arbeitsbereich(G)
        Halftoner.Paint(G)
        modul_paint.Paint_Nullpunkt(G, Nullpunkt)
    End Sub

    ''' <summary>Drawn over the background bitmap on every paint in picture mode.</summary>
    Public Sub Paint_Details_Halftoner(ByVal G As Graphics)
        If modul_paint.Screen.Measure Then modul_paint.Paint_Wegmessung(G)
    End Sub

End Module
End Namespace
