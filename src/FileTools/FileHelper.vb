Imports System.IO
Imports System.Text

Namespace FileTools
''' <summary>
''' File checks used by the folder watchers before a script file is searched for backdoor
''' signatures.
''' </summary>
Public NotInheritable Class FileHelper

    ''' <summary>
    ''' True while another writer still holds the file, so it cannot be opened alone.
    ''' </summary>
    Public Shared Function IsFileInUse(ByVal path As String) As Boolean
        Try
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.None)
            End Using
            Return False
        Catch ex As FileNotFoundException
            Return False
        Catch ex As DirectoryNotFoundException
            Return False
        Catch ex As IOException
            Return True
        End Try
    End Function

    ''' <summary>
    ''' The encoding told by the file's byte order mark, UTF-8 for text that reads as UTF-8
    ''' without one, or Nothing when neither tells.
    ''' </summary>
    Public Shared Function GetFileEncoding(ByVal path As String) As Encoding
        Dim b() As Byte = File.ReadAllBytes(path)
        If b.Length >= 3 AndAlso b(0) = &HEF AndAlso b(1) = &HBB AndAlso b(2) = &HBF Then Return Encoding.UTF8
        If b.Length >= 2 AndAlso b(0) = &HFF AndAlso b(1) = &HFE Then Return Encoding.Unicode
        If b.Length >= 2 AndAlso b(0) = &HFE AndAlso b(1) = &HFF Then Return Encoding.BigEndianUnicode
        Try
            Call New UTF8Encoding(False, True).GetString(b)
            Return Encoding.UTF8
        Catch ex As DecoderFallbackException
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The first of the "|"-separated signatures found in the text, ignoring case, or "" when
    ''' none is found. Empty entries are skipped.
    ''' </summary>
    Public Shared Function MatchSignature(ByVal text As String, ByVal signatures As String) As String
        For Each s As String In signatures.Split("|"c)
            If s <> "" AndAlso text.IndexOf(s, StringComparison.OrdinalIgnoreCase) >= 0 Then Return s
        Next
        Return ""
    End Function
End Class
End Namespace
