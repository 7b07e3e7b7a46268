Imports System.Threading

Namespace Calleza
Module Threads
   ''' <summary>
   ''' Startet einen Thread und wartet, bis Dieser fertig ist. UI des Aufrufenden Threads wird nicht aktualisiert, solange gewartet wird
   ''' </summary>
   ''' <param name="F">Delegate des Regulärverlaufs</param>
   Public Sub Run(F As Thread)
      F.Start()
      ' Busy-waits, so the caller's message loop is blocked until the thread stops.
      While F.ThreadState <> ThreadState.Stopped : Thread.Yield()
      End While
   End Sub

   ''' <summary>
   ''' Startet einen Thread und wartet, bis Dieser fertig ist. UI des Aufrufenden Threads wird weiter abgearbeitet
   ''' </summary>
   ''' <param name="F">Delegate des Regulärverlaufs</param>
   Public Sub Run_Escapable(F As Thread)
      F.Start()
      ' DoEvents keeps the UI responsive so ESC can be set. Once ESC is set, the thread is
      ' aborted.
      While F.ThreadState <> ThreadState.Stopped AndAlso Not ESC : Thread.Yield() : Application.DoEvents()
      End While
      If ESC Then F.Abort()
   End Sub
End Module
End Namespace
