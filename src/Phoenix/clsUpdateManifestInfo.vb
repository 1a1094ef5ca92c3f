''' <summary>
''' Plain data holder with no behaviour; its three string fields start empty and its Boolean starts
''' False.
''' </summary>
Public Class clsUpdateManifestInfo

    Public strVersion As String = ""
    Public strFilename As String = ""
    Public blnMandatory As Boolean = False
    Public strReleaseNotes As String = ""

End Class
