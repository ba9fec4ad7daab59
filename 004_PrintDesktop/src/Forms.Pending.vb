' Pending part: the forms FrmMain, frmNewProfiler and ProofPreviewControl name but that are not written yet
' (the wizard panels, the merge tool, the credentials-expired notice and the internal PDF viewer).
' They exist only so the program compiles; the issues that write them replace this file.

Public Class frmAddAddresses
    Inherits Form
End Class

Public Class frmAddDocument
    Inherits Form
End Class

Public Class frmAddresses
    Inherits Form
End Class

Public Class frmDeleteLibraryItem
    Inherits Form
End Class

Public Class frmDocuments
    Inherits Form
End Class

Public Class frmSyrato
    Inherits Form
End Class

Public Class frmEditAddresses
    Inherits Form
End Class

Public Class frmEditDocument
    Inherits Form
End Class

Public Class frmEnvelopePreference
    Inherits Form
End Class

Public Class frmExtractAddresses
    Inherits Form
End Class

Public Class frmMailingOptions
    Inherits Form
End Class

Public Class frmPageIDOptions
    Inherits Form
End Class

Public Class frmPrintAndPost
    Inherits Form
End Class

Public Class frmUploadDocument
    Inherits Form
End Class

Public Class frmSimpleMerge
    Inherits Form
End Class

Public Class frmCredentialsExired
    Inherits Form
End Class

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
