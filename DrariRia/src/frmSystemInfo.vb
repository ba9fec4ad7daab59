''' <summary>
''' Shows the print driver's system, permission and user settings checks in a resizable dialog, and
''' lets the user save a folder list or a failure report, run a trace route, or open the data folder
''' or API URL. RefreshValues must be called before the form is shown. It sizes the form from design
''' pixels scaled by oScale, then UpdateValues writes each check result into a label. The label
''' texts are the state shared by the rest of the form: ResetControlColours, HaveAnyFailed and
''' GetAccessFailureList each read them back and treat a label whose lower-cased text is "no" as a
''' failed check. ScaleControl keeps oScale in step with font scaling so that Scaled converts design
''' sizes into real pixels.
''' </summary>
Public Class frmSystemInfo

    ''' <summary>
    ''' The factor by which the form's font scaling has enlarged its contents. RefreshValues' fixed
    ''' sizes are design pixels and are scaled by it.
    ''' </summary>
    Private oScale As New SizeF(1, 1)

    Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
        ' ScaleControl can run more than once, so the factors are multiplied into the running
        ' total rather than replacing it. For example, calls with 1.25 and then 1.2 leave oScale
        ' at 1.5 in each direction.
        oScale = New SizeF(oScale.Width * factor.Width, oScale.Height * factor.Height)
        ' Mono scales no MaximumSize, so the container's design maximum would stop it growing with its
        ' contents, which then spill past its bottom edge. It is set before the contents are scaled.
        pnlMainContainer.MaximumSize = Scaled(585, 640)
        ' The base call scales the child controls. It runs after the new maximum is in place, so
        ' the container can grow to its scaled size.
        MyBase.ScaleControl(factor, specified)
    End Sub

    Private Function Scaled(iWidth As Integer, iHeight As Integer) As Size
        ' CInt rounds to the nearest integer, with ties going to the even number. With oScale at
        ' 1.25, 585 becomes 731.25 and then 731. With oScale at 1.5, 119 becomes 178.5 and then
        ' 178.
        Return New Size(CInt(iWidth * oScale.Width), CInt(iHeight * oScale.Height))
    End Function

    Public Overloads Function ShowDialog(ByRef CallingForm As Form) As System.Windows.Forms.DialogResult
        ' Handle ghosting

        CallingForm.SendToBack()

        ' The calling form is sent behind the others before this dialog opens modally. CallingForm
        ' must therefore not be Nothing.
        Return MyBase.ShowDialog()

    End Function
    Public Sub RefreshValues(Title As String, ShowUserDetails As Boolean)
        ' Size the form

        MinimumSize = Scaled(350, 300)
        ' MaximumSize is assigned before Size in every block of this method. A later call can then
        ' shrink the form from 686 to 560 without the old maximum getting in the way.
        MaximumSize = Scaled(608, 560)
        ' These are the compact sizes used without user details. The ShowUserDetails branch below
        ' overwrites them with values 126 design pixels taller: the form grows from 560 to 686 and
        ' the container from 514 to 640.
        Size = Scaled(608, 560)
        pnlMainContainer.Size = Scaled(585, 514)
        pnlUserDetails.Visible = False

        Me.Text = Title

        ' The labels must be filled here, before the colouring and failure checks further down
        ' read their texts. When ShowUserDetails is False, the user app file label is set to
        ' "N/A", so that check can never count as failed.
        UpdateValues(ShowUserDetails)

        If ShowUserDetails Then
            MinimumSize = Scaled(350, 300)
            MaximumSize = Scaled(608, 686)
            Size = Scaled(608, 686)
            pnlMainContainer.Size = Scaled(585, 640)
            pnlUserDetails.Visible = True
            pnlUserDetails.Size = Scaled(577, 119)

            ' Show corporate setting
            If EnableMailingFilters Then

                ' The shared filter list is refreshed here, but IsCorporate separately builds and
                ' refreshes its own MailingFilters to decide what is displayed.
                Globals.MailingFilters.Refresh()

                ' Show filter data
                lblCorporateUserTitle.Visible = True
                lblCorporateUser.Visible = True

                ' IsCorporate has no declared return type and so returns Object, which CBool
                ' converts back before DisplayNice.
                lblCorporateUser.Text = DisplayNice(CBool(IsCorporate()))

            Else
                lblCorporateUserTitle.Visible = False
                lblCorporateUser.Visible = False
            End If

            'Show users auto-submit flag
            If AllowUserToAutoSubmit = True Then
                lblAutoSubmitEnabled.Text = "Yes"
            Else
                lblAutoSubmitEnabled.Text = "No"
            End If

            'Show users must-view-proofs flag
            If NeedsToViewProofs = True Then
                lblNeedsToViewProofs.Text = "Yes"
            Else
                lblNeedsToViewProofs.Text = "No"
            End If

            lblSyratoEnabled.Text = DisplayNice(SyratoEnabled)

            ' The campaign row appears only when both flags are True. If either is False, its
            ' title and value are hidden.
            If SyratoCanAddCampaigns AndAlso EnableCanAddCampaigns Then
                lblCanAddCampaignsTitle.Visible = True
                lblCanAddCampaigns.Visible = True

                lblCanAddCampaigns.Text = "Yes"
            Else
                lblCanAddCampaignsTitle.Visible = False
                lblCanAddCampaigns.Visible = False
            End If

            ' The match is an upper-cased substring test, so any casing or surrounding text in
            ' CompanyName matches. Hiding the Syrato and campaign rows shrinks the panel from 119
            ' to 97. The container and form shrink by 20, from 640 to 620 and from 686 to 666.
            If My.MySettings.Default.CompanyName.Trim.ToUpper.Contains("DOCMAIL") OrElse My.MySettings.Default.CompanyName.Trim.ToUpper.Contains("MELBEVAN") OrElse My.MySettings.Default.CompanyName.Trim.ToUpper.Contains("LORVATOR") Then
                lblSyratoEnabled.Visible = False
                lblSyratoEnabledTitle.Visible = False
                lblCanAddCampaignsTitle.Visible = False
                lblCanAddCampaigns.Visible = False
                ' These sizes override the larger ones set above, so the order of the two blocks
                ' matters. If they were swapped, the reduced panel would be enlarged again.
                pnlMainContainer.Size = Scaled(585, 620)
                pnlUserDetails.Size = Scaled(577, 97)
                MinimumSize = Scaled(350, 300)
                MaximumSize = Scaled(608, 666)
                Size = Scaled(608, 666)
            Else
                lblSyratoEnabled.Visible = True
                lblSyratoEnabledTitle.Visible = True
            End If
        End If
        ' This shows the version of the assembly running this code, not of any other component.
        lblPrintDriverVersion.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        ' Apply the stored back colours

        pnlAPI.HeaderColor = My.Settings.DefaultPanelHeaderColour
        pnlOS.HeaderColor = My.Settings.DefaultPanelHeaderColour
        pnlUserDetails.HeaderColor = My.Settings.DefaultPanelHeaderColour
        pnlRequirementValidation.HeaderColor = My.Settings.DefaultPanelHeaderColour

        ' Apply user defined back colours

        btnOK.BackColor = My.Settings.LoginButtonColour
        btnOK.BorderColor = My.Settings.LoginButtonColour
        btnOK.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnOK.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        btnOK.ForeColor = My.Settings.LoginButtonForeColour

        btnSaveList.BackColor = My.Settings.LoginButtonColour
        btnSaveList.BorderColor = My.Settings.LoginButtonColour
        btnSaveList.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnSaveList.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        btnSaveList.ForeColor = My.Settings.LoginButtonForeColour

        btnSaveReport.BackColor = My.Settings.LoginButtonColour
        btnSaveReport.BorderColor = My.Settings.LoginButtonColour
        btnSaveReport.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnSaveReport.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        btnSaveReport.ForeColor = My.Settings.LoginButtonForeColour

        btnTraceRoute.BackColor = My.Settings.LoginButtonColour
        btnTraceRoute.BorderColor = My.Settings.LoginButtonColour
        btnTraceRoute.HighlightBackcolor = My.Settings.LoginButtonHoverColour
        btnTraceRoute.HighlightBorderColor = My.Settings.LoginButtonHoverColour
        btnTraceRoute.ForeColor = My.Settings.LoginButtonForeColour

        ' The path always ends in a backslash and is lower-cased as a whole.
        ' lnkDataPath_LinkClicked passes this same text to Process.Start.
        lnkDataPath.Text = $"{Support.GetSpecialFolderAsString(My.Settings.SpecialFolderName)}\{My.Settings.RootFolderName}\".ToLower

        ' ResetControlColours only ever sets labels to red and never sets them back. If
        ' RefreshValues is called again on the same form, a label that failed earlier stays red.
        ResetControlColours()
        ' Registry write access is not one of the checks in HaveAnyFailed. A failure there on its
        ' own turns its label red but neither shows this button nor raises the warning below.
        btnSaveReport.Visible = HaveAnyFailed()

        If HaveAnyFailed() Then
            ShowPrompt("OK", "", $"Please note that some permission tests have failed. The print driver will not function correctly without the required permissions. {vbCrLf}{vbCrLf}Please contact your IT department to apply the missing permissions.", "Permission failures", IconType.Warning, False)
        End If

        Call ApplyFont(Me, 0, True)

        btnOK.Focus()

    End Sub

    Private Function IsCorporate()
        Dim lTempResult As New MailingFilters(ApiMainCache)
        lTempResult.Refresh()
        Return lTempResult.Count > 0
    End Function
    Private Sub UpdateValues(showUserDetails As Boolean)
        ' Refresh the system information

        lblUsername.Text = CurrentUsername
        lblAPIAvailable.Text = DisplayNice(IsAPIAvailable)
        lblInternetAvailable.Text = DisplayNice(IsGoogleAvailable)
        lblAPISchemaAvailable.Text = DisplayNice(IsSchemaAvailable)
        lblUserIsAdmin.Text = DisplayNice(UserIsAdmin)
        ' The interpolation turns whatever OS_Name returns into a string; the next line shows it
        ' as "platform / vversion".
        lblOSName.Text = $"{OS_Name()}"
        lblOSVersion.Text = $"{OS_Platform()} / v{OS_Version()}"
        lblTandCenabled.Text = DisplayNice(EnableTermsAgreementValidation)

        ' For LorvaTor the link shows "N/A" but its LinkData is empty, so the "N/A" guard in
        ' lnkApiUrl_LinkClicked does not match it.
        If Globals.IsLorvaTor Then
            lnkApiUrl.Text = "N/A"
            lnkApiUrl.Links(0).LinkData = ""
        Else
            lnkApiUrl.Text = My.MySettings.Default.ApiURL
            lnkApiUrl.Links(0).LinkData = My.MySettings.Default.ApiURL
        End If

        ' Try to clean up the proxy address

        Dim lProxy As String = DefaultProxy()
        Dim lPort As String = DefaultProxyPort()

        ' There are three outcomes. An empty proxy shows "Unknown". A proxy containing "google" in
        ' any case is treated as unidentified. Any other proxy is shown with its port, so
        ' "proxy.local" and "8080" become "proxy.local:8080", and an empty port adds nothing.
        If lProxy = "" Then
            lProxy = "Unknown"
            lPort = ""
        Else

            If lProxy.ToLower.Contains("google") Then
                lProxy = "Unable to identify proxy settings"
                lPort = ""
            Else
                If lPort <> "" Then
                    lPort = ":" & lPort
                End If
            End If

        End If

        lblProxy.Text = lProxy & lPort

        ' Show if the registry section exists

        lblRegistryPdSectionExists.Text = DisplayNice(Registry_WhiteLabelFolderExists)
        lblRegistryReadAccess.Text = DisplayNice(Registry_HasReadAccess)
        lblRegistryWriteAccess.Text = DisplayNice(Registry_HasWriteAccess)
        lblTempFolderReadWrite.Text = DisplayNice(TempFolderHasReadWriteAccess)
        lblCanMoveFileFromTempToWatch.Text = DisplayNice(CanMoveFileFromTempToWatch)
        lblCanWriteToWatchFolder.Text = DisplayNice(CanWriteToWatchFolder)
        ' The printer is looked up by RegistryKeyCompanyName.
        lblVirtualPrinterExists.Text = DisplayNice(PrinterExists(RegistryKeyCompanyName))
        If showUserDetails Then
            lblUserAppFileExists.Text = DisplayNice(SysInfo.UserAppFileExists)
        Else
            lblUserAppFileExists.Text = "N/A"
        End If

    End Sub
    Private Sub btnOK_KeyDown(sender As Object, e As KeyEventArgs)
        ' Space allows focus to skip under some circumstances
        If e.KeyCode = Keys.Enter Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub frmSystemInfo_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Ensure that the form is brought to the front


        BringWindowToFront(Me)
        btnOK.Focus()

    End Sub

    Private Sub btnTraceRoute_Click(sender As Object, e As EventArgs) Handles btnTraceRoute.Click
        RunTraceRoute()
    End Sub
    Private Sub btnTraceRoute_KeyDown(sender As Object, e As KeyEventArgs) Handles btnTraceRoute.KeyDown
        If e.KeyCode = Keys.Enter Then
            RunTraceRoute()
        End If
    End Sub
    Private Sub RunTraceRoute()
        ' Using disposes the trace route form once its modal dialog closes.
        Using lForm As New frmTraceRoute
            lForm.DefaultURL = String.Empty
            lForm.ShowDialog()
        End Using
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnSaveList_Click(sender As Object, e As EventArgs) Handles btnSaveList.Click
        ' Clicking and pressing Enter both reach the same method, so the two paths behave the
        ' same.
        SaveFolderListToFile()
    End Sub
    Private Sub btnSaveList_KeyDown(sender As Object, e As KeyEventArgs) Handles btnSaveList.KeyDown
        If e.KeyCode = Keys.Enter Then
            SaveFolderListToFile()
        End If
    End Sub
    Private Sub SaveFolderListToFile()
        Dim dlgSave As New SaveFileDialog
        Dim lTextToOutput As String

        With dlgSave
            .Filter = "*.txt|*.txt"
            .FileName = "Print Driver access requirements"

            .CheckFileExists = False
            .CheckPathExists = True
            .OverwritePrompt = True

        End With

        ' Show the save file dialog

        If dlgSave.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
            ' A cancelled dialog leaves before any text is built or any file is touched.
            Exit Sub
        End If

        lTextToOutput = GetRequiredFolderList()

        Try
            ' Passing False means an existing file is overwritten rather than appended to. The
            ' text is written in the system's default ANSI encoding.
            Using lWriter As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(dlgSave.FileName, False, System.Text.Encoding.Default)

                lWriter.Write(lTextToOutput)
            End Using

        Catch ex As Exception
            ' Any failure to open or write the file ends here, and the user sees the exception
            ' message.
            ShowPrompt("OK", "", $"Unable to save the access requirements list.Reported error:{vbCrLf}{vbCrLf}{ex.Message}", "Unable to save access requirements list", IconType.Warning, False)
        End Try

    End Sub
    Private Sub btnSaveReport_Click(sender As Object, e As EventArgs) Handles btnSaveReport.Click
        SaveReport()
    End Sub
    Private Sub btnSaveReport_KeyDown(sender As Object, e As KeyEventArgs) Handles btnSaveReport.KeyDown
        If e.KeyCode = Keys.Enter Then
            SaveReport()
        End If
    End Sub
    Private Sub SaveReport()
        Dim dlgSave As New SaveFileDialog
        Dim lTextToOutput As String

        With dlgSave
            .Filter = "*.txt|*.txt"
            .FileName = "Print Driver access failure report"

            .CheckFileExists = False
            .CheckPathExists = True
            .OverwritePrompt = True

        End With

        ' Show the save file dialog

        If dlgSave.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        ' The report is built from the label texts, so it reflects the checks as shown in the
        ' form, not a fresh run of them.
        lTextToOutput = GetAccessFailureList()

        Try
            Using lWriter As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(dlgSave.FileName, False, System.Text.Encoding.Default)

                lWriter.Write(lTextToOutput)
            End Using

        Catch ex As Exception
            ShowPrompt("OK", "", $"Unable to save the access failure report.Reported error:{vbCrLf}{vbCrLf}{ex.Message}", "Unable to save access failure list", IconType.Warning, False)
        End Try

    End Sub
    Private Function GetAccessFailureList() As String
        ' From the information on display, comple a single string containing the access failure list and return it
        Dim lTextToOutput As New Text.StringBuilder
        ' Only failed checks increase the count, so the numbering has no gaps. For example, if
        ' only API access and registry read fail, they appear as items 1 and 2.
        Dim lItemCount As Integer = 0

        lTextToOutput.Append("Print Driver - Missing permissions")
        lTextToOutput.AppendLine()
        lTextToOutput.Append("----------------------------------------------------------------------------------------")
        lTextToOutput.AppendLine()
        lTextToOutput.AppendLine()
        ' The header always includes the API URL setting, even for LorvaTor, where the form itself
        ' shows "N/A".
        lTextToOutput.Append($"Print Driver API URL: {My.MySettings.Default.ApiURL}")
        lTextToOutput.AppendLine()
        lTextToOutput.AppendLine()
        lTextToOutput.AppendLine()

        If lblAPIAvailable.Text.ToLower = "no" Then
            lItemCount += 1
            lTextToOutput.Append($"   {lItemCount}. The print driver application Is unable to access the API.")
            lTextToOutput.AppendLine()
            lTextToOutput.Append($"API URL:{My.MySettings.Default.ApiURL}")
            lTextToOutput.AppendLine()
            lTextToOutput.AppendLine()
        End If
        If lblAPISchemaAvailable.Text.ToLower = "no" Then
            lItemCount += 1
            lTextToOutput.Append($"   {lItemCount}. The print driver application is unable to access the API Schema.")
            lTextToOutput.AppendLine()
            lTextToOutput.AppendLine()
        End If
        If lblInternetAvailable.Text.ToLower = "no" Then
            lItemCount += 1
            lTextToOutput.Append($"   {lItemCount}. The print driver has no access to the internet.")
            lTextToOutput.AppendLine()
            lTextToOutput.AppendLine()
        End If

        If lblRegistryPdSectionExists.Text.ToLower = "no" Then
            lItemCount += 1
            lTextToOutput.Append($"   {lItemCount}. The print driver section does not exist in the registry.")
            lTextToOutput.AppendLine()
            lTextToOutput.AppendLine()
        End If

        If lblRegistryReadAccess.Text.ToLower = "no" Then
            lItemCount += 1
            lTextToOutput.Append($"   {lItemCount}. The print driver does not have read access to the registry.")
            lTextToOutput.AppendLine()
            lTextToOutput.Append("            a. Read access is required for the print driver to function correctly.")
            lTextToOutput.AppendLine()
            lTextToOutput.AppendLine()
        End If
        ' Registry write failures are listed here even though HaveAnyFailed ignores them. They
        ' appear only if the report is saved while some other check has failed.
        If lblRegistryWriteAccess.Text.ToLower = "no" Then
            lItemCount += 1
            lTextToOutput.Append($"   {lItemCount}. The print driver does not have write access to the registry.")
            lTextToOutput.AppendLine()
            lTextToOutput.Append("            a. Write access to the registry is required to be able to change the default temp folder on the options panel.")
            lTextToOutput.AppendLine()
            lTextToOutput.AppendLine()
        End If

        If lblVirtualPrinterExists.Text.ToLower = "no" Then
            lItemCount += 1
            lTextToOutput.Append($"   {lItemCount}. The print driver virtual printer does not appear in the printers list.")
            lTextToOutput.AppendLine()
            lTextToOutput.AppendLine()
        End If

        If lblTempFolderReadWrite.Text.ToLower = "no" Then
            lItemCount += 1
            lTextToOutput.Append($"   {lItemCount}. The print driver is unable to write to the temp folder.")
            lTextToOutput.AppendLine()
            lTextToOutput.Append($"   Temp folder: {ActmaskTempFolder.ToLower}")
            lTextToOutput.AppendLine()
            lTextToOutput.AppendLine()
        End If

        If lblCanWriteToWatchFolder.Text.ToLower = "no" Then
            lItemCount += 1
            lTextToOutput.Append($"   {lItemCount}. The print driver is unable to write to the watch folder.")
            lTextToOutput.AppendLine()
            lTextToOutput.Append($"   Watch folder: {Globals.DirWatcher.WatchFolder.ToLower}")
            lTextToOutput.AppendLine()
            lTextToOutput.AppendLine()
        End If
        If lblCanMoveFileFromTempToWatch.Text.ToLower = "no" Then
            lItemCount += 1
            lTextToOutput.Append($"   {lItemCount}. The print driver is unable to move a file from the temp folder to the watch folder.")
            lTextToOutput.AppendLine()
            lTextToOutput.Append($"   Temp folder: {ActmaskTempFolder.ToLower}")
            lTextToOutput.AppendLine()
            lTextToOutput.Append($"   Watch folder: {Globals.DirWatcher.WatchFolder.ToLower}")
            lTextToOutput.AppendLine()
            lTextToOutput.AppendLine()
        End If

        ' This label reads "N/A" when user details were not shown, so this item is then never
        ' listed.
        If lblUserAppFileExists.Text.ToLower = "no" Then
            lItemCount += 1
            lTextToOutput.Append($"   {lItemCount}. The user data app file does not exist.")
            lTextToOutput.AppendLine()
            lTextToOutput.AppendLine()
        End If

        Return lTextToOutput.ToString

    End Function
    ''' <summary>
    ''' The first failed check found returns True, so the order of the tests does not change the
    ''' result. A label reading "N/A" or "Yes" never counts as failed.
    ''' </summary>
    Private Function HaveAnyFailed() As Boolean
        ' Return true if any required permission checks have failed
        If lblAPIAvailable.Text.ToLower = "no" Then
            Return True
        ElseIf lblAPISchemaAvailable.Text.ToLower = "no" Then
            Return True
        ElseIf lblInternetAvailable.Text.ToLower = "no" Then
            Return True
        ElseIf lblRegistryPdSectionExists.Text.ToLower = "no" Then
            Return True
        ElseIf lblRegistryReadAccess.Text.ToLower = "no" Then
            Return True
        ElseIf lblVirtualPrinterExists.Text.ToLower = "no" Then
            Return True
        ElseIf lblTempFolderReadWrite.Text.ToLower = "no" Then
            Return True
        ElseIf lblCanMoveFileFromTempToWatch.Text.ToLower = "no" Then
            Return True
        ElseIf lblCanWriteToWatchFolder.Text.ToLower = "no" Then
            Return True
        ElseIf lblUserAppFileExists.Text.ToLower = "no" Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The checks tested here are the same ones HaveAnyFailed tests, plus registry write access.
    ''' </summary>
    Private Sub ResetControlColours()
        ' Highlight any failed checks in red

        If lblAPIAvailable.Text.ToLower = "no" Then
            lblAPIAvailable.ForeColor = Color.Red
        End If

        If lblAPISchemaAvailable.Text.ToLower = "no" Then
            lblAPISchemaAvailable.ForeColor = Color.Red
        End If

        If lblInternetAvailable.Text.ToLower = "no" Then
            lblInternetAvailable.ForeColor = Color.Red
        End If

        If lblRegistryPdSectionExists.Text.ToLower = "no" Then
            lblRegistryPdSectionExists.ForeColor = Color.Red
        End If

        If lblRegistryReadAccess.Text.ToLower = "no" Then
            lblRegistryReadAccess.ForeColor = Color.Red
        End If

        If lblRegistryWriteAccess.Text.ToLower = "no" Then
            lblRegistryWriteAccess.ForeColor = Color.Red
        End If

        If lblVirtualPrinterExists.Text.ToLower = "no" Then
            lblVirtualPrinterExists.ForeColor = Color.Red
        End If

        If lblTempFolderReadWrite.Text.ToLower = "no" Then
            lblTempFolderReadWrite.ForeColor = Color.Red
        End If

        If lblCanMoveFileFromTempToWatch.Text.ToLower = "no" Then
            lblCanMoveFileFromTempToWatch.ForeColor = Color.Red
        End If

        If lblCanWriteToWatchFolder.Text.ToLower = "no" Then
            lblCanWriteToWatchFolder.ForeColor = Color.Red
        End If

        If lblUserAppFileExists.Text.ToLower = "no" Then
            lblUserAppFileExists.ForeColor = Color.Red
        End If

    End Sub

    Private Sub lnkDataPath_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDataPath.LinkClicked
        ' Open the focused folder

        Try
            ' Starting a folder path opens it in the shell. Any exception, such as for a folder
            ' that does not exist, is absorbed silently.
            System.Diagnostics.Process.Start(lnkDataPath.Text)

        Catch

        End Try

    End Sub
    Private Sub lnkApiUrl_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkApiUrl.LinkClicked
        ' Do nothing if Title says n/a

        Try
            ' The comparison is made on LinkData, not on the visible link text, and any exception
            ' from Process.Start is absorbed by the empty Catch.
            If lnkApiUrl.Links(0).LinkData.ToString.ToUpper = "N/A" Then
                Exit Sub
            End If

            ' open the focused URL

            System.Diagnostics.Process.Start(lnkApiUrl.Links(0).LinkData.ToString)

        Catch

        End Try

    End Sub

End Class
