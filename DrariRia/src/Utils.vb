Imports System.IO

Public Class Utils

    ''' <summary>
    ''' Markers PDPost puts between a printed document's name and its file id: "&lt;name&gt;.-mr-.&lt;id&gt;.&lt;mmssfff&gt;",
    ''' or ".-ms-." when it had to shorten the name.
    ''' </summary>
    Private Const FileSplitID As String = ".-mr-."
    Private Const FileSplitIDShortened As String = ".-ms-."

    ''' <summary>
    ''' The name with every character a file name can't hold removed, trimmed.
    ''' </summary>
    Public Shared Function GetValidMailingName(ByVal sName As String) As String
        Return New String(sName.Where(Function(c) Not Path.GetInvalidFileNameChars.Contains(c)).ToArray).Trim
    End Function

    ''' <summary>
    ''' False when the file name holds a character a file name can't hold, or the folder one a path can't.
    ''' </summary>
    Public Shared Function FilenameIsOK(ByVal sFullPath As String) As Boolean
        Try
            Dim sFilename As String = Path.GetFileName(sFullPath)
            Dim sPath As String = Path.GetDirectoryName(sFullPath)
            Return sFilename <> "" AndAlso Not sFilename.Intersect(Path.GetInvalidFileNameChars).Any AndAlso Not sPath.Intersect(Path.GetInvalidPathChars).Any
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes the characters a file name can't hold from the text box, keeping the caret in place.
    ''' Changing the text raises TextChanged again.
    ''' </summary>
    Public Shared Sub RemoveInvalidChars(ByVal oTextBox As TextBox)
        Dim sClean As String = New String(oTextBox.Text.Where(Function(c) Not Path.GetInvalidFileNameChars.Contains(c)).ToArray)
        If sClean = oTextBox.Text Then Exit Sub
        Dim iCaret As Integer = Math.Max(0, oTextBox.SelectionStart - (oTextBox.Text.Length - sClean.Length))
        oTextBox.Text = sClean
        oTextBox.SelectionStart = Math.Min(iCaret, sClean.Length)
    End Sub

    ''' <summary>
    ''' The document name from a name PDPost made (without extension): "Letter.-mr-.42.0507123" gives
    ''' "Letter". A shortened name (".-ms-.") gets "..." when bMarkShortened is True. A name with no marker
    ''' comes back as it is.
    ''' </summary>
    Public Shared Function SplitMailingName(ByVal sName As String, ByVal bMarkShortened As Boolean) As String
        Dim iPos As Integer = sName.LastIndexOf(FileSplitID)
        If iPos >= 0 Then Return sName.Substring(0, iPos)
        iPos = sName.LastIndexOf(FileSplitIDShortened)
        If iPos >= 0 Then Return sName.Substring(0, iPos) & If(bMarkShortened, "...", "")
        Return sName
    End Function

End Class
