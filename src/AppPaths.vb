' Works out the program's folder and file paths once, on first use, and reads the command line
' that sets the profile, a setup restart or a file to open. The shared constructor of Dir parses
' the arguments and then creates the common-data folders. Datei builds its file paths from
' Dir.Data and Dir.Bootloader, so touching any Datei member runs the Dir constructor first. Shared
' resources live under the V12 folder without a suffix, while per-profile files live under Data.
Namespace Calleza
Module AppPaths
	Public CMDL_Open_Setup As Boolean = False
	Public CMDL_Open_File As String = ""
	Public Profile As String = ""
	Class Dir
		Public Shared App As String = ""
		Public Shared Data As String = ""
		Public Shared Data_BP As String = ""
		Public Shared Exec As String = ""
		Public Shared LNG As String = ""
		Public Shared Cache As String = ""
		Public Shared Projects As String = ""
		Public Shared SVG As String = ""
		Public Shared BMP As String = ""
		Public Shared Fonts As String = ""
		Public Shared Bootloader As String = ""
		Public Shared Templates As String = ""
		Shared Sub New()
#Region "Parameter einlesen für ReStart nach Setup"
			' Starts at 1 because index 0 of GetCommandLineArgs is the program path. Each argument
			' is tested as a profile, then the setup flag, then an existing file, and the first
			' match wins.
			For Start_Init = 1 To UBound(Environment.GetCommandLineArgs) 'Parameterübergabe: mit /Profile=NAME zum starten der Profilversion 
				Dim Parameter$ = Environment.GetCommandLineArgs(Start_Init)
				If Strings.Enthält(Parameter$, "Profile=") Then
					' Keeps the text after the last equals sign, so /Profile=Shop gives the
					' profile "Shop".
					Profile = Ab_Last(Parameter$, "="c, False).Trim
				ElseIf Strings.Gleich(Parameter$, "SETUP") Then
					CMDL_Open_Setup = True
				ElseIf File_Exists(Parameter$) Then
					CMDL_Open_File = Parameter$
				End If
			Next
			' Overrides any profile given on the command line.
			If HWProg Then Profile = "Developer"
#End Region
			App = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\"
			Exec = Application.StartupPath & "\"
			' At this point Data holds only the Calleza folder, used as the base for Data_BP. It
			' is reassigned below with the profile-specific folder.
			Data = Dir_Create(App & "Calleza") & "\"
			Data_BP = Dir_Create(Data & "V12") & "\"
			' Only Data gets the profile suffix, with spaces replaced: profile "Test A" gives
			' "...\Calleza\V12_Test_A\".
			Data = Dir_Create(Data & "V12" & PickString(Profile <> "", "_" & Profile.Replace(" ", "_"), "")) & "\"
			' These folders are built from Data_BP, so every profile shares them.
			LNG = Dir_Create(Data_BP & "LNG") & "\"
			SVG = Dir_Create(Data_BP & "SVG") & "\"
			BMP = Dir_Create(Data_BP & "BMP") & "\"
			Fonts = Dir_Create(Data_BP & "Fonts") & "\"
			Cache = Dir_Create(Data_BP & "Cache") & "\"
			Bootloader = Dir_Create(Data_BP & "Bootloader") & "\"
			Templates = Dir_Create(Data_BP & "Templates") & "\"
		End Sub
	End Class
	Class Datei
		Public Shared Backup_M2560 As String = Dir.Data & "Backup M2560.dat"
		Public Shared Backup_M328 As String = Dir.Data & "Backup M328.dat"
		Public Shared CNC_Autosave As String = Dir.Data & "CNC_Autostart.nc"
		Public Shared CNC_Autoload As String = Dir.Data & "CNC_Autoload.txt" 'Automatisch eingelesenes Startup Projekt
		Public Shared JPG_Test As String = Dir.Data & "Test.jpg"
		Public Shared PNG_Test As String = Dir.Data & "Test.png"
		Public Shared Paste As String = Dir.Data & "Paste.dat"
		Public Shared Settings_Controls As String = Dir.Data & "Settings Controls.dat"
		Public Shared Settings_CAM As String = Dir.Data & "Settings CAM.txt"
		Public Shared Settings_CNC As String = Dir.Data & "Settings CNC.txt"
		Public Shared Settings_PP As String = Dir.Data & "Settings PP.txt"
		Public Shared State_CAM As String = Dir.Data & "State CAM.txt"
		Public Shared State_CNC As String = Dir.Data & "State CNC.txt"
		Public Shared Tools As String = Dir.Data & "Tools.dat"
		Public Shared Lizenz As String = Dir.Data & "License.dat"
		Public Shared Startup_Project = Dir.Data & "Startup.e12"
		Public Shared DXF_Edit As String = Dir.Data & "DXF_Edit.dxf"
		Public Shared Probe_Log As String = Dir.Data & "Probe_log.txt"
		Public Shared AVRDude As String = Dir.Bootloader & "avrdude.exe"
		Public Shared TST_Current As String = Dir.Bootloader & "Testboard currents.dat"
		Public Shared HW_Prog As String = Dir.Data & "Hardware programming.txt"
		Public Shared EEProm As String = Dir.Bootloader & "EEProm.eep"
		Public Shared Dowels As String = Dir.Data & "Dowels.txt"
		Public Shared Temp_Counter As Integer = 0

		''' <summary>
		''' Uses the tool-list folder when it is set and exists, otherwise Data. Force_Remote skips
		''' both checks and uses ToolListOptions.Path even if it is empty or missing.
		''' </summary>
		Public Shared Function Tools_Def(Optional Force_Remote As Boolean = False) As String
			If Force_Remote OrElse (ToolListOptions.Path <> "" AndAlso Dir_Exists(ToolListOptions.Path)) Then Return Set_Last_Char(ToolListOptions.Path, "\"c) & "Tools_Def.dat"
			Return Dir.Data & "Tools_Def.dat"
		End Function
	End Class

End Module
End Namespace
