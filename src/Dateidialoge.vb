' Builds file-dialog filter strings for each FileFormat and runs the shared open and save dialogs
' through one common routine. DLG_Open and DLG_Save each set one option specific to their dialog
' and then delegate to DLG_OS. DLG_OS fills in the filter, start folder and suggested name, shows
' the dialog, and writes the chosen folder back through the ByRef Dir. The dialog objects are
' module-level and reused, so Multiselect and OverwritePrompt keep their values from the previous
' call until the next call sets them.
Namespace Calleza
Module Dateidialoge

    Public D_Save As New SaveFileDialog
    Public D_Open As New OpenFileDialog
    Public D_Folder As New FolderBrowserDialog

    ''' <summary>
    ''' Returns the "description|patterns" pair format used by FileDialog.Filter. The braced ft_
    ''' keys are passed to Sprache.Replace_Klammern together with the pattern part.
    ''' </summary>
    Public Function Create_Filefilter(Typ As FileFormat) As String

        With Sprache

            Select Case Typ

                ' PP.Endung is appended after the Replace_Klammern call, so the CNC extension is
                ' never processed by it.
                Case FileFormat.CNC : Return .Replace_Klammern("{ft_cnc}|*.", "", Nothing, 0) & PP.Endung

                Case FileFormat.Drawings : Return .Replace_Klammern("{ft_drawings}|*.dxf;*.plt;*.svg", "", Nothing, 0)

                ' The combined entry comes first, so the dialog starts on it; one entry per group
                ' and a catch-all *.* follow.
                Case FileFormat.Calleza : Return .Replace_Klammern("{ft_calleza}|*.e12;*.dxf;*.plt;*.svg;*.stl;*.nc;*.din;*.ngc;*.tap;*.gif;*.jpg;*.png;*.txt;*.csv;*.xyz|{ft_e12}|*.e12|{ft_drawings}|*.dxf;*.plt;*.svg|{ft_stl}|*.stl|{ft_cnc}|*.nc;*.din;*.ngc;*.tap|{ft_pic}|*.gif;*.jpg;*.png|{ft_all}|*.*", "", Nothing, 0)

                Case FileFormat.PIC : Return .Replace_Klammern("{ft_pic}|*.jpg;*.gif;*.png", "", Nothing, 0)

                ' Any other format takes both the key and the extension from the lower-cased enum
                ' name; for example, a member Abc would yield {ft_abc}|*.abc.
                Case Else : Return .Replace_Klammern("{ft_" & Typ.ToString.ToLowerInvariant & "}|*." & Typ.ToString.ToLowerInvariant, "", Nothing, 0)

            End Select

        End With

    End Function

    Public Function DLG_Open(Typ As FileFormat, ByRef Dir As String, Optional Name As String = "", Optional Parent As Object = Nothing, Optional Multi As Boolean = False) As Boolean
        D_Open.Multiselect = Multi
        DLG_Open = DLG_OS(D_Open, Typ, Dir, Name, "", Parent)
    End Function

    Public Function DLG_Save(Typ As FileFormat, Optional ByRef Dir As String = "", Optional Name As String = "", Optional Ext As String = "", Optional Parent As Object = Nothing) As Boolean
        ' No overwrite question is asked while Tutorial_Mode is set.
        D_Save.OverwritePrompt = Not Tutorial_Mode
        DLG_Save = DLG_OS(D_Save, Typ, Dir, Name, Ext, Parent)
    End Function

    ''' <summary>
    ''' DLG is passed as Object, so one late-bound routine serves both dialog types. It returns True
    ''' only when the user confirms with OK. Any exception during setup or display is swallowed, and
    ''' the result stays False.
    ''' </summary>
    Private Function DLG_OS(DLG As Object, Typ As FileFormat, ByRef Dir As String, Name As String, Ext As String, Parent As Object) As Boolean

        DLG_OS = False

        With DLG

            Try
                If Parent Is Nothing Then Parent = MW

                .Filter = Create_Filefilter(Typ)
                ' Clearing FileName stops a name left over from the previous use of the shared
                ' dialog from reappearing.
                .FileName = ""

                ' If the folder does not exist, InitialDirectory is left empty and the dialog
                ' picks its own start folder.
                If Dir_Exists(Dir) Then
                    .InitialDirectory = Dir
                Else
                    .InitialDirectory = ""
                End If

                ' The literal "Reload" is a sentinel that proposes the name of Drawing_Reload_File
                ' instead of building one.
                If Name = "Reload" Then
                    .FileName = File_Name_Ext(Drawing_Reload_File)
                ElseIf Name <> "" Then
                    ' Dir is concatenated directly with Name, so it must end in a separator. The
                    ' extension comes from Alt(Ext, Typ.ToString).
                    .FileName = Dir & Name & "." & Alt(Ext, Typ.ToString)
                End If

                DLG_OS = (.ShowDialog = System.Windows.Forms.DialogResult.OK)

                ' The chosen file's folder is returned through the ByRef Dir, so callers can pass
                ' it back as the next start folder.
                If DLG_OS Then Dir = File_Dir(.Filename.ToString)

                ' Only when ContainsAnyOf matches the chosen extension against this list does the
                ' file go into the recent-file list.
                If DLG_OS AndAlso ContainsAnyOf(File_Ext(.Filename.ToString), "e12", "dxf", "svg", "stl", "gif", "jpg", "png", "nc", "txt") Then
                    Update_Recent_File_List(.Filename.ToString)
                End If

            Catch ex As Exception
                'Dialogfehler können ignoriert werden
            End Try

        End With

    End Function

End Module
End Namespace
