''' <summary>
''' Holds at most three printed and three Syrato proofs for one mailing. A proof counts as viewed
''' when its HasBeenViewed text is not empty.
''' </summary>
Public Class ProofItems

    ''' <summary>
    ''' Values 1 to 3 are printed proofs and 4 to 6 are Syrato proofs. Undefined is 0.
    ''' </summary>
    Enum PreviewID
        Undefined = 0
        Printed1 = 1
        Printed2 = 2
        Printed3 = 3
        Syrato1 = 4
        Syrato2 = 5
        Syrato3 = 6
    End Enum

    ''' <summary>
    ''' Stays empty until a path is given. ImportFromFile reads this path, ExportToFile writes to
    ''' it, and DeleteAllProofData deletes the file it names.
    ''' </summary>
    Private sProofFilename As String = ""

    ''' <summary>
    ''' Proofs are keyed by ID, so GetByIndex walks them in ascending ID order. The same object is
    ''' also the monitor that Lock and Unlock use, which ties every locked section to this one list.
    ''' </summary>
    Private oProofs As New SortedList

    Sub New()
        sProofFilename = ""
    End Sub

    ''' <summary>
    ''' Setting the trimmed name goes through the ProofFilename property rather than the field. If
    ''' the file already exists, the saved proof list is loaded straight away.
    ''' </summary>
    Sub New(sProofFilename As String)
        ProofFilename = sProofFilename.Trim()
    End Sub

    ''' <summary>
    ''' Fixed at two despatch types times three proofs per type. Nothing in this class checks the
    ''' list against this total.
    ''' </summary>
    Public ReadOnly Property MaximumNumberOfProofs As Integer
        Get
            Return 6
        End Get
    End Property

    ''' <summary>
    ''' ImportFromFile uses this as its cap on rows per type. AddProofItem does not apply it, so
    ''' proofs converted from a web call are not capped here.
    ''' </summary>
    Public ReadOnly Property MaximumNumberOfProofsPerType As Integer
        Get
            Return 3
        End Get
    End Property

    ''' <summary>
    ''' The list is created with the object and no code here sets it to Nothing, so in practice this
    ''' reports the number of stored proofs.
    ''' </summary>
    Public ReadOnly Property Count As Integer
        Get
            If oProofs Is Nothing Then
                Return 0
            Else
                Return oProofs.Count
            End If
        End Get
    End Property

    ''' <summary>
    ''' If the new path names an existing file, assigning it reloads the list from disk and replaces
    ''' its current contents. If the file does not exist, only the name is stored, and ExportToFile
    ''' can create the file later.
    ''' </summary>
    Public Property ProofFilename As String
        Get
            Return sProofFilename
        End Get
        Set(value As String)
            sProofFilename = value
            If System.IO.File.Exists(sProofFilename) Then ImportFromFile()
        End Set
    End Property

    ''' <summary>
    ''' This is the live list, not a copy. Callers that change it directly skip the replace-by-ID
    ''' rule in AddProofItem and the Lock/Unlock pairing.
    ''' </summary>
    Public ReadOnly Property Proofs As SortedList
        Get
            Return oProofs
        End Get
    End Property

    ''' <summary>
    ''' Only the in-memory list is emptied, and no files are touched. The lock is not taken here, so
    ''' callers that need it, as ImportFromFile does, must already hold it.
    ''' </summary>
    Public Sub ClearAll()
        oProofs.Clear()
    End Sub

    Public Sub ConvertProofListItems(ByVal mailingGuid As String, ByVal data As String)
        LogFile.WriteCsv(mailingGuid, "ProofItems.ConvertProofListItems", "Converting proof list items from api returnformat to list of proof items")

        ' The existing list is discarded before any parsing. An empty or header-only response
        ' therefore leaves the mailing with no proofs.
        Proofs.Clear()

        If data = "" Then Return

        LogFile.WriteCsv(mailingGuid, "ProofItems.ConvertProofListItems", "Splitting list item string")

        ' Each line feed separates one record. Element 0 is the list title line shown in the
        ' format below, which is why the loop starts at 1.
        Dim proofListArray() As String = Split(data, New String() {vbLf})

        '#WebCallReturn FORMAT
        '<LISTTITLE>!@#ListTitle=TESTLIST^|,ListContent=
        '<PRINTVERSIONID>!@#PackNumber=0^|,ID=1,FileName=Print@<postcode>@1
        '<PRINTVERSIONPAGELOWRUN>!@#PackNumber=0^|,ID=1,PageCount=2
        '<PRINTVERSIONPAGE>!@#PackNumber=0^|,LowerLimit=0,PageCount=0

        If proofListArray.Length = 1 Then
            ' A single element means the response held only the title line, so there is nothing to
            ' convert.
            Return
        End If

        ' These running totals go to FromWebCall with every record. They begin at zero here so
        ' that each conversion counts from scratch.
        Dim numberOfPrintedProofs As Integer = 0
        Dim numberOfSyratoProofs As Integer = 0

        LogFile.WriteCsv(mailingGuid, "ProofItems.ConvertProofListItems", $"Split into {GetItemCountFromSplit(proofListArray)} items")

        For j As Integer = 1 To proofListArray.Length - 1
            ' Blank lines, such as the one after a trailing line feed, are skipped.
            If proofListArray(j) <> "" Then
                Dim newProofItem As New ProofItem
                newProofItem.FromWebCall(mailingGuid, proofListArray(j), numberOfPrintedProofs, numberOfSyratoProofs)
                LogFile.WriteCsv(mailingGuid, "ProofItems.ConvertProofListItems", $"Converted proof item {j} (hash: {newProofItem.GetHashCode()})")

                'ignore if no titlename or if titlename is UNKNOWN is ?!@#ListContent
                If newProofItem.SyratoTitle.Trim() <> "" AndAlso newProofItem.SyratoTitle.Trim().ToUpper() <> "UNKNOWN" Then
                    ' AddProofItem replaces any stored proof that has the same ID. A later record
                    ' with a repeated ID therefore wins over an earlier one.
                    AddProofItem(mailingGuid, newProofItem)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Used only for the log message. It counts lines that are not blank and do not start with
    ''' "pack", ignoring case, and element 0 is included. Example: the lines "&lt;LISTTITLE&gt;…",
    ''' "&lt;PRINTVERSIONID&gt;…" and "" give 2.
    ''' </summary>
    Private Function GetItemCountFromSplit(ByVal items() As String) As Integer
        Dim countReal As Integer = 0
        For Each item As String In items
            If item.Trim().ToLower() <> String.Empty AndAlso
               Not item.Trim().ToLower().StartsWith("pack") Then
                countReal += 1
            End If
        Next

        Return countReal
    End Function

    Public Sub AddProofItem(ByVal mailingGuid As String, ByVal proofItem As ProofItem)
        LogFile.WriteCsv(mailingGuid, "ProofItems.AddProofItem", $"Adding proof item to proof item list. ID: {proofItem.ID} Packnumber: {proofItem.PackNumber} (hash: {proofItem.GetHashCode()})")
        ' Proofs with an ID of zero or below are dropped without notice, so Undefined is never
        ' stored.
        If Not proofItem Is Nothing AndAlso proofItem.ID > 0 Then
            ' SortedList.Add throws on a duplicate key, so the old entry is removed first. This
            ' gives replace-on-repeat behaviour.
            If oProofs.ContainsKey(proofItem.ID) Then
                oProofs.Remove(proofItem.ID)
                LogFile.WriteCsv(mailingGuid, "ProofItems.AddProofItem", $"Proof item with ID {proofItem.ID} Packnumber: {proofItem.PackNumber} already exists in the list and has been removed (hash: {proofItem.GetHashCode()})")
            End If
            oProofs.Add(proofItem.ID, proofItem)
            LogFile.WriteCsv(mailingGuid, "ProofItems.AddProofItem", $"Added Proof item with ID {proofItem.ID} Packnumber: {proofItem.PackNumber} to the list (hash: {proofItem.GetHashCode()})")
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other lookups by ID, this returns Nothing for a missing proof instead of
    ''' throwing.
    ''' </summary>
    Public Function GetProofItem(ByVal ID As PreviewID) As ProofItem
        If oProofs.ContainsKey(ID) Then
            Return oProofs(ID)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' A missing ID is treated as a caller error and throws. Any non-empty text counts as viewed,
    ''' whatever its format.
    ''' </summary>
    Public Function HasBeenViewed(ByVal ID As PreviewID) As Boolean
        If Not oProofs.ContainsKey(ID) Then
            Throw New Exception(String.Format("Invalid ID '{0}' passed to sub 'HasBeenViewed' in class 'ProofItems'. ID does not exist in collection.", ID))
        End If
        Return CType(oProofs.Item(ID), ProofItem).HasBeenViewed <> ""

    End Function

    Public Function HasBeenViewedDateTime(ByVal ID As PreviewID) As Date
        If Not oProofs.ContainsKey(ID) Then
            Throw New Exception(String.Format("Invalid ID '{0}' passed to sub 'HasBeenViewed' in class 'ProofItems'. ID does not exist in collection.", ID))
        End If
        ' Parses the text that SetHasBeenViewed or SetAllAsViewed wrote with Date.ToString. Both
        ' use the current culture, so the text parses back only under that same culture. An empty
        ' value (never viewed) makes Date.Parse throw.
        Return Date.Parse(CType(oProofs.Item(ID), ProofItem).HasBeenViewed)

    End Function

    Public Sub SetHasBeenViewed(ByVal ID As PreviewID, ByVal Value As Date)
        If Not oProofs.ContainsKey(ID) Then
            Throw New Exception(String.Format("Invalid ID '{0}' passed to sub 'SetHasBeenViewed' in class 'ProofItems'. ID does not exist in collection.", ID))
        End If
        CType(oProofs.Item(ID), ProofItem).HasBeenViewed = Value.ToString()

    End Sub

    ''' <summary>
    ''' One timestamp is taken before the loop, so every proof marked in this call gets the same
    ''' time.
    ''' </summary>
    Public Sub SetAllAsViewed(Optional ByVal SetViewedOverride As Boolean = True)
        Dim l As Date = Now

        For i As Integer = 0 To oProofs.Count - 1
            ' Proofs that were already viewed keep their earlier time. Only unviewed ones are
            ' stamped.
            If CType(oProofs.GetByIndex(i), ProofItem).HasBeenViewed = "" Then
                CType(oProofs.GetByIndex(i), ProofItem).HasBeenViewed = l.ToString()
            End If
            ' The override time, by contrast, is written on every proof whether or not it had been
            ' viewed, and replaces any earlier override.
            If SetViewedOverride Then
                CType(oProofs.GetByIndex(i), ProofItem).ViewedOverride = l
            End If
        Next

    End Sub

    ''' <summary>
    ''' Every proof must have a non-empty, existing, non-zero-length file and a page count above
    ''' zero. Any one failing proof gives False. An empty list gives True.
    ''' </summary>
    Public Function AllValid() As Boolean
        Dim item As ProofItem = Nothing

        For i As Integer = 0 To oProofs.Count - 1
            item = CType(oProofs.GetByIndex(i), ProofItem)
            If item.SyratoTitle.Trim.ToUpper = "UNKNOWN" AndAlso Not item.PageCount > 0 Then Return False
            ' The checks are joined with AndAlso, so a blank name stops evaluation before
            ' File.Exists and FileIsEmpty are called.
            If Not (item.ProofFilename.Trim() <> "" AndAlso System.IO.File.Exists(item.ProofFilename) AndAlso Not FileIsEmpty(item.ProofFilename)) Then Return False
            If item.PageCount <= 0 Then Return False
        Next

        Return True

    End Function

    ''' <summary>
    ''' Any failure to read the file's details is reported as empty. This makes AllValid fail rather
    ''' than throw.
    ''' </summary>
    Private Function FileIsEmpty(ByVal sFilename As String) As Boolean
        Try
            Dim info As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(sFilename)

            Return info.Length = 0
        Catch
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Checks only the viewed text, not whether the file still exists. An empty list gives True.
    ''' </summary>
    Public Function HaveAllBeenViewed() As Boolean
        For i As Integer = 0 To oProofs.Count - 1
            Dim poTmp As ProofItem = CType(oProofs.GetByIndex(i), ProofItem)
            If poTmp.HasBeenViewed = "" Then
                Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' A type with no proofs counts as satisfied. Otherwise at least one proof of that type must be
    ''' viewed and still have its file on disk. Example: two printed proofs and no Syrato proofs,
    ''' with one printed proof viewed, gives True.
    ''' </summary>
    Public Function HasOneOfEachBeenViewed() As Boolean
        Dim bPrintedGotViewed As Boolean = False
        Dim bSyratoGotViewed As Boolean = False

        bPrintedGotViewed = (PrintedCount() = 0)

        If (PrintedCount() > 0) Then bPrintedGotViewed = PrintedViewedCount() > 0

        bSyratoGotViewed = (SyratoCount() = 0)

        If (SyratoCount() > 0) Then bSyratoGotViewed = SyratoViewedCount() > 0

        If Not bSyratoGotViewed Then Return False

        If Not bPrintedGotViewed Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Unlike SyratoViewedCount, this ignores whether the proof file still exists.
    ''' </summary>
    Public Function HaveAllSyratoBeenViewed() As Boolean
        For i As Integer = 0 To oProofs.Count - 1
            Dim poTmp As ProofItem = CType(oProofs.GetByIndex(i), ProofItem)
            If poTmp.DespatchType = ProofItem.eIndiciaType.Syrato AndAlso poTmp.HasBeenViewed = "" Then
                Return False
            End If
        Next

        Return True

    End Function

    Public Function HaveAllPrintedBeenViewed() As Boolean
        For i As Integer = 0 To oProofs.Count - 1
            Dim poTmp As ProofItem = CType(oProofs.GetByIndex(i), ProofItem)
            ' Printed means any despatch type other than Syrato.
            If poTmp.DespatchType <> ProofItem.eIndiciaType.Syrato AndAlso poTmp.HasBeenViewed = "" Then
                Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' A viewed proof whose file has since disappeared is not counted. This can make
    ''' HasOneOfEachBeenViewed and GetProofApprovalMessage treat the type as unviewed.
    ''' </summary>
    Public Function SyratoViewedCount() As Integer
        Dim iCount As Integer = 0
        For i As Integer = 0 To oProofs.Count - 1
            Dim poTmp As ProofItem = CType(oProofs.GetByIndex(i), ProofItem)
            If poTmp.DespatchType = ProofItem.eIndiciaType.Syrato AndAlso poTmp.HasBeenViewed <> "" AndAlso System.IO.File.Exists(poTmp.ProofFilename) Then
                iCount = iCount + 1
            End If
        Next

        Return iCount

    End Function

    ''' <summary>
    ''' Counts every non-Syrato despatch type as printed, with the same file-existence condition as
    ''' SyratoViewedCount.
    ''' </summary>
    Public Function PrintedViewedCount() As Integer
        Dim iCount As Integer = 0
        For i As Integer = 0 To oProofs.Count - 1
            Dim poTmp As ProofItem = CType(oProofs.GetByIndex(i), ProofItem)
            If poTmp.DespatchType <> ProofItem.eIndiciaType.Syrato AndAlso poTmp.HasBeenViewed <> "" AndAlso System.IO.File.Exists(poTmp.ProofFilename) Then
                iCount = iCount + 1
            End If
        Next

        Return iCount

    End Function

    Public Function SyratoCount() As Integer
        Dim iCount As Integer = 0
        For i As Integer = 0 To oProofs.Count - 1
            Dim poTmp As ProofItem = CType(oProofs.GetByIndex(i), ProofItem)
            If poTmp.DespatchType = ProofItem.eIndiciaType.Syrato Then
                iCount = iCount + 1
            End If
        Next

        Return iCount

    End Function

    ''' <summary>
    ''' Includes every non-Syrato proof. Proofs added through AddProofItem are not filtered by type,
    ''' so any non-Syrato type stored that way is counted here.
    ''' </summary>
    Public Function PrintedCount() As Integer
        Dim iCount As Integer = 0
        For i As Integer = 0 To oProofs.Count - 1
            Dim poTmp As ProofItem = CType(oProofs.GetByIndex(i), ProofItem)
            If poTmp.DespatchType <> ProofItem.eIndiciaType.Syrato Then
                iCount = iCount + 1
            End If
        Next

        Return iCount

    End Function

    ''' <summary>
    ''' The one ID check here that neither throws nor returns the item.
    ''' </summary>
    Public Function PreviewExists(ByVal ID As PreviewID) As Boolean
        Return oProofs.ContainsKey(ID)
    End Function

    Public Function GetPDFProofFilename(ByVal ID As PreviewID) As String
        If Not oProofs.ContainsKey(ID) Then
            Throw New Exception(String.Format("Invalid ID '{0}' passed to sub 'GetPDFProofFilename' in class 'ProofItems'. ID does not exist in collection.", ID))
        End If
        Return CType(oProofs.Item(ID), ProofItem).ProofFilename

    End Function

    Public Function GetAddressArray(ByVal ID As PreviewID) As ArrayList
        If Not oProofs.ContainsKey(ID) Then
            Throw New Exception(String.Format("Invalid ID '{0}' passed to sub 'GetAddressArray' in class 'ProofItems'. ID does not exist in collection.", ID))
        End If
        Return CType(oProofs.Item(ID), ProofItem).GetAddressAsArrayList()

    End Function

    ''' <summary>
    ''' The branches are ordered so that the combined message comes first; otherwise a case with
    ''' both types unviewed would show only the Syrato message. Example: one Syrato proof unviewed
    ''' and no printed proofs returns the Syrato message with bCanApprove False.
    ''' </summary>
    Public Function GetProofApprovalMessage(ByRef bCanApprove As Boolean, ByVal bIsSubmission As Boolean) As String
        bCanApprove = False
        If SyratoCount() > 0 AndAlso SyratoViewedCount() = 0 AndAlso PrintedCount() > 0 AndAlso PrintedViewedCount() = 0 Then
            Return "Please check a printed proof and Syrato proof before continuing."

        ElseIf SyratoCount() > 0 AndAlso SyratoViewedCount() = 0 Then
            Return "Please check a Syrato proof before continuing."

        ElseIf PrintedCount() > 0 AndAlso PrintedViewedCount() = 0 Then
            Return "Please check a printed proof before continuing."
        End If

        ' From here on, at least one proof of each present type has been viewed. The returned text
        ' is a confirmation prompt, not a block.
        bCanApprove = True

        If bIsSubmission Then
            Return "Are you sure you want to submit the mailing as not all of the proofs have been viewed?"
        End If

        Return "Are you sure you want to approve all proofs as not all of the proofs have been viewed?"

    End Function

    ''' <summary>
    ''' Monitor locks are re-entrant on the same thread, so a locked method may call another locked
    ''' method. Each Lock must be matched by an Unlock on the same thread, because Monitor.Exit
    ''' throws when the thread does not own the lock.
    ''' </summary>
    Public Sub Lock(ByVal sCallingSubroutine As String)
        If My.Settings.LogMonitorCalls Then LogFile.WriteCsv("", "ProofItems.Lock", $"About to lock Proofitems from subroutine {sCallingSubroutine} on thread {Threading.Thread.CurrentThread.Name}")
        Threading.Monitor.Enter(oProofs)
        If My.Settings.LogMonitorCalls Then LogFile.WriteCsv("", "ProofItems.Lock", $"Locked Proofitems from subroutine {sCallingSubroutine} on thread {Threading.Thread.CurrentThread.Name}")
    End Sub

    Public Sub Unlock(ByVal sCallingSubroutine As String)
        If My.Settings.LogMonitorCalls Then LogFile.WriteCsv("", "ProofItems.Unlock", $"About to unlock Proofitems from subroutine {sCallingSubroutine} on thread {Threading.Thread.CurrentThread.Name}")
        Threading.Monitor.Exit(oProofs)
        If My.Settings.LogMonitorCalls Then LogFile.WriteCsv("", "ProofItems.Unlock", $"Unlocked Proofitems from subroutine {sCallingSubroutine} on thread {Threading.Thread.CurrentThread.Name}")

    End Sub

    ''' <summary>
    ''' Deletes each proof's file and then the list file, holding the lock for the whole run so no
    ''' other locked section sees a partly emptied list.
    ''' </summary>
    Public Sub DeleteAllProofData()
        Try
            Lock("ProofItems.DeleteAllProofData")
            Dim iCount As Integer = oProofs.Count - 1
            ' The loop runs backwards because removing by index shifts later entries down. A
            ' forward loop would skip items and run past the end.
            For i As Integer = iCount To 0 Step -1
                Dim item As ProofItem = CType(oProofs.GetByIndex(i), ProofItem)
                Try
                    If System.IO.File.Exists(item.ProofFilename) Then
                        FileIO.DeleteFile(item.ProofFilename, 3, 3000)
                    End If
                    ' This removal happens only if the file delete did not throw. Items whose file
                    ' could not be deleted stay in the list until ClearAll below.
                    oProofs.Remove(oProofs.GetKey(i))
                Catch ex As Exception
                    'do nothing
                End Try

            Next

            ' Empties whatever the loop left behind after failed deletes, so the list always ends
            ' empty.
            ClearAll()

            Try
                If System.IO.File.Exists(ProofFilename) Then
                    FileIO.DeleteFile(ProofFilename, 3, 3000)
                End If
            Catch ex As Exception
                'do nothing
            End Try

        Finally
            Unlock("ProofItems.DeleteAllProofData")
        End Try
    End Sub

    ''' <summary>
    ''' Files written by ExportToFile, which uses a "Proof" table, are what this reads back.
    ''' </summary>
    Public Sub ImportFromFile()
        Try
            Lock("ProofItems.ImportFromFile")
            Dim oData As New DataSet
            ' The XML is read before the list is cleared. If reading throws, the current proofs
            ' survive and the exception propagates after Finally unlocks.
            oData.ReadXml(sProofFilename)

            ClearAll()

            Dim oRow As DataRow = Nothing
            Dim iPrintedCount As Integer = 0
            Dim iSyratoCount As Integer = 0
            ' A file with no Proof rows yields no such table. The list stays cleared, and Finally
            ' still releases the lock.
            If oData.Tables("Proof") Is Nothing Then Return
            For Each oRow In oData.Tables("Proof").Rows
                Dim newItem As New ProofItem(oRow)
                ' Rows of Unknown despatch type are skipped, and only the first three rows of each
                ' type, in file order, are kept. Unlike AddProofItem, a repeated ID here makes
                ' SortedList.Add throw.
                If newItem.DespatchType <> ProofItem.eIndiciaType.Unknown Then
                    If newItem.DespatchType = ProofItem.eIndiciaType.Syrato Then
                        iSyratoCount += 1
                        If iSyratoCount <= MaximumNumberOfProofsPerType Then oProofs.Add(newItem.ID, newItem)
                    Else
                        iPrintedCount += 1
                        If iPrintedCount <= MaximumNumberOfProofsPerType Then oProofs.Add(newItem.ID, newItem)
                    End If
                End If
            Next
        Finally
            Unlock("ProofItems.ImportFromFile")
        End Try
    End Sub

    ''' <summary>
    ''' The whole list is written under the lock, so no locked section can change it while it is
    ''' saved.
    ''' </summary>
    Public Sub ExportToFile()
        Try
            Lock("ProofItems.ExportToFile")

            If oProofs.Count > 0 Then
                Dim firstItem As ProofItem = CType(oProofs.GetByIndex(0), ProofItem)
                LogFile.WriteCsv(firstItem.MailingGUID, "ProofItems.ExportToFile", $"Writing proof list with {oProofs.Count} items to file")
            End If

            Dim oData As New DataSet
            ' The set name becomes the XML root element, and the table name "Proof" is what
            ' ImportFromFile looks up when loading.
            oData.DataSetName = "SingleProofList"

            oData.Tables.Add("Proof")
            ' The column types are fixed here so that IDs, enums and the GUID are typed in the
            ' saved data.
            oData.Tables(0).Columns.Add("ID", GetType(ProofItems.PreviewID))
            oData.Tables(0).Columns.Add("PackNumber", GetType(Integer))
            oData.Tables(0).Columns.Add("PageCount", GetType(Integer))
            oData.Tables(0).Columns.Add("MailingGuid", GetType(Guid))
            oData.Tables(0).Columns.Add("DespatchType", GetType(ProofItem.eIndiciaType))
            oData.Tables(0).Columns.Add("HasBeenViewed", GetType(String))
            oData.Tables(0).Columns.Add("ViewedOverride", GetType(String))
            oData.Tables(0).Columns.Add("ProofFilename", GetType(String))
            oData.Tables(0).Columns.Add("SyratoTitle", GetType(String))
            oData.Tables(0).Columns.Add("AddressLine1", GetType(String))
            oData.Tables(0).Columns.Add("AddressLine2", GetType(String))
            oData.Tables(0).Columns.Add("AddressLine3", GetType(String))
            oData.Tables(0).Columns.Add("AddressLine4", GetType(String))
            oData.Tables(0).Columns.Add("AddressLine5", GetType(String))
            oData.Tables(0).Columns.Add("AddressLine6", GetType(String))
            oData.Tables(0).Columns.Add("AddressLine7", GetType(String))
            oData.Tables(0).Columns.Add("AddressLine8", GetType(String))

            ' After the loop this holds the last proof, and its mailing GUID labels the closing
            ' log lines. It stays Nothing for an empty list, hence the If checks below.
            Dim item As ProofItem = Nothing
            For i As Integer = 0 To oProofs.Count - 1
                item = CType(oProofs.GetByIndex(i), ProofItem)
                Dim oRow As DataRow = oData.Tables("Proof").NewRow

                oRow("ID") = item.ID
                oRow("PackNumber") = item.PackNumber
                oRow("PageCount") = item.PageCount
                oRow("MailingGuid") = item.MailingGUID
                oRow("DespatchType") = item.DespatchType
                oRow("HasBeenViewed") = item.HasBeenViewed
                oRow("ViewedOverride") = item.ViewedOverride
                oRow("ProofFilename") = item.ProofFilename
                oRow("SyratoTitle") = item.SyratoTitle
                oRow("AddressLine1") = item.AddressLine1
                oRow("AddressLine2") = item.AddressLine2
                oRow("AddressLine3") = item.AddressLine3
                oRow("AddressLine4") = item.AddressLine4
                oRow("AddressLine5") = item.AddressLine5
                oRow("AddressLine6") = item.AddressLine6
                oRow("AddressLine7") = item.AddressLine7
                oRow("AddressLine8") = item.AddressLine8
                oData.Tables("Proof").Rows.Add(oRow)
                LogFile.WriteCsv(item.MailingGUID, "ProofItems.ExportToFile", $"Adding proof item ID: {item.ID} PackNumber: {item.PackNumber} to temp data row (hash: {item.GetHashCode()})")

            Next

            LogFile.WriteCsv(If(item Is Nothing, "", item.MailingGUID), "ProofItems.ExportToFile", $"Saving proof list file with {oProofs.Count} items as {sProofFilename}")

            ' An empty list still writes a file. That file has no Proof rows, which ImportFromFile
            ' handles through its missing-table check.
            oData.WriteXml(sProofFilename)

            LogFile.WriteCsv(If(item Is Nothing, "", item.MailingGUID), "ProofItems.ExportToFile", $"Writing to proof list file completed")


        Finally
            Unlock("ProofItems.ExportToFile")
        End Try
    End Sub

End Class
