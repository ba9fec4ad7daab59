Imports System.IO

''' <summary>
''' The help shown in the wizard's help panel. The help page (Help\PrintDriverHelp.htm, built into this
''' library) holds one &lt;div id="div&lt;field&gt;&lt;control&gt;"&gt; per entry, e.g. "divHelpMailingBar";
''' "[ProductName]" in a text becomes the product's name.
''' </summary>
Public Class HelpText

    Private Const HelpPageResource As String = "DrariRia.PrintDriverHelp.htm"
    Private Shared sPageContent As String = Nothing
    Private Shared ReadOnly oPageLock As New Object

    Public Shared ReadOnly Property DefaultHelpText As String = "<h2>Help</h2><p>Move to an item, or click it, to see its help here.</p>"

    Public Event PageContentLoaded()

    ''' <summary>
    ''' The help page, read on first use and kept; "" when it can't be read (every lookup then falls back).
    ''' </summary>
    Public Shared ReadOnly Property PageContent_PrintDriver As String
        Get
            SyncLock oPageLock
                If sPageContent Is Nothing Then
                    Try
                        Using oReader As New StreamReader(GetType(HelpText).Assembly.GetManifestResourceStream(HelpPageResource))
                            sPageContent = oReader.ReadToEnd
                        End Using
                    Catch ex As Exception
                        sPageContent = ""
                        LogFile.WriteCsv("", "HelpText.PageContent_PrintDriver", $"Unable to read the help page: {ex.Message}")
                    End Try
                End If
                Return sPageContent
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' Loads the help page if not yet loaded and raises PageContentLoaded.
    ''' </summary>
    Public Sub LoadPageContent()
        Dim sPage As String = PageContent_PrintDriver
        RaiseEvent PageContentLoaded()
    End Sub

    ''' <summary>
    ''' The text of entry div&lt;HelpFieldName&gt;&lt;ControlName&gt; in the page; without one, the built-in text
    ''' HelpItem.GetPrintDriverDefaultHelpText gives (DefaultHelpText for most names).
    ''' </summary>
    Public Function GetHelpText(ByVal PageContent As String, ByVal ControlName As String, ByVal ProductName As String, ByVal HelpFieldName As String) As String
        Dim sPage As String = If(PageContent, "")
        Dim sText As String
        Dim iStart As Integer = sPage.IndexOf("""div" & HelpFieldName & ControlName & """")
        If iStart = -1 Then
            sText = HelpItem.GetPrintDriverDefaultHelpText(ControlName)
        Else
            iStart = sPage.IndexOf(">", iStart)
            sText = Trim(sPage.Substring(iStart + 1, sPage.IndexOf("</div>", iStart) - iStart - 1))
        End If
        Return sText.Replace("[ProductName]", ProductName)
    End Function

    ''' <summary>
    ''' Gives the control (any DalbeRex control with HelpText and SlidePanel) its help text and the panel
    ''' that shows it when the control gets focus.
    ''' </summary>
    Public Sub SetControlHelp(ByVal oControl As Control, ByVal oSlidePanel As DalbeRex.SlidePanel, ByVal PageContent As String, ByVal HelpFieldName As String, ByVal ControlName As String)
        Dim oHelpControl As Object = oControl
        oHelpControl.HelpText = GetHelpText(PageContent, ControlName, My.Settings.ApplicationName, HelpFieldName)
        oHelpControl.SlidePanel = oSlidePanel
    End Sub

End Class
