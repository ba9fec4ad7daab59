''' <summary>
''' Looks up help markup for a named control in a page string supplied at construction. GetHelpText
''' finds the element whose identifier starts with "divHelp" plus the control name and returns its
''' trimmed inner text. When no such identifier exists, it falls back to the shared built-in
''' defaults, and unknown names end at HelpText.DefaultHelpText.
''' </summary>
Public Class HelpItem

    Private sPageContent As String = ""

    Public Property PageContent() As String
        Get
            Return sPageContent
        End Get
        Set(ByVal Value As String)
            sPageContent = Value
        End Set
    End Property

    Public Sub New(ByVal PageContent As String)
        Me.PageContent = PageContent
    End Sub
    Public Function GetHelpText(ByVal ControlName As String) As String

        ' The search is case-sensitive and takes the first match, so "Name" also matches an
        ' identifier "divHelpNameX".
        Dim iStartIdentifier As Integer = sPageContent.IndexOf("divHelp" & ControlName)
        If iStartIdentifier = -1 Then Return GetPrintDriverDefaultHelpText(ControlName)

        Dim iStart As Integer = sPageContent.IndexOf(">", iStartIdentifier)
        Dim iFinish As Integer = sPageContent.IndexOf("</div>", iStart)
        ' Content runs from just after the tag's closing ">" to the next "</div>", so `<div
        ' id="divHelpFoo"> Hi </div>` yields "Hi".
        Return Trim(sPageContent.Substring(iStart + 1, iFinish - iStart - 1))

    End Function

    Public Shared Function GetPrintDriverDefaultHelpText(ByVal ControlName As String) As String
        ' Unlike the page search, name matching here ignores case and surrounding spaces.
        Select Case ControlName.Trim.ToLower

            Case "extractaddressestextextractionmethod"
                Return "<h2>Extract addresses</h2>" &
                  "<p>Please select a text extraction method.</p>" &
                  "<p>Changing this option will force the application to apply a different method to extract the address from the document.</p>"

            Case "extractaddressesocrimagedpi"
                Return "<h2>Extract addresses</h2>" &
                  "<p>Please select the image extraction speed vs accuracy value.</p>" &
                  "<p>The selected value will determine the quality of image that is captured to send to the OCR text extraction engine. Please note that selecting a low value will affect extraction accuracy whilst selecting a high value will lower the extraction speed.</p>"

            Case Else
                Return HelpText.DefaultHelpText
        End Select
    End Function
End Class
