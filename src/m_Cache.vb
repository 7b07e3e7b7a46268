Namespace Calleza
Module m_Cache

    Private Kontur_Cache As New Dictionary(Of ULong, Contour)

    ''' <summary>
    ''' Liest eine Kontur aus dem Cache (des Systems)
    ''' </summary>
    Public Function Get_Cache_Kontur(ByVal H As _Hash) As Contour
        Dim UUID As ULong = H.To_U64()
        SyncLock File_Access_Lock
        If Kontur_Cache.ContainsKey(UUID) Then
            ' Returns a copy, so callers cannot change the cached contour.
            Return Kontur_Cache(UUID).Copy(False, False)
        End If
        End SyncLock
        Dim K As New Contour
        SyncLock File_Access_Lock

            ' With no memory entry and no file, an empty contour is returned.
            If File_Exists(H.Cachefile()) Then
                Dim BF As New BinaryFile(H.Cachefile(), True, False, False, True)
                Try
                    BF.IOContour(K)
                Finally
                    BF.Close()
                End Try
                Set_Cache_Kontur(H, K)
            End If

        End SyncLock
        Return K.Copy(False, False)
    End Function

    ''' <summary>
    ''' Setzt eine Kontur in den Cache
    ''' </summary>
    Sub Set_Cache_Kontur(ByVal H As _Hash, ByVal K As Contour)
        Dim UUID As ULong = H.To_U64()
        SyncLock File_Access_Lock
        If Kontur_Cache.ContainsKey(UUID) Then
            Return
        End If

            ' Stores a copy, so later edits by the caller do not reach the cache.
            K = K.Copy(False, False)
            Kontur_Cache(UUID) = K

            ' An existing file is not rewritten; only memory is filled.
            If File_Exists(H.Cachefile()) Then
                Return
            End If

            Write_Cachefile(H.Cachefile(), Sub(BF_neu) BF_neu.IOContour(K))

        End SyncLock
    End Sub

    ''' <summary>
    ''' Writes a cache file through Write and closes it. A file not written whole is removed, so it
    ''' is never read back.
    ''' </summary>
    Sub Write_Cachefile(Datei As String, Write As Action(Of BinaryFile))
        SyncLock File_Access_Lock
            Try
                Dim BF As New BinaryFile(Datei, False, False, False, True)
                Write(BF)
                BF.Close()
            Catch
                File_Delete(Datei)
            End Try
        End SyncLock
    End Sub

End Module
End Namespace
