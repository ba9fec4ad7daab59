Imports System.Reflection

''' <summary>
''' Styling of the forms for the running brand.
''' </summary>
Public Module Config

    ''' <summary>
    ''' The house accent colour the designers use for headers, borders, handles and buttons.
    ''' </summary>
    Private ReadOnly DesignerAccentColor As Color = Color.FromArgb(115, 189, 221)

    ''' <summary>
    ''' The status badge strip of the running brand, a new Bitmap on each call.
    ''' </summary>
    Public Function GetBadges() As Bitmap
        ' The first matching flag wins, so the check order decides the branding when more than one
        ' is set.
        If DrariRia.Globals.IsSelveTor Then
            Return My.Resources.RM_Badges_PD
        ElseIf DrariRia.Globals.IsCanonHybridMail Then
            Return My.Resources.CanonBadgesPD
        ElseIf DrariRia.Globals.IsHybridMail Then
            Return My.Resources.Sharp_Badges
        Else
            Return My.Resources.Badges
        End If
    End Function

    ''' <summary>
    ''' Replaces the designers' house accent colour with the corporate colour from the settings
    ''' (CorpPanelHeaderColor) on every Color property of oControl that holds it, and on its
    ''' children too when bRecursive is set. Runs on Load, after the designer values.
    ''' </summary>
    Public Sub ApplyStyle(oControl As Control, bRecursive As Boolean)
        If oControl Is Nothing Then Exit Sub

        Dim oCorpColor As Color = My.MySettings.Default.CorpPanelHeaderColor
        If oCorpColor.ToArgb <> DesignerAccentColor.ToArgb Then
            For Each oProperty As PropertyInfo In oControl.GetType.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                If oProperty.PropertyType Is GetType(Color) AndAlso oProperty.CanRead AndAlso oProperty.CanWrite AndAlso oProperty.GetIndexParameters.Length = 0 Then
                    Dim oValue As Color = CType(oProperty.GetValue(oControl, Nothing), Color)
                    If oValue.ToArgb = DesignerAccentColor.ToArgb AndAlso oValue.A = 255 Then
                        oProperty.SetValue(oControl, oCorpColor, Nothing)
                    End If
                End If
            Next
        End If

        If bRecursive Then
            For Each oChild As Control In oControl.Controls
                ApplyStyle(oChild, True)
            Next
        End If
    End Sub

End Module
