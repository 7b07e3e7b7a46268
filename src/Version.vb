Namespace Calleza
''' <summary>
''' Build numbers of this program. File versions are stored times 1000 (12.154 is stored as 12154).
''' </summary>
Public Module Version

    Public Const c_Build As Double = 12.154
    ''' <summary>c_Build times 1000; the version written into project and settings files.</summary>
    Public Const c_Build_Int As Integer = 12154
    Public Const c_Sub_Build As Integer = 0
    Public Const c_Debugversion As Boolean = False

    ''' <summary>True in the companion CNC program (CNC.vbproj defines CNC_ONLY).</summary>
#If CNC_ONLY Then
    Public Const CNC_Only As Boolean = True
#Else
    Public Const CNC_Only As Boolean = False
#End If
    Public Const HWProg As Boolean = False

    ''' <summary>First file version that holds the mitre data of a machining item.</summary>
    Public Const Gehrung_ab As Integer = 12154
    ''' <summary>Oldest build that can read the project files this build writes.</summary>
    Public Const Projektdateien_Lesbar_ab As Integer = 12154

End Module
End Namespace
