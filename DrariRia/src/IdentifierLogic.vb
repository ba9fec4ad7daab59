''' <summary>
''' How a multi-page document is split per recipient: a fixed page count, the whole document to one
''' address, or the page whose identifier text ends with, contains or starts with the match text.
''' </summary>
Public Class IdentifierLogic

    Public Enum IdentifierLogicEnum
        FixedCount
        WholeDocument
        EndsWith
        LikeText
        StartsWith
    End Enum

End Class
