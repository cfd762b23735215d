''' <summary>
''' Holds one DirectX Audio object, loaded from the wav folder under the current directory.
''' </summary>
Module Module2
    Public mp3 As Microsoft.DirectX.AudioVideoPlayback.Audio = Microsoft.DirectX.AudioVideoPlayback.Audio.FromFile(CurDir() & "\wav\Sound 2.mp3")
End Module
