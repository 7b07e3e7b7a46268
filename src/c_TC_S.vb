' Groups tool length table and tool change position settings and hands each one to a c_Setting
' object under labelled headings; it also declares a name-and-length record.
Namespace Calleza

Public Class c_TC_S

    Public TLT_EN As Boolean = False
    Public TLT_Mode As TLTM = TLTM.Ref_Tool


    Public TC_Pos_ENA As Boolean = False
    ''' <summary>
    ''' Starts at Double.MinValue, which IO also passes as this point's lower bound.
    ''' </summary>
    Public TC_Pos As _Punkt._P = New _Punkt._P(Double.MinValue)


    ''' <summary>
    ''' Calls s in a fixed order, opening each section with a heading comment and ending it with an
    ''' empty one.
    ''' </summary>
    Sub IO(s As c_Setting)

        s.Add_Comment("Tool length table")
        s.IO_B(TLT_EN, "Tool length table enabled")
        s.IO_E(TLT_Mode, "Tool length table mode", Nothing, Nothing)

        s.Add_Comment("")
        s.Add_Comment("Tool change")

        s.IO_B(TC_Pos_ENA, "Tool change position enabled")
        s.IO_P(TC_Pos, "Tool change position", Double.MinValue, Double.MaxValue)

        s.Add_Comment("")

    End Sub


End Class

Structure S_NCT

    Public Name As String
    Public Lengh As Double

End Structure

End Namespace
