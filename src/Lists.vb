' Small helpers for the program's lists: conditional adds, unique adds, new-list copies, and
' per-element operations on contour lists. The Integer and Double AddIfUnique overloads keep a
' list sorted by using a binary search followed by an insert. The other unique checks use Contains
' or compare contour hash strings.
Option Explicit On
Option Strict On
Option Compare Binary
Imports System.Drawing

Namespace Calleza
Module Lists


#Region "Add if True"

    Sub AddIfTrue(ByRef L As List(Of Object), ByVal B As Boolean, ByVal I As Object)
        If B Then L.Add(I)
    End Sub

    Sub AddIfTrue(ByRef L As List(Of Integer), ByVal B As Boolean, ByVal I As Integer)
        If B Then L.Add(I)
    End Sub

    Sub AddIfTrue(ByRef L As List(Of Double), ByVal B As Boolean, ByVal I As Double)
        If B Then L.Add(I)
    End Sub

    Sub AddIfTrue(ByRef L As List(Of Segment2), ByVal B As Boolean, ByVal I As Segment2)
        If B Then L.Add(I)
    End Sub

    ''' <summary>
    ''' A linear Contains check decides membership, so the cost grows with the list length.
    ''' </summary>
    Sub AddIfUnique(ByRef L As List(Of Segment2), ByVal I As Segment2)
        If L.Contains(I) = False Then L.Add(I)
    End Sub

    ''' <summary>
    ''' Returns a new list with the same elements in the same order; adding to or removing from it
    ''' leaves L unchanged.
    ''' </summary>
    Function Copy(ByVal L As List(Of Segment2)) As List(Of Segment2)
        Copy = New List(Of Segment2)
        For Each _L As Segment2 In L
            Copy.Add(_L)
        Next
    End Function

    Sub AddIfTrue(ByRef L As List(Of MachiningItem), ByVal B As Boolean, ByVal I As MachiningItem)
        If B Then L.Add(I)
    End Sub

    Sub AddIfTrue(ByRef L As List(Of Control), ByVal B As Boolean, ByVal I As Control)
        If B Then L.Add(I)
    End Sub

    Sub AddIfTrue(ByRef L As List(Of PictureButton), ByVal B As Boolean, ByVal I As PictureButton)
        If B Then L.Add(I)
    End Sub

    <Runtime.CompilerServices.Extension()>
    Sub AddIfTrue(ByRef L As List(Of Contour), ByVal B As Boolean, ByVal I As Contour)
        If B Then L.Add(I)
    End Sub

#End Region

#Region "Add if not already there"

    ''' <summary>
    ''' Expects L sorted ascending. A binary search exits on a match; otherwise V is inserted at the
    ''' front, appended, or appended and then sorted. Example: L = {1, 4, 9} and V = 5 probes 4 and
    ''' then 9 without a match. Since 5 is not below 1, it is appended, and because 5 &lt; 9 the
    ''' list is sorted to {1, 4, 5, 9}.
    ''' </summary>
    Sub AddIfUnique(ByRef L As List(Of Integer), ByVal V As Integer)
        If L.Count = 0 Then L.Add(V) : Exit Sub
        Dim A As Integer = L.Count - 1
        Dim I As Integer = 0

        Do
            ' CInt rounds the midpoint half to even, so for I = 0 and A = 3 it probes index 2.
            Dim X As Integer = CInt(I + (A - I) / 2)
            If L(X) = V Then Exit Sub
            If I >= A Then Exit Do
            Select Case L(X)
                Case > V : A = X - 1
                Case Else : I = X + 1
            End Select
        Loop

        ' Inserting at the front keeps a smaller value in order without a full sort.
        If V < L(0) Then L.Insert(0, V) : Exit Sub
        L.Add(V)
        If V < L(L.Count - 2) Then L.Sort()
    End Sub

    <Runtime.CompilerServices.Extension()>
    Sub AddIfUnique(ByRef L As List(Of Double), ByVal V As Double)
        If L.Count = 0 Then L.Add(V) : Exit Sub
        Dim A As Integer = L.Count - 1
        Dim I As Integer = 0

        Do
            Dim X As Integer = CInt(I + (A - I) / 2)
            If L(X) = V Then Exit Sub
            If I >= A Then Exit Do
            Select Case L(X)
                Case > V : A = X - 1
                Case Else : I = X + 1
            End Select
        Loop

        If V < L(0) Then L.Insert(0, V) : Exit Sub
        L.Add(V)
        If V < L(L.Count - 2) Then L.Sort()
    End Sub

    Sub AddIfUnique(ByRef L As List(Of Point4D), ByVal V As Point4D)
        If L.Contains(V) = False Then L.Add(V)
    End Sub


#End Region

#Region "Add if True and not already there"

    ''' <summary>
    ''' Adds V only when B is True, keeping the sorted, duplicate-free rule of AddIfUnique.
    ''' </summary>
    Sub AITU(ByRef L As List(Of Integer), ByVal B As Boolean, ByVal V As Integer)
        If B Then AddIfUnique(L, V)
    End Sub

