' Stand-in for Microsoft.DirectX.AudioVideoPlayback.Audio (Managed DirectX, a sound device that is
' not available here). It keeps the calls the game makes and plays no sound.
Namespace Global.Microsoft.DirectX.AudioVideoPlayback
    Public Class Audio
        Public ReadOnly FileName As String
        Public Playing As Boolean

        Private Sub New(ByVal path As String)
            FileName = path
        End Sub

        ''' <summary>Like the original, refuses a file that does not exist.</summary>
        Public Shared Function FromFile(ByVal path As String) As Audio
            If Not System.IO.File.Exists(path) Then Throw New System.IO.FileNotFoundException("Audio file not found", path)
            Return New Audio(path)
        End Function

        Public Sub Play()
            Playing = True
        End Sub

        Public Sub [Stop]()
            Playing = False
        End Sub
    End Class
End Namespace
