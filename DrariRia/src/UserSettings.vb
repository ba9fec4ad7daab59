' Keeps one user's application settings in memory with built-in defaults, and persists them to an
' XML file whose name is built from the company name, the application name and the Windows user
' name under a given directory. Load fills every property through typed getters that call
' ReadValueFromXML per key and keep the current value when a key is missing or unreadable. Save
' deletes the file and rewrites every property, while WriteValueToXML changes one existing node in
' place. The instance's mutex serialises Load, Save and WriteValueToXML on this object. Separate
' helpers move or clamp window rectangles back onto a visible screen.
Imports System.Xml
Imports System.Threading

Public Class UserSettings
  ''' <summary>
  ''' Name of the root element; Save writes it and every XPath in the reads and writes starts with
  ''' it, so changing it orphans older files.
  ''' </summary>
  Private sectionIdentifier As String = "settings"
  ''' <summary>
  ''' Directory that holds the config file; when blank, Load keeps the defaults and UserConfigFile
  ''' would be a bare file name resolved against the working directory.
  ''' </summary>
  Private configPath As String = ""
  ''' <summary>
  ''' Unnamed mutex owned by this instance only, so it orders calls made through this object but not
  ''' through other instances or processes.
  ''' </summary>
  Private fileMutex As New Mutex
  Private Const width = "width"
  Private Const height = "height"
  Private Const x = "x"
  Private Const y = "y"

  Public ReadOnly Property UserConfigFile() As String
    Get
      ' Spaces are stripped from the two settings names but not from the user name. For example
      ' CompanyName "North Star", ApplicationName "Mail Tool" and user "u1" give
      ' "NorthStar_MailTool_u1.config" inside configPath.
      Return IO.Path.Combine(configPath, String.Format("{0}_{1}_{2}.config", RemoveSpaces(My.Settings.CompanyName), RemoveSpaces(My.Settings.ApplicationName), System.Environment.UserName))
    End Get
  End Property

  Private Function RemoveSpaces(path As String) As String
    ' Only the plain space character is removed; tabs and other whitespace stay, and a Nothing
    ' argument throws.
    Return path.Replace(" ", String.Empty)
  End Function

  '---- Usersettings Fields ----
  Public Property AddressPopupTimesShown() As Integer = 0
  ''' <summary>
  ''' Each initializer is the default that Load keeps when the file lacks that key or holds an
  ''' unreadable value, because every getter receives the current value as its fallback.
  ''' </summary>
  Public Property AddressPopupTimesToShow() As Integer = 5
  Public Property PageIDPopupTimesShown() As Integer = 0
  Public Property PageIDPopupTimesToShow() As Integer = 5
  Public Property OCR_Enabled() As Boolean = False
  Public Property AutoSubmitMailings() As Boolean = False
  Public Property OCR_Acknowledged() As Boolean = False
  ''' <summary>
  ''' Sizes and points are saved as an element with x and y children, and for a Size the width goes
  ''' in x and the height in y.
  ''' </summary>
  Public Property DashboardSize As New Size(1024, 768)
  Public Property DashboardLocation As New Point(100, 100)
  Public Property NewProfilerSize As New Size(1024, 772)
  Public Property NewProfilerLocation As New Point(110, 110)
  Public Property MailingFilter As String = "All"
  Public Property HasCreatedProfiles As Boolean = False
  Public Property AddressDrawingRedirect As Boolean = True
  Public Property ForceConfirmationTick As Boolean = True
  Public Property ExtractionAdvancedOptions As Boolean = False
  Public Property PageIDAdvancedOptions As Boolean = False
  Public Property DefaultPOReference As String = ""
  Public Property PreviewScale As Integer = 40
  Public Property PreviewWindowSize As New Size(700, 700)
  Public Property PreviewWindowLocation As New Point(100, 100)
  Public Property PreviewWindowMaximized As Boolean = False
  Public Property PreviewWindowMinimized As Boolean = False
  Public Property EnableMergeMode As Boolean = False
  Public Property MergeFileDoNotPrintOnBackOfPreviousDocument As Boolean = False
  Public Property MergeWindowSize As New Size(592, 534)
  Public Property MergeWindowLocation As New Point(100, 100)
  Public Property OptionsAdvancedOptions As Boolean = False
  Public Property OcrDefaultStartupMode As String = "Extraction via graphic"
  Public Property Display_DPI As Integer = 72
  Public Property Display_Method As String = "ABCPDF"
  Public Property CurrentPDFPath As String = ""
  Public Property Automation As Boolean = False
  Public Property DisplayTooltipMessages As Boolean = True
  Public Property MaximumMailingItems As Integer = 50
  Public Property DefaultProfile As String = "(blank mailing)"
  Public Property AutoCloseNotifications As Boolean = False
  Public Property AutoCloseNotificationTime As Integer = 5
  Public Property RequiresAllProofsToBeViewed As Boolean = True
  Public Property UseInternalViewer As Boolean = True

  ''' <summary>
  ''' Only the directory is stored here; nothing is read until Load is called.
  ''' </summary>
  Public Sub New(configPath As String)
    Me.configPath = configPath
  End Sub

  '---- Used to populate model for settings form ----
  Public Function ScreenAdjustedDashboardSize() As Size
    ' Returns a copy that fits the primary screen; the stored DashboardSize itself is not changed.
    Return GetAdjustedSize(DashboardSize)
  End Function
  Public Function ScreenAdjustedNewProfilerSize() As Size
    Return GetAdjustedSize(NewProfilerSize)
  End Function

  ''' <summary>
  ''' Returns True and moves the form when no screen shows enough of its left part. Only screens
  ''' whose working area overlaps the form count, and for those the visible width is measured from
  ''' the form's left edge to the screen's right edge.
  ''' </summary>
  Public Function VisibilityNeedsFixing(frm As Form, minVisibleLeft As Integer) As Boolean
    Dim formRect As Rectangle = frm.Bounds

    ' Check if the form is visible on any screen with at least minVisibleLeft pixels on the left side
    Dim isVisible As Boolean = False
    For Each currentScreen As Screen In Screen.AllScreens
      Dim screenBounds As Rectangle = currentScreen.WorkingArea
      ' A screen the form does not touch is skipped even though its right edge might be far from
      ' the form's left.
      If Not Rectangle.Intersect(formRect, screenBounds).IsEmpty Then
        ' Calculate the visible left portion of the form
        Dim visibleLeft As Integer = screenBounds.Right - formRect.Left
        ' Example: working area 0 to 1920, form Left 1850 and minVisibleLeft 100 give 70, which
        ' does not pass, so unless another screen qualifies the form is moved.
        If visibleLeft > minVisibleLeft Then
          isVisible = True
          Exit For
        End If
      End If
    Next

    ' If the form is not visible on the left side, move it to the main screen's start position
    If Not isVisible Then
      ' Manual start position is needed so the new Location is used when the form is shown, rather
      ' than a position Windows picks.
      frm.StartPosition = FormStartPosition.Manual
      Dim mainScreen As Rectangle = Screen.PrimaryScreen.WorkingArea
      ' Only the horizontal position is reset to 50 pixels from the primary screen's left; the
      ' current top is kept unless it lies above the working area's top.
      frm.Location = New Point(mainScreen.Left + 50, Math.Max(mainScreen.Top, frm.Top)) ' Ensure no negative top position
    End If
    Return Not (isVisible)
  End Function

  ''' <summary>
  ''' Rectangle is a structure passed by value, so the caller receives an adjusted copy and its own
  ''' rectangle is unchanged. Off-screen rectangles are first moved near the primary screen's
  ''' top-left, then clamped into the nearest screen's working area; the width and height are never
  ''' changed.
  ''' </summary>
  Public Function EnsureVisible(r As Rectangle) As Rectangle
    ' Check if the rectangle is at least partially visible on any screen
    Dim isVisible As Boolean = Screen.AllScreens.Any(Function(s) s.WorkingArea.IntersectsWith(r))

    If Not isVisible Then
      ' If no part of the rectangle is visible, reset its location to a visible area (e.g., top-left corner of the primary screen with a small offset)
      Dim primaryScreenBounds = Screen.PrimaryScreen.WorkingArea
      ' This guarantees that Screen.FromRectangle below returns a screen the rectangle actually
      ' overlaps.
      r.Location = New Point(primaryScreenBounds.Left + 50, primaryScreenBounds.Top + 50) ' 50 pixels offset from the top-left corner
    End If

    ' Find the nearest screen to the rectangle (which is now guaranteed to be on a screen)
    Dim nearestScreen = Screen.FromRectangle(r)

    ' Get nearest screen's bounds
    Dim screenBounds = nearestScreen.WorkingArea

    ' Adjust the rectangle's location to ensure it's within the bounds of the screen
    r.X = Math.Max(screenBounds.Left, Math.Min(r.X, screenBounds.Right - r.Width))
    ' The inner Min pulls the far edge inside and the outer Max wins for oversize rectangles.
    ' Example on a 0 to 1920 area: X 1800 and width 400 give 1520. Width 2000 gives Min of -80,
    ' then Max makes 0, so the left edge aligns and the right edge still overflows.
    r.Y = Math.Max(screenBounds.Top, Math.Min(r.Y, screenBounds.Bottom - r.Height))

    ' Return the adjusted rectangle
    Return r
  End Function

  ''' <summary>
  ''' Uses the primary screen's full bounds, not its working area, and halves each dimension on its
  ''' own only when it exceeds the screen. Example: 2560 wide on a 1920 screen becomes 1280, while a
  ''' height of 4000 on a 1080 screen becomes 2000, which is still larger than the screen.
  ''' </summary>
  Private Function GetAdjustedSize(formSize As Size) As Size
    Dim screenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
    Dim screenHeight As Integer = Screen.PrimaryScreen.Bounds.Height

    ' If the form size is larger than the screen, adjust it
    If formSize.Width > screenWidth Then formSize.Width = CInt(formSize.Width / 2)
    If formSize.Height > screenHeight Then formSize.Height = CInt(formSize.Height / 2)

    Return formSize
  End Function
  ''' <summary>
  ''' Re-parses the whole file on every call, without taking the mutex. It returns Nothing when the
  ''' file or the node is missing, and otherwise the text of the first matching node. An empty
  ''' subValueToRead selects /settings/key, and a non-empty one selects /settings/key/sub. Callers
  ''' pass "" rather than Nothing, because Trim on Nothing throws; a malformed file also throws, and
  ''' the typed getters catch that.
  ''' </summary>
  Public Function ReadValueFromXML(ByVal valueToRead As String, ByVal subValueToRead As String) As String
    If Not IO.File.Exists(UserConfigFile) Then
      Return Nothing
    End If
    Dim doc As XPath.XPathDocument = New XPath.XPathDocument(UserConfigFile)
    Dim navigator As XPath.XPathNavigator = doc.CreateNavigator()
    Dim loc As XPath.XPathNodeIterator
    If subValueToRead.Trim <> "" Then
      loc = navigator.Select(String.Format("/{0}/{1}/{2}", sectionIdentifier, valueToRead, subValueToRead))
    Else
      loc = navigator.Select(String.Format("/{0}/{1}", sectionIdentifier, valueToRead))
    End If
    ' The Return inside the loop makes this yield only the first match.
    While loc.MoveNext()
      Return loc.Current.Value
    End While
    Return Nothing
  End Function
  ''' <summary>
  ''' Changes the text of a node that already exists and saves the whole document, returning False
  ''' on any failure. A missing file or a missing node gives False, because the node is Nothing and
  ''' setting InnerText on it throws.
  ''' </summary>
  Public Function WriteValueToXML(ByVal key As String, subkey As String, ByVal value As String) As Boolean
    fileMutex.WaitOne()
    Try
      'load the file into XmlDocument
      Dim document As XmlDocument = New XmlDocument()
      ' The reader is closed at the end of the Using block, before Save reopens the same path for
      ' writing.
      Using reader As XmlTextReader = New XmlTextReader(UserConfigFile)
        ' With no resolver, no external DTD or entity is fetched while loading.
        reader.XmlResolver = Nothing
        document.Load(reader)
      End Using

      'navigate to the wanted setting node
      Dim root As XmlElement = document.DocumentElement
      Dim node As XmlNode
      If subkey.Trim <> "" Then
        ' The path is absolute, so it resolves from the document root whatever node it is called
        ' on.
        node = root.SelectSingleNode(String.Format("/{0}/{1}/{2}", sectionIdentifier, key, subkey))
      Else
        node = root.SelectSingleNode(String.Format("/{0}/{1}", sectionIdentifier, key))
      End If
      'update the value
      node.InnerText = value
      'save the file
      document.Save(UserConfigFile)
      Return True
    Catch
      Return False
    Finally
      fileMutex.ReleaseMutex()
    End Try
  End Function

  Public Sub Load()
    ' Hack to stop errors when the application is run in Visual Studios
    If configPath.Trim() = "" Then Exit Sub
    ' Held for the whole load so that Save and WriteValueToXML on this object cannot rewrite the
    ' file between the many separate reads.
    fileMutex.WaitOne()
    Try
      ' Each getter returns its second argument when the key is absent or invalid, so a file
      ' written by an older Save, with fewer keys, still loads and keeps the defaults for the
      ' rest.
      AddressPopupTimesShown = GetInteger("AddressPopupTimesShown", AddressPopupTimesShown)
      AddressPopupTimesToShow = GetInteger("AddressPopupTimesToShow", AddressPopupTimesToShow)
      PageIDPopupTimesShown = GetInteger("PageIDPopupTimesShown", PageIDPopupTimesShown)
      PageIDPopupTimesToShow = GetInteger("PageIDPopupTimesToShow", PageIDPopupTimesToShow)
      OCR_Enabled = GetBoolean("OCR_Enabled", OCR_Enabled)
      AutoSubmitMailings = GetBoolean("AutoSubmitMailings", AutoSubmitMailings)
      OCR_Acknowledged = GetBoolean("OCR_Acknowledged", OCR_Acknowledged)
      OcrDefaultStartupMode = GetString("OcrDefaultStartupMode", OcrDefaultStartupMode)
      DashboardSize = GetSize("DashboardSize", DashboardSize)
      DashboardLocation = GetLocation("DashboardLocation", DashboardLocation)
      NewProfilerSize = GetSize("NewProfilerSize", NewProfilerSize)
      NewProfilerLocation = GetLocation("NewProfilerLocation", NewProfilerLocation)
      MailingFilter = GetString("MailingFilter", MailingFilter)
      HasCreatedProfiles = GetBoolean("HasCreatedProfiles", HasCreatedProfiles)
      AddressDrawingRedirect = GetBoolean("AddressDrawingRedirect", AddressDrawingRedirect)
      ForceConfirmationTick = GetBoolean("ForceConfirmationTick", ForceConfirmationTick)
      ExtractionAdvancedOptions = GetBoolean("ExtractionAdvancedOptions", ExtractionAdvancedOptions)
      PageIDAdvancedOptions = GetBoolean("PageIDAdvancedOptions", PageIDAdvancedOptions)
      DefaultPOReference = GetString("DefaultPOReference", DefaultPOReference)
      PreviewScale = GetInteger("PreviewScale", PreviewScale)
      PreviewWindowSize = GetSize("PreviewWindowSize", PreviewWindowSize)
      PreviewWindowLocation = GetLocation("PreviewWindowLocation", PreviewWindowLocation)
      PreviewWindowMaximized = GetBoolean("PreviewWindowMaximized", PreviewWindowMaximized)
      PreviewWindowMinimized = GetBoolean("PreviewWindowMinimized", PreviewWindowMinimized)
      EnableMergeMode = GetBoolean("EnableMergeMode", EnableMergeMode)
      MergeFileDoNotPrintOnBackOfPreviousDocument = GetBoolean("MergeFileDoNotPrintOnBackOfPreviousDocument", MergeFileDoNotPrintOnBackOfPreviousDocument)
      MergeWindowSize = GetSize("MergeWindowSize", MergeWindowSize)
      MergeWindowLocation = GetLocation("MergeWindowLocation", MergeWindowLocation)
      OptionsAdvancedOptions = GetBoolean("OptionsAdvancedOptions", OptionsAdvancedOptions)
      Display_DPI = GetInteger("Display_DPI", Display_DPI)
      Display_Method = GetString("Display_Method", Display_Method)
      CurrentPDFPath = GetString("CurrentPDFPath", CurrentPDFPath)
      Automation = GetBoolean("Automation", Automation)
      DisplayTooltipMessages = GetBoolean("DisplayTooltipMessages", DisplayTooltipMessages)
      MaximumMailingItems = GetInteger("MaximumMailingItems", MaximumMailingItems)
      DefaultProfile = GetString("DefaultProfile", DefaultProfile)
      AutoCloseNotifications = GetBoolean("AutoCloseNotifications", AutoCloseNotifications)
      AutoCloseNotificationTime = GetInteger("AutoCloseNotificationTime", AutoCloseNotificationTime)
      RequiresAllProofsToBeViewed = GetBoolean("RequiresAllProofsToBeViewed", RequiresAllProofsToBeViewed)
      UseInternalViewer = GetBoolean("UseInternalViewer", UseInternalViewer)
    Catch ex As Exception
      ' The getters catch their own errors, so this prompt covers failures outside them.
      ' Properties already assigned keep their loaded values.
      ShowPrompt("OK", "", $"An error has occurred trying to load the user settings. Please make sure you check all previously stored settings, like default profile, when creating a mailing. Reported error: {ex.Message}", "Unable to load user settings", IconType.IconTypeError, False)
    Finally
      fileMutex.ReleaseMutex()
    End Try
  End Sub

  ''' <summary>
  ''' Rebuilds the file from scratch with every property, which is what lets later WriteValueToXML
  ''' calls find every node. Errors, including a failed delete rethrown with its message, are logged
  ''' and shown here rather than passed to the caller.
  ''' </summary>
  Public Sub Save()
    fileMutex.WaitOne()
    Try
      If IO.File.Exists(UserConfigFile) Then
        Try
          IO.File.Delete(UserConfigFile)
        Catch ex As Exception
          Throw New Exception($"Unable to delete existing user configuration file. {ex.Message}")
        End Try
      End If
      Dim settings As New Xml.XmlWriterSettings
      With settings
        .Indent = True
        .NewLineOnAttributes = True
      End With
      Using writer As XmlWriter = XmlWriter.Create(UserConfigFile, settings)
        writer.WriteStartDocument()
        writer.WriteStartElement(sectionIdentifier)
        ' WriteElementString takes strings, so numbers and booleans are converted implicitly;
        ' booleans become "True" or "False", which GetBooleanValue matches after lowercasing.
        writer.WriteElementString("AddressPopupTimesShown", AddressPopupTimesShown)
        writer.WriteElementString("AddressPopupTimesToShow", AddressPopupTimesToShow)
        writer.WriteElementString("PageIDPopupTimesShown", PageIDPopupTimesShown)
        writer.WriteElementString("PageIDPopupTimesToShow", PageIDPopupTimesToShow)
        writer.WriteElementString("OCR_Enabled", OCR_Enabled)
        writer.WriteElementString("AutoSubmitMailings", AutoSubmitMailings)
        writer.WriteElementString("OCR_Acknowledged", OCR_Acknowledged)
        writer.WriteElementString("OcrDefaultStartupMode", OcrDefaultStartupMode)
        ' The order of elements differs from Load's order, which does not matter because reads
        ' locate each element by name.
        WriteSizeTag(writer, "DashboardSize", DashboardSize.Width, DashboardSize.Height)
        WriteLocationTag(writer, "DashboardLocation", DashboardLocation.X, DashboardLocation.Y)
        writer.WriteElementString("MailingFilter", MailingFilter)
        writer.WriteElementString("HasCreatedProfiles", HasCreatedProfiles)
        writer.WriteElementString("AddressDrawingRedirect", AddressDrawingRedirect)
        writer.WriteElementString("ForceConfirmationTick", ForceConfirmationTick)
        writer.WriteElementString("ExtractionAdvancedOptions", ExtractionAdvancedOptions)
        writer.WriteElementString("PageIDAdvancedOptions", PageIDAdvancedOptions)
        writer.WriteElementString("DefaultPOReference", DefaultPOReference)
        writer.WriteElementString("PreviewScale", PreviewScale)
        WriteSizeTag(writer, "PreviewWindowSize", PreviewWindowSize.Width, PreviewWindowSize.Height)
        WriteLocationTag(writer, "PreviewWindowLocation", PreviewWindowLocation.X, PreviewWindowLocation.Y)
        writer.WriteElementString("PreviewWindowMaximized", PreviewWindowMaximized)
        writer.WriteElementString("PreviewWindowMinimized", PreviewWindowMinimized)
        writer.WriteElementString("EnableMergeMode", EnableMergeMode)
        writer.WriteElementString("MergeFileDoNotPrintOnBackOfPreviousDocument", MergeFileDoNotPrintOnBackOfPreviousDocument)
        WriteSizeTag(writer, "MergeWindowSize", MergeWindowSize.Width, MergeWindowSize.Height)
        WriteLocationTag(writer, "MergeWindowLocation", MergeWindowLocation.X, MergeWindowLocation.Y)
        WriteSizeTag(writer, "NewProfilerSize", NewProfilerSize.Width, NewProfilerSize.Height)
        WriteLocationTag(writer, "NewProfilerLocation", NewProfilerLocation.X, NewProfilerLocation.Y)
        writer.WriteElementString("OptionsAdvancedOptions", OptionsAdvancedOptions)
        writer.WriteElementString("Display_DPI", Display_DPI)
        writer.WriteElementString("Display_Method", Display_Method)
        writer.WriteElementString("CurrentPDFPath", CurrentPDFPath)
        writer.WriteElementString("Automation", Automation)
        writer.WriteElementString("DisplayTooltipMessages", DisplayTooltipMessages)
        writer.WriteElementString("MaximumMailingItems", MaximumMailingItems)
        writer.WriteElementString("DefaultProfile", DefaultProfile)
        writer.WriteElementString("AutoCloseNotifications", AutoCloseNotifications)
        writer.WriteElementString("AutoCloseNotificationTime", AutoCloseNotificationTime)
        writer.WriteElementString("RequiresAllProofsToBeViewed", RequiresAllProofsToBeViewed)
        writer.WriteElementString("UseInternalViewer", UseInternalViewer)
        writer.WriteEndElement()
        writer.WriteEndDocument()
      End Using
    Catch ex As Exception
      LogFile.WriteCsv("", "UserSettings.Save", $"Unable to update user configuration. Error: {ex.Message}")
      ShowPrompt("OK", "", $"Unable to update user configuration. Error: {ex.Message}", "Unable to update user configuration file", IconType.Warning, False)
    Finally
      fileMutex.ReleaseMutex()
    End Try
  End Sub

  ''' <summary>
  ''' Produces a Tag element with x and y children; the integer arguments arrive converted to
  ''' strings.
  ''' </summary>
  Private Sub WriteSizeTag(writer As XmlWriter, tagName As String, xValue As String, yValue As String)
    writer.WriteStartElement(tagName)
    writer.WriteElementString("x", xValue)
    writer.WriteElementString("y", yValue)
    writer.WriteEndElement()
  End Sub

  ''' <summary>
  ''' Writes the same x and y layout as WriteSizeTag, so GetSize and GetLocation read both kinds in
  ''' the same way.
  ''' </summary>
  Private Sub WriteLocationTag(writer As XmlWriter, tagName As String, xValue As String, yValue As String)
    writer.WriteStartElement(tagName)
    writer.WriteElementString("x", xValue)
    writer.WriteElementString("y", yValue)
    writer.WriteEndElement()
  End Sub

  ''' <summary>
  ''' Converts the text implicitly; non-numeric text throws InvalidCastException, which GetInteger
  ''' turns into the fallback.
  ''' </summary>
  Private Function GetIntegerValue(key As String) As Integer
    Return ReadValueFromXML(key, "")
  End Function

  ''' <summary>
  ''' Matching ignores case and surrounding whitespace, so "True", " yes " and "1" are true and any
  ''' other text is false. A missing key returns Nothing, and Trim then throws, so GetBoolean uses
  ''' its fallback instead of False.
  ''' </summary>
  Private Function GetBooleanValue(key As String) As Boolean
    Dim response As String = ReadValueFromXML(key, "")
    Select Case response.Trim.ToLower
      Case "true", "yes", "1" : Return True
    End Select
    Return False
  End Function

  ''' <summary>
  ''' Retrieves a Size from the XML config file for the given key. Returns the passed in currentValue on any exceptions.
  ''' </summary>
  ''' <param name="key"></param>
  ''' <param name="currentValue"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Private Function GetSize(key As String, currentValue As System.Drawing.Size) As System.Drawing.Size
    ' Both children must be present and non-empty; otherwise the current value is kept.
    Try
      Dim x As String = ReadValueFromXML(key, "x")
      Dim y As String = ReadValueFromXML(key, "y")
      If String.IsNullOrEmpty(x) OrElse String.IsNullOrEmpty(y) Then
        Return currentValue
      Else
        ' The strings are converted implicitly to integers; text such as "abc" throws and is
        ' caught below.
        Return New Size(x, y)
      End If
    Catch ex As Exception
      Return currentValue
    End Try
  End Function

  ''' <summary>
  ''' Retrieves a Point from the XML config file for the given key. Returns the passed in currentValue on any exceptions.
  ''' </summary>
  ''' <param name="key"></param>
  ''' <param name="currentValue"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Private Function GetLocation(key As String, currentValue As System.Drawing.Size) As System.Drawing.Point
    ' The fallback parameter is a Size, so a Point passed by Load is converted to a Size and back
    ' on return. X and Y travel through Width and Height with their values unchanged.
    Try
      Dim x As String = ReadValueFromXML(key, "x")
      Dim y As String = ReadValueFromXML(key, "y")
      If String.IsNullOrEmpty(x) OrElse String.IsNullOrEmpty(y) Then
        Return currentValue
      Else
        Return New Point(x, y)
      End If
    Catch ex As Exception
      Return currentValue
    End Try
  End Function

  ''' <summary>
  ''' Retrieves an Integer value. Returns the passed in currentValue on any exceptions.
  ''' </summary>
  ''' <param name="key"></param>
  ''' <param name="currentValue"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Private Function GetInteger(key As String, currentValue As Integer) As Integer
    Try
      ' The first read separates a missing key, which keeps the fallback, from a present one. The
      ' file is then read a second time to convert, so "7" gives 7 and "abc" gives the fallback.
      If ReadValueFromXML(key, "") Is Nothing Then Return currentValue
      Return GetIntegerValue(key)
    Catch ex As Exception
      Return currentValue
    End Try
  End Function

  ''' <summary>
  ''' Retrieves a Boolean value. Returns the passed in currentValue on any exceptions.
  ''' </summary>
  ''' <param name="key"></param>
  ''' <param name="currentValue"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Private Function GetBoolean(key As String, currentValue As Boolean) As Boolean
    Try
      ' An unrecognised word gives False, but a missing key keeps the current value through the
      ' caught exception.
      Return GetBooleanValue(key)
    Catch ex As Exception
      Return currentValue
    End Try
  End Function

  ''' <summary>
  ''' Retrieves a string value from the XML config file for the given key. Returns the passed in currentValue on any exceptions.
  ''' </summary>
  ''' <param name="key"></param>
  ''' <param name="currentValue"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Private Function GetString(key As String, currentValue As String) As String
    Try
      Dim value As String = ReadValueFromXML(key, "")
      ' Only a missing key keeps the fallback. An empty element such as DefaultPOReference with no
      ' text returns "", so a saved empty string survives a reload.
      If value Is Nothing Then Return currentValue
      Return value
    Catch ex As Exception
      Return currentValue
    End Try
  End Function

End Class
