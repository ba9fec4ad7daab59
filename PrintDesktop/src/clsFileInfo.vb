''' <summary>
''' Holds one document file's identity, short name, page count, UTC timestamps and a selection flag,
''' and the path constructor fills every field from the file itself.
''' </summary>
Public Class clsFileInfo
    Public Property GUID As Guid
    Public Property ShortName As String = ""
    Public Property FullName As String = ""
    Public Property Pages As Integer = 0
    Public Property CreatedDate As Date
    Public Property ModifiedDate As Date
    Public Property Selected As Boolean = False

    ''' <summary>
    ''' Leaves GUID as Guid.Empty and the dates at their defaults, so the caller has to set the
    ''' fields.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(sFullName As String)
        Me.GUID = Guid.NewGuid
        Me.ShortName = DrariRia.Utils.SplitMailingName(System.IO.Path.GetFileNameWithoutExtension(sFullName), False)
        ' The page count comes from opening the document with ABCpdf, and any read error is raised
        ' out of the constructor.
        Using myDoc As New WebSupergoo.ABCpdf12.Doc()
            myDoc.Read(sFullName)
            Me.Pages = myDoc.PageCount
            myDoc.Dispose()
        End Using

        Me.CreatedDate = System.IO.File.GetCreationTimeUtc(sFullName)
        Me.ModifiedDate = System.IO.File.GetLastWriteTimeUtc(sFullName)
        Me.Selected = False
        Me.FullName = sFullName
    End Sub
End Class
