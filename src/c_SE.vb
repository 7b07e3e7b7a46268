' Holds one text entry with ID, ownership flags, user and time, built either directly or by
' reading a BIN_F stream whose version decides which fields are present.
Namespace Calleza
Public Class c_SE
Public ID As String = ""
Public TXT As String = ""
Public OWN As Boolean = False
Public RTS As Boolean = False
Public HIT As Integer = 0

Public USER As Integer = 0
Public TIME As Integer = 0


Public Sub New(ID As String, TXT As String)
  Me.ID = ID
  Me.TXT = TXT
  OWN = True
  USER = Lizenz.Hashcode
  ' CInt rounds the OLE date to whole days, e.g. 45000.7 becomes 45001.
  TIME = CInt(Now.ToOADate)
End Sub

Public Sub New(F As BIN_F)
  OS(F)
End Sub

Public Sub OS(F As BIN_F)
  With F                                                                                                                                                                                                                                           'BIN_W V Abständen die gleichen!!!!
    .I_S(ID)
    .I_S(TXT)
    If TXT.Enthält("{it_probe}") Then TXT = TXT.Replace("{it_probe}", "{CS_LST_I_Funktion_Probe}")
    If TXT.Enthält("lst_cut_direction") Then Call DP(ID, "", "", "", "", "", "", "", "", "", "", "")
    ' Older streams carry an extra integer; reading it keeps the later fields aligned.
    If F.Version < 12000 Then .I_I(Dummy_I)
    .I_B(OWN)
    .I_B(RTS)
    ' Before version 12106 USER and TIME are not read and stay 0.
    If F.Version >= 12106 Then .I_I(USER)
    If F.Version >= 12106 Then .I_I(TIME)
  End With
End Sub

End Class
End Namespace
