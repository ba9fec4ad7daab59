' Pending part (issue: the internal PDF viewer (frmPreview)): what the code around it needs only to compile.
' Every body throws until that issue writes the real one and deletes this file.
Imports DrariRia

Public Class frmPreview
    Inherits Form

    Public Enum ButtonOptions
        ViewAndSave
    End Enum

    Public Property MergedFile As String
        Get
            Throw New NotImplementedException()
        End Get
        Set(value As String)
            Throw New NotImplementedException()
        End Set
    End Property

    Public ReadOnly Property AllPagesViewed As Boolean
        Get
            Throw New NotImplementedException()
        End Get
    End Property

    Public Overloads Function ShowDialog(Buttons As ButtonOptions, bMustViewAllPages As Boolean, bShowButtons As Boolean) As DialogResult
        Throw New NotImplementedException()
    End Function
End Class
