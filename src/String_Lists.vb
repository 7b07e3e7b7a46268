' Builds string lists through conditional or duplicate-free appends and formats them by padding
' entries to a common width or joining them into lines of text.
Imports System.Text

Namespace Calleza
Module String_Lists
   Public Sub AddIfTrue(ByRef L As List(Of String), B As Boolean, S As String)
      If B Then L.Add(S)
   End Sub

   Public Sub AddIfNotEmpty(ByRef L As List(Of String), S As String)
      ' Skips Nothing and empty strings, but whitespace-only strings are still added.
      If Not S Is Nothing AndAlso S <> "" Then L.Add(S)
   End Sub

   <Runtime.CompilerServices.Extension()>
   Public Function AddIfUnique(ByRef L As List(Of String), S As String, Optional B As Boolean = True) As Boolean
      ' Returns True only when S was added; a duplicate or B=False leaves the list unchanged and
      ' returns False, and the comparison is case-sensitive.
      If B AndAlso Not L.Contains(S) Then L.Add(S) : Return True
   End Function
   Public Sub AddAllIfUnique(ByRef L As List(Of String), S As List(Of String))
      For Each T As String In S
         AddIfUnique(L, T)
      Next
   End Sub
   Public Function Copy(L As List(Of String)) As List(Of String)
      Dim Neu As List(Of String) = New List(Of String)
      For Each T As String In L
         Neu.Add(T)
      Next
      Return Neu
   End Function
   ''' <summary>
   ''' Right-aligns every entry to the longest one, so "7" and "123" become "  7" and "123"; an
   ''' empty list is left alone.
   ''' </summary>
   Public Sub PadLeftAll(ByRef L As List(Of String), Optional C As Char = " "c)
      If L.Count <> 0 Then
         Dim MX As Integer = 0
         For Each T As String In L
            IntHelpers.SetHigher(MX, T.Length)
         Next
         For I As Integer = 0 To L.Count - 1
            L(I) = L(I).PadLeft(MX, C)
         Next
      End If
   End Sub
   <Runtime.CompilerServices.Extension()>
   Public Function To_Str(L As List(Of String), Optional Front As String = "", Optional Back As String = "") As String
      Dim MY_TXT = New StringBuilder
      For Each T As String In L
         ' AppendLine ends every entry, the last included, with a line break; an empty list yields
         ' an empty string.
         MY_TXT.AppendLine(Front & T & Back)
      Next
      Return MY_TXT.ToString
   End Function
End Module
End Namespace
