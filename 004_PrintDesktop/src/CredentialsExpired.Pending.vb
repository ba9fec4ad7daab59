' Pending part (issue: the single sign-on expiry notice (frmCredentialsExired)): what the code around it needs only to compile.
' Every body throws until that issue writes the real one and deletes this file.
Imports DrariRia

Public Class frmCredentialsExired
    Inherits Form
End Class
