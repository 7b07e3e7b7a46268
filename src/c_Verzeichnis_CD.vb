' Reads and writes text files with retries, detects the layout of delimited point files, and zips
' or restores the settings files. Textfile_Reader and Textfile_Writer each retry opening for up to
' five seconds in 100 ms steps. When they give up, they mark themselves invalid and pass the path
' to Dontsave; after that, reads return empty text and writes do nothing. The Textfiles helpers
' build on both classes: every append or line removal reads the whole file, edits it in memory and
' rewrites it through Write_Textdatei. For point files, call Analyze before Read_Point so that
' Delimiter and the separators are set.
Namespace Calleza
Public Class Textfile_Reader
    Implements IDisposable

    Public FilePath As String = ""

    Public Encoding As TextEncoding

    Private FS As IO.FileStream

    Private SR As IO.StreamReader

    ''' <summary>
    ''' Set when the file is missing or could not be opened; EOF then reports True without touching
    ''' the stream.
    ''' </summary>
    Public INV As Boolean = False

    Public Delimiter As String = ""

    Public ColumnCount As Integer = 0

    ''' <summary>
    ''' Stays Nothing unless Analyze finds a mark.
    ''' </summary>
    Public DecimalSeparator As Char = Nothing

    Public ThousandsSeparator As Char = Nothing

    Public Setup As Boolean = False

    Public Sub New(D As String, Optional E As TextEncoding = TextEncoding.ASCII)
        Me.FilePath = D
        Me.Encoding = E
        ' A missing file sets INV at once, without waiting and without calling Dontsave.
        If Not (File_Exists(D)) Then
            INV = True
        Else
            [Open]()
        End If
    End Sub

    Private Sub [Open]()
        Dim position As Date = Now
        While True
            Try
                ' FileShare.ReadWrite allows opening a file that another process holds open for
                ' writing.
                Me.FS = New IO.FileStream(Me.FilePath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Me.SR = New IO.StreamReader(Me.FS, Textfiles.Get_ENC(Me.Encoding))
            Catch x As Exception
                ' Close releases a FileStream that opened before the StreamReader failed, so the
                ' next attempt can reopen the file.
                Me.Close()
                ' Gives up once five seconds have passed since the first attempt, or as soon as
                ' the program is closing.
                If Sekunden(position) >= 5 OrElse Prog_Is_Closing Then
                    Me.INV = True
                    Dontsave(Me.FilePath)
                    Exit While
                End If
                DoEvents_Sleep(100)
                Continue While
            End Try
            Exit While
        End While
    End Sub

    Public Sub Close()
        Try
            If Me.SR IsNot Nothing Then
                Me.SR.Close()
            End If
            If Me.FS IsNot Nothing Then
                Me.FS.Close()
            End If
        Catch
        End Try
    End Sub

    Protected Overridable Sub Dispose(Disposing As Boolean)
        If Disposing Then
            Me.Close()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Function EOF() As Boolean
        Return If(Me.INV, True, Me.SR.EndOfStream)
    End Function

    Public Function Read_Line() As String
        ' At end of file, or when invalid, this returns an empty string, so only EOF tells an
        ' empty line from the end.
        Return If(Me.EOF(), "", Me.SR.ReadLine())
    End Function

    Public Function Read_Complete() As String
        Dim result As String = ""
        If Not (Me.EOF()) Then
            result = Me.SR.ReadToEnd()
        End If
        ' Always closes the file, so no further reads are possible until Seek_Start.
        Me.Close()
        Return result
    End Function

    Public Sub Seek_Start()
        ' Rewinds by closing and reopening, so the five-second retry applies again if the file is
        ' now locked.
        Me.Close()
        Me.[Open]()
    End Sub

    Public Sub Analyze()
        Dim num As Integer = 0
        ' Samples up to ten lines. A line containing "Setting type=" marks a setup file and ends
        ' the analysis at once.
        While num <= 9
            Dim text As String = Me.Read_Line()
            If text.Enthält("Setting type=") Then
                Me.Setup = True
                Me.Seek_Start()
                Return
            End If
            ' The candidates are tried in this order, and the first whose split count is 2 or 1 is
            ' taken. Each sampled line overwrites the previous choice, so the last matching line
            ' decides; a line with no match keeps the earlier result.
            For Each chr As Char In {vbTab, ";", " ", ":", "|", ","}
                If CNT(text.Split(chr)) = 2 Then
                    Me.Delimiter = chr
                    Me.ColumnCount = 3
                    Exit For
                End If
                If CNT(text.Split(chr)) = 1 Then
                    Me.Delimiter = chr
                    Me.ColumnCount = 2
                    Exit For
                End If
            Next
            num += 1
        End While
        Me.Seek_Start()
        If Me.Delimiter = "" Then Return
        ' When the delimiter is a comma, only '.' can be the decimal mark.
        If Me.Delimiter = "," Then
            Me.DecimalSeparator = "."
        Else
            Dim i As Integer = 0
            ' Scans up to 1000 lines; past the end these are empty strings. A field with only one
            ' of '.' or ',' sets that mark as the decimal mark, and later fields override it. The
            ' first field containing both marks decides and leaves both loops: the later mark is
            ' the decimal, the earlier one the thousands. For example, "1.234,5" gives ',' as
            ' decimal and '.' as thousands, and "1,234.5" gives the reverse.
            While i <= 999
                For Each str As String In Me.Read_Line().Split(CChar(Me.Delimiter))
                    If str.IndexOf(".") > -1 Then
                        Me.DecimalSeparator = "."
                    End If
                    If str.IndexOf(",") > -1 Then
                        Me.DecimalSeparator = ","
                    End If
                    If str.IndexOf(".") > -1 AndAlso str.IndexOf(",") > -1 Then
                        If str.IndexOf(".") > str.IndexOf(",") Then
                            Me.DecimalSeparator = "."
                            Me.ThousandsSeparator = ","
                            Exit While
                        End If
                        Me.DecimalSeparator = ","
                        Me.ThousandsSeparator = "."
                        Exit While
                    End If
                Next
                i += 1
            End While
        End If
        ' Rewinds again, so Read_Point starts at the first line.
        Me.Seek_Start()
    End Sub

    Public Function Read_Point() As _Punkt.Point4D
        ' X and Y start at Double.MinValue, and this value is returned unchanged for an empty
        ' line.
        Dim result As New _Punkt.Point4D(Double.MinValue, Double.MinValue, 0, 0)
        Dim text As String = Me.Read_Line()
        If text = "" Then
            Return result
        End If
        If Me.ThousandsSeparator <> "" Then
            ' Thousands marks are removed and a comma decimal becomes '.' because Val recognises
            ' only a period as the decimal point. Val reads the leading number and ignores any
            ' text after it, giving 0 when there is no number.
            text = Remove(text, Me.ThousandsSeparator)
        End If
        If Me.DecimalSeparator = "," Then
            text = text.Replace(",", ".")
        End If
        Dim array As String() = text.Split(CChar(Me.Delimiter))
        ' Any exception, such as an index error on a short line, is swallowed; the coordinates not
        ' yet set keep their defaults.
        Try
            If CNT(array) >= 0 Then
                result.X = Val(array(0))
            End If
            If CNT(array) >= 1 Then
                result.Y = Val(array(1))
            End If
            If CNT(array) >= 2 Then
                result.Z = Val(array(2))
            End If
            ' Z values below -1,000,000 are reset to 0.
            If result.Z < -1000000 Then
                result.Z = 0
            End If
        Catch
        End Try
        Return result
    End Function
End Class

Public Module Textfiles
    ''' <summary>
    ''' Unknown values fall back to ASCII. Textfile_Reader and Textfile_Writer default to ASCII,
    ''' while the Textfiles helpers default to UTF8.
    ''' </summary>
    Function Get_ENC(ENC As TextEncoding) As Text.Encoding
        Select Case ENC
            Case TextEncoding.ASCII
                Return Text.Encoding.ASCII
            Case TextEncoding.UTF7
                Return Text.Encoding.UTF7
            Case TextEncoding.UTF8
                Return Text.Encoding.UTF8
            Case TextEncoding.UTF32
                Return Text.Encoding.UTF32
            Case Else
                Return Text.Encoding.ASCII
        End Select
    End Function
    '----------------------------------------------------------------------------------------------------------------------------------------------------<Read Text>
    Function Read_Textdatei(D As String, Optional E As TextEncoding = TextEncoding.UTF8, Optional To_Upper As Boolean = False) As String
        ' A missing or locked file gives an empty string, because the reader is invalid;
        ' Read_Complete also closes the file.
        Dim result As String = New Textfile_Reader(D, E).Read_Complete()
        If To_Upper Then
            Return result.ToUpperInvariant
        End If
        Return result
    End Function
    '----------------------------------------------------------------------------------------------------------------------------------------------------<Read Text>
    Function Read_Textdatei_Lines(D As String,
                                  Optional E As TextEncoding = TextEncoding.UTF8,
                                  Optional To_Upper As Boolean = False,
                                  Optional Trim As Boolean = False,
                                  Optional Add_Empty_Line As Boolean = False,
                                  Optional Ignore_Empty_Lines As Boolean = False,
                                  Optional Remove_Comments As Boolean = False,
                                  Optional Comment_Starter As Char = Nothing) As List(Of String)
        Dim RA As New List(Of String)

        ' String.Split tries the separators in array order at each position, so CRLF is consumed
        ' as one break instead of CR and LF leaving an extra empty line between them.
        For Each Z In Read_Textdatei(D, E, To_Upper).Split({vbCrLf, vbLf, vbCr}, StringSplitOptions.None)
            If Comment_Starter <> "" Then Z = Bis_First(Z, Comment_Starter, False)
            If Trim Then Z = Z.Trim
            If Ignore_Empty_Lines Then
                If Z = "" Then Continue For
            End If
            RA.Add(Z)
        Next

        ' Trailing empty lines are always dropped, whatever Ignore_Empty_Lines says. For example,
        ' "a\r\nb\r\n\r\n" splits into a, b, "", "" and ends as a, b. Add_Empty_Line then appends
        ' exactly one empty line.
        For j = RA.Count - 1 To 0 Step -1
            If RA(j) = "" Then
                RA.RemoveAt(j)
            Else
                Exit For
            End If
        Next
        If Add_Empty_Line Then RA.Add("")
        Return RA
    End Function
    '----------------------------------------------------------------------------------------------------------------------------------------------------<End Read>
    Function Write_Textdatei(D As String, S As String, Optional E As TextEncoding = TextEncoding.UTF8) As String
        ' Any exception is swallowed and the path is returned anyway. WriteLine adds a line break
        ' after S.
        Try
            Dim TW As New Textfile_Writer(D, E)
            TW.WriteLine(S)
            TW.Close()
        Catch
        End Try
        Return D
    End Function

    Function Write_Textdatei(D As String, L As List(Of String), Optional E As TextEncoding = TextEncoding.UTF8) As String
        Try
            Dim TW As New Textfile_Writer(D, E)
            For Each Z In L
                TW.WriteLine(Z)
            Next
            TW.Close()
        Catch
        End Try
        Return D
    End Function
    '----------------------------------------------------------------------------------------------------------------------------------------------------<End Write>
    Function Append_Textdatei(D As String, S As String, Optional Check_Dublicates As Boolean = False, Optional Newline As Boolean = True) As Boolean
        Dim T As String = Read_Textdatei(D)
        If Check_Dublicates Then
            ' Check_Dublicates tests for S as a substring anywhere in the file, not as a whole
            ' line.
            If T.Contains(S) Then Return False
        End If
        ' Trim removes whitespace at both ends of the old text, including the line break that
        ' Write_Textdatei added. Repeated appends therefore do not pile up blank lines.
        Write_Textdatei(D, T.Trim & Boolean_Extensions.PickString(Newline, vbCrLf, "") & S)
        Return True
    End Function

    Sub Append_Textdatei(D As String, S() As String)
        Dim T As String = Read_Textdatei(D)
        ' There is no trim here, so the joined text follows the trailing line break of the
        ' existing content.
        Write_Textdatei(D, T & Verketten(S, vbTab, True, 0, -1))
    End Sub

    Sub Remove_Textdateiline(D As String, S As String)
        Dim T = Read_Textdatei_Lines(D)
        ' Runs backwards so that RemoveAt does not shift lines that have not been checked yet.
        For j = T.Count - 1 To 0 Step -1
            If T(j).Begins_With(S) Then T.RemoveAt(j)
        Next
        Write_Textdatei(D, T)
    End Sub
End Module

Public Class Textfile_Writer
    Implements IDisposable

    Private FS As IO.FileStream
    Private SW As IO.StreamWriter
    Public Invalid As Boolean = False
    Public Indent As Integer = 0
    Public Datei As String = ""

    Sub New(D As String, Optional Enc As TextEncoding = TextEncoding.ASCII)
        Datei = D
        ' An empty path leaves SW unset, so WriteLine does nothing.
        If D = "" Then Exit Sub
        Dim position As Date = Now
        While True
            Try
                ' FileMode.Create truncates an existing file, and FileShare.None keeps other
                ' processes out while it is open.
                FS = New IO.FileStream(D, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.None)
                SW = New IO.StreamWriter(FS, Textfiles.Get_ENC(Enc))
            Catch ex As Exception
                Close()
                If Sekunden(position) >= 5 OrElse Prog_Is_Closing Then
                    Invalid = True
                    Dontsave(D)
                    Exit While
                Else
                    DoEvents_Sleep(100)
                    Continue While
                End If
            End Try
            Exit While
        End While
    End Sub

    Public Sub Close()
        Try
            If SW IsNot Nothing Then SW.Close()
            If FS IsNot Nothing Then FS.Close()
        Catch
        End Try
    End Sub

    Protected Overridable Sub Dispose(Disposing As Boolean)
        If (Disposing) Then Me.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------------------Write
    Sub WriteLine(Optional S As String = "")
        ' Writes are skipped silently if opening failed.
        If Invalid Then Exit Sub
        If SW Is Nothing Then Exit Sub
        SW.WriteLine(S)
    End Sub

    Sub WriteLine(S() As String)
        For Each Z In S
            WriteLine(Z)
        Next
    End Sub
    '----------------------------------------------------------------------------------------------------------------------------------------------------------------Structur
    Sub Open_Tag(S As String)
        ' Indent moves in steps of two through IntHelpers.Post_Inc and Pre_Dec, so Open_Tag and
        ' Close_Tag calls should nest in matching pairs.
        WriteLine(New String(" "c, IntHelpers.Post_Inc(Indent, 2, Integer.MaxValue)) & "<" & S & ">")
    End Sub

    Sub Close_Tag(S As String)
        WriteLine(New String(" "c, IntHelpers.Pre_Dec(Indent, 2)) & "</" & S & ">")
    End Sub

    Sub Write_Tag(S As String, v As String)
        ' v is inserted as given between the tags, at the current indent.
        WriteLine(New String(" "c, Indent) & "<" & S & ">" & v & "</" & S & ">")
    End Sub
End Class

Public Module Zipper

    ''' <summary>
    ''' Archive entries are matched by file name alone, so these paths need distinct file names.
    ''' </summary>
    Public Config_Files() As String = {AppPaths.Datei.Settings_CAM, AppPaths.Datei.Settings_CNC, AppPaths.Datei.Settings_PP, AppPaths.Datei.State_CAM, AppPaths.Datei.State_CNC, AppPaths.Datei.Tools, AppPaths.Datei.Tools_Def(False), AppPaths.Datei.Lizenz}

    Sub Zip_Settings()
        Dim F As String = ""
        If DLG_Save(FileFormat.ZIP,
                    F,
                    "Einstellungen Calleza V12",
                    "zip",
                    Nothing) = False Then Exit Sub
        ' ZipArchiveMode.Create refuses an existing file, which the save dialog lets the user choose.
        File_Delete(D_Save.FileName)
        ' Each config file that exists is stored under its bare file name, and missing ones are
        ' skipped. Disposing in Finally closes the archive even if adding an entry fails.
        Dim Z = System.IO.Compression.ZipFile.Open(D_Save.FileName, System.IO.Compression.ZipArchiveMode.Create)
        Try
        For Each Z2 In Config_Files
            If File_Exists(Z2) Then
                System.IO.Compression.ZipFileExtensions.CreateEntryFromFile(Z, Z2, File_Name_Ext(Z2))
            End If
        Next
        Finally
            Z.Dispose()
        End Try
    End Sub

    Sub UNZip_Settings()
        Dim F As String = ""
        If DLG_Open(FileFormat.ZIP,
                    F,
                    "",
                    Nothing,
                    False) = False Then Exit Sub
        Dim Z = System.IO.Compression.ZipFile.OpenRead(D_Open.FileName)
        Dim tff As Boolean = False
        Try
        For Each Z2 In Z.Entries
            ' Matching entries are extracted into AppPaths.Dir.Data. Any existing file is deleted
            ' first, because ExtractToFile without overwrite throws when the target exists.
            If Config_Files.Any(Function(x) File_Name_Ext(x) = Z2.Name) Then
                Debugging.DebugPrint("Extracting ",
                     AppPaths.Dir.Data & Z2.Name, "", "", "", "", "", "", "", "", "", "")
                File_Delete(AppPaths.Dir.Data & Z2.Name)
                System.IO.Compression.ZipFileExtensions.ExtractToFile(Z2, AppPaths.Dir.Data & Z2.Name)
                tff = True
            End If
        Next
        Finally
            Z.Dispose()
        End Try
        ' tff records whether any entry matched. If at least one file was restored, Dont_Save is
        ' set and a restart message is shown; otherwise a failure message is shown.
        If tff Then
            Dont_Save = True
            MessageDialog.MSG_Modal("MSG_Setup_Restore_Restart", "")
        Else
            MessageDialog.MSG_Modal("MSG_Setup_Restore_Fail", "")
        End If
    End Sub

End Module
End Namespace
