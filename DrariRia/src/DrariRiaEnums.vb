Namespace DrariRiaEnums

    ''' <summary>
    ''' The values are the indexes of frmLogin's login method list ("Single Sign On", "Default").
    ''' </summary>
    Public Enum LoginMethod
        SSO = 0
        [Default] = 1
    End Enum

End Namespace
