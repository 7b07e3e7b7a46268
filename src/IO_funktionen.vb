' Wraps resource lookups in My.Resources and common file and folder operations. Most calls swallow
' exceptions and return a fallback such as an empty string, 0, an empty array or False instead of
' throwing. Clear_Tempfiles combines List_Files, File_Date and File_Delete to prune a folder down
' to its newest files. It relies on File_Date's fixed-width timestamps sorting in time order.
Imports System.Reflection
Imports System.Resources
Imports System.Text
Imports System.IO

Namespace Calleza
Public Module IO_funktionen

    Public File_Access_Lock As New Object()

    Public KeyBytes As Byte() = {0, 0, 0, 0, 0, 0, 0, 0}

    Public Function Get_Res(ByVal S As String) As Byte()
        Dim resourceManager As ResourceManager = My.Resources.ResourceManager
        ' IgnoreCase is set on the shared manager, so it stays in effect for every later lookup
        ' through it.
        resourceManager.IgnoreCase = True ' Do not care about case
        ' GetObject returns Nothing for an unknown name; a resource that is not a byte array makes
        ' DirectCast throw.
        Return DirectCast(resourceManager.GetObject(S), Byte())
    End Function

    Public Function Get_Res_Str(ByVal S As String) As String
        Dim resourceManager As ResourceManager = My.Resources.ResourceManager
        resourceManager.IgnoreCase = True ' Do not care about case
        Return resourceManager.GetString(S)
    End Function

    Public Function Get_Res_Img(ByVal S As String) As BinaryFile
        If S = "" Then Return Nothing
        ' Any existing "img_" is removed before the prefix is added back, so names with or without
        ' it resolve to the same key. S is first cut at ";" through Bis_First.
        S = "img_" & Remove(Bis_First(S, ";"c, False), "img_")
        If Get_Res(S) IsNot Nothing Then
            Return New BinaryFile(Get_Res(S), True, S)
        Else
            DebugPrint("Img not found:", S, "", "", "", "", "", "", "", "", "", "")
            Return Nothing
        End If
    End Function

    Public Function List_Res(ByVal S As String) As List(Of String)
        Dim L As New List(Of String)

        ' Enumerates the invariant-culture set, loading it if needed and falling back to parent
        ' cultures.
        Dim resourceSet As ResourceSet =
            My.Resources.ResourceManager.GetResourceSet(
                System.Globalization.CultureInfo.InvariantCulture,
                True, True)
        For Each resource As DictionaryEntry In resourceSet
            String_Lists.AddIfTrue(L, Begins_With(resource.Key.ToString(), S), resource.Key.ToString)
        Next

        L.Sort()
        Return L
    End Function

    Public Function File_Exists(ByVal S As String) As Boolean
        If S Is Nothing OrElse S = "" Then Return False
        Return IO.File.Exists(S)
    End Function

    Public Function File_Readable(ByVal S As String, Optional ByVal Timeout As Int32 = 10000) As Boolean
        If Not File_Exists(S) Then Return False
        Do While Timeout > 0
            Dim Stream As System.IO.FileStream = Nothing
            Try
                ' FileShare.None makes the open fail while any other handle is open. Each failure
                ' waits 20 ms and takes 20 off Timeout, so the default 10000 allows up to 500
                ' attempts.
                Stream = New IO.FileStream(S, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.None)
                Stream.Close()
                Return True
            Catch ex As Exception
                If Stream IsNot Nothing Then Stream.Dispose()
                DoEvents_Sleep(20)
                Timeout -= 20
            End Try
        Loop
        Return False
    End Function

    Public Sub File_Delete(ByVal S As String)
        Try
            If File_Exists(S) Then IO.File.Delete(S)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub File_Copy(ByVal A As String, ByVal B As String)
        Try
            IO.File.Copy(A, B, True)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub File_Rename(ByVal A As String, ByVal B As String)
        Try
            ' Copy then delete, overwriting B. If the copy fails the source is kept, and a failed
            ' delete leaves both files.
            IO.File.Copy(A, B, True)
            File_Delete(A)
        Catch ex As Exception
        End Try
    End Sub

    Public Function File_Date(ByVal S As String) As String
        Try
            ' The fixed-width yyyyMMddHHmmss form makes string order match time order. The time
            ' used is the last access time.
            Return System.IO.File.GetLastAccessTime(S).ToString("yyyyMMddHHmmss")
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function File_Size(ByVal S As String) As Int32
        Try
            Dim File As New FileInfo(S)
            Return CInt(File.Length)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' An unreadable file gives an empty array, matching File_Size's 0 for it.
    ''' </summary>
    Public Function Read_Binaryfile(ByVal S As String) As Byte()
        Try
            Return IO.File.ReadAllBytes(S)
        Catch ex As Exception
            Return New Byte() {}
        End Try
    End Function

    ''' <summary>
    ''' Replaces the whole file; errors are swallowed like File_Copy's.
    ''' </summary>
    Public Sub Write_Binaryfile(ByVal S As String, ByVal B As Byte())
        Try
            IO.File.WriteAllBytes(S, B)
        Catch ex As Exception
        End Try
    End Sub

    Public Function Temp_File() As String
        Try
            ' GetTempFileName also creates the empty file whose path it returns.
            Return System.IO.Path.GetTempFileName
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function List_Files(ByVal Dir As String, Optional ByVal Typ As String = "*.*", Optional ByVal Include_Dir As Boolean = True,
                               Optional ByVal Include_Ext As Boolean = True, Optional ByVal Optionen As System.IO.SearchOption = System.IO.SearchOption.TopDirectoryOnly) As List(Of String)
        Dim L As New List(Of String)
        If Not Dir_Exists(Dir) Then Return L
        L.AddRange(System.IO.Directory.GetFiles(Dir, Typ, Optionen))
        ' Full paths are kept whenever Include_Dir is True, whatever Include_Ext says.
        If Not Include_Dir AndAlso Include_Ext Then
            For _File As Int32 = 0 To L.Count - 1
                L(_File) = File_Name_Ext(L(_File))
            Next
        End If
        If Not Include_Dir AndAlso Not Include_Ext Then
            For _File As Int32 = 0 To L.Count - 1
                L(_File) = File_Name(L(_File))
            Next
        End If
        L.Sort()
        Return L
    End Function

    Public Sub Clear_Tempfiles(ByVal Dir As String, ByVal Max As Int32)

        Try
            For Each D As DriveInfo In DriveInfo.GetDrives
                ' The drive is matched by Dir's first character. With less than 1 GiB (1073741824
                ' bytes) free, Max becomes 0 and every file in Dir is deleted.
                If D.Name(0) = Dir(0) Then
                    If D.AvailableFreeSpace < 1073741824L Then Max = 0
                End If
            Next
        Catch ex As Exception
        End Try

        Dim L As List(Of String) = List_Files(Dir)
        If L.Count <= Max Then Exit Sub
        For _File As Int32 = 0 To L.Count - 1
            ' The timestamp prefix lets a plain sort put the oldest first. Example: 12 files with
            ' Max 10 delete indices 0 and 1, the two oldest.
            L(_File) = File_Date(L(_File)) & ";" & L(_File)
        Next
        L.Sort()
        For _File As Int32 = 0 To L.Count - Max - 1
            File_Delete(Ab_Last(L(_File), ";"c, False))
        Next
    End Sub

    Public Function Dir_Create(ByVal S As String) As String
        Try
            If Dir_Exists(S) Then Return S
            System.IO.Directory.CreateDirectory(S)
            If Not Dir_Exists(S) Then MsgBox("Ordner """ & S & """ kann nicht erzeugt werden!")
        Catch ex As Exception
            MsgBox("Ordner """ & S & """ kann nicht erzeugt werden!")
        End Try
        ' S is returned whether or not creation worked; a failure is only reported in a message
        ' box.
        Return S
    End Function

    Public Function Dir_Exists(ByVal S As String) As Boolean
        Try
            ' If Exists throws, the function ends without a Return and yields False, the Boolean
            ' default.
            Return Directory.Exists(S)
        Catch ex As Exception
        End Try
    End Function

End Module
End Namespace
