' Pending part (issue: merge mode (frmSimpleMerge)): what the code around it needs only to compile.
' Every body throws until that issue writes the real one and deletes this file.
Imports DrariRia

Public Class frmSimpleMerge
    Inherits Form
End Class
