' Stand-in for SAPI.SpVoice (Windows speech COM object): a speech renderer that keeps Volume and
' Rate and records each spoken text instead of voicing it.
Imports System.Runtime.InteropServices

Namespace SAPI
    <ProgId("SAPI.SpVoice")>
    Public Class SpVoice
        Public Shared ReadOnly Property Spoken As New List(Of String)
        Public Property Volume As Integer = 100
        Public Property Rate As Integer
        Public Property LastText As String

        Public Function Speak(text As String) As Integer
            LastText = text
            SyncLock Spoken
                Spoken.Add(text)
            End SyncLock
            Return 1
        End Function
    End Class
End Namespace
