Option Explicit On
Option Strict On

Public Class clsSound
    Private m_soundBytes As Byte()
    Private m_fileName As String

    <System.Runtime.InteropServices.DllImport("CoreDll.dll", EntryPoint:="PlaySound", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
      Public Shared Function WCE_PlaySound( _
         <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.VBByRefStr)> ByRef szSound As String, _
         ByVal hMod As IntPtr, _
         ByVal flags As Integer) _
         As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("CoreDll.dll", EntryPoint:="PlaySound", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
      Public Shared Function WCE_PlaySoundBytes(ByVal szSound() As Byte, _
          ByVal hmod As IntPtr, _
          ByVal flags As Integer) _
          As Integer
    End Function

    ''' <summary>
    ''' The flags of the device's PlaySound, which Play no longer calls.
    ''' </summary>
    Private Enum Flags
        SND_SYNC = &H0
        SND_ASYNC = &H1
        SND_NODEFAULT = &H2
        SND_MEMORY = &H4
        SND_LOOP = &H8
        SND_NOSTOP = &H10   ' don't stop any currently playing sound
        SND_NOWAIT = &H2000 ' don't wait if the driver is busy
        SND_ALIAS = &H10000
        SND_ALIAS_ID = &H110000
        SND_FILENAME = &H20000
        SND_RESOURCE = &H40004
    End Enum

    Public Sub New(ByVal fileName As String)
        m_fileName = fileName
    End Sub

    Public Sub New(ByVal strmSound As IO.Stream)
        ' ReDim takes the upper bound, so the buffer is one byte longer than the stream. The
        ' stream must support Length.
        ReDim m_soundBytes(CInt(strmSound.Length))
        strmSound.Read(m_soundBytes, 0, CInt(strmSound.Length))
    End Sub

    Public Sub Play()
        ' SoundPlayer.Play returns at once while the sound plays, as SND_ASYNC did.
        If Not m_fileName Is Nothing Then
            Call New System.Media.SoundPlayer(m_fileName).Play()
        Else
            ' The buffer itself holds the sound data, not a name.
            Call New System.Media.SoundPlayer(New IO.MemoryStream(m_soundBytes)).Play()
        End If
    End Sub
End Class
