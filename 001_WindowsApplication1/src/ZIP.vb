Module ZIP
    ''' <summary>
    ''' The text of a GZip-packed file (a chat packed as chat_&lt;name&gt;.dat.pac).
    ''' </summary>
    Function Upcode(ByVal path As String) As String
        Using f As New System.IO.FileStream(path, System.IO.FileMode.Open, System.IO.FileAccess.Read),
              z As New System.IO.Compression.GZipStream(f, System.IO.Compression.CompressionMode.Decompress),
              r As New System.IO.StreamReader(z, System.Text.Encoding.Default)
            Return r.ReadToEnd()
        End Using
    End Function
End Module