#End Region

#Region "Simplify"

    ''' <summary>
    ''' Returns one simplified contour per input contour, in the same order.
    ''' </summary>
    Function Simplify(ByVal L As List(Of Contour), ByVal Max_Abweichung As Double, Optional Kreise As Boolean = True) As List(Of Contour)
        Simplify = New List(Of Contour)
        For Each K As Contour In L
            Simplify.Add(K.Simplify(Max_Abweichung, Kreise))
        Next
    End Function

#End Region

#Region "Umdrehen_Me"

    Sub Umdrehen_Me(ByVal L As List(Of Contour))
        For Each K As Contour In L
            K.Umdrehen_Me()
        Next
    End Sub

#End Region

    Function Copy(ByVal L As List(Of Integer)) As List(Of Integer)
        Copy = New List(Of Integer)
        For Each I As Integer In L
            Copy.Add(I)
        Next
    End Function

    Function Copy(ByVal L As List(Of NcCommand)) As List(Of NcCommand)
        Copy = New List(Of NcCommand)
        For Each C As NcCommand In L
            Copy.Add(C)
        Next
    End Function

    Sub Print(ByRef L As List(Of Double), Optional ByVal S As String = "", Optional ByVal F As String = "0.000")
        Dim TMP As String = ""
        For Each D As Double In L
            TMP &= Format(D, F) & vbTab
        Next
        ' Each value is formatted with F and followed by a tab, so the text ends in a tab; the
        ' count is passed as a separate argument.
        DebugPrint(Alt(S, "DBL_LST"), "C=", CStr(L.Count), TMP, "", "", "", "", "", "", "", "")
    End Sub

    ''' <summary>
    ''' Each element is replaced by K.Copy(False, False), so the new list does not hold the contours
    ''' of L themselves.
    ''' </summary>
    Function Copy(ByVal L As List(Of Contour)) As List(Of Contour)
        Copy = New List(Of Contour)
        For Each K As Contour In L
            Copy.Add(K.Copy(False, False))
        Next
    End Function

    Sub Unuse_All(ByVal L As List(Of Contour))
        For Each K As Contour In L
            K.Used = False
        Next
    End Sub

    ''' <summary>
    ''' The hash is taken first because the loop reuses K as its variable. An empty list returns the
    ''' default value False.
    ''' </summary>
    Function Enthält(ByVal L As List(Of Contour), ByVal K As Contour) As Boolean
        Dim Hash As String = K.Hash_Str()
        For Each K In L
            If K.Hash_Str() = Hash Then Enthält = True : Exit Function
        Next
    End Function

    ''' <summary>
    ''' Contours tagged with Ignore_Tag are skipped. If the list is empty, or every contour is
    ''' skipped, the result is Nothing.
    ''' </summary>
    Function Shortest(ByVal L As List(Of Contour), Optional Ignore_Tag As Integer = Integer.MinValue) As Contour
        Dim D_Min As Double = Double.MaxValue
        For Each K As Contour In L
            If K.Tag_I <> Ignore_Tag Then SetIfLower(Shortest, K.Länge(), D_Min, K)
        Next
    End Function


End Module
End Namespace
