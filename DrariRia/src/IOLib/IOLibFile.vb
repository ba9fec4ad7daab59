' Gives byte and text access to one file at any position through a single cached block of
' BufferSize bytes, whose start is aligned to a multiple of that size. Read and Write move a
' logical pointer (lFilePtr) and a logical length (lFileLen), and pass the copying to ReadBuffered
' and WriteBuffered. Those serve hits from bData; on a miss they flush the dirty block and load
' the aligned block that holds the pointer. Reads and writes share that one block, so bytes just
' written are read back from memory before they reach disk. Open must come before any I/O, and
' Close flushes, sets the on-disk length for writable modes and resets the pointer.
Imports System.Text
Imports System.IO

Namespace IOLib

Public Class IOLibFile

  Private sFilename As String
  Private eAccess As IOLibFileAccess
  Private oStream As Stream
  Private eShareMode As FileShare = FileShare.Read
  Private iBufferSize As Integer = 65536
  ''' <summary>
  ''' Logical position, changed only by Read, Write, ReadDelimRecord and Close.
  ''' </summary>
  Private lFilePtr As Long
  ''' <summary>
  ''' Logical length; grows when Write passes it, and Close sets the stream to this length.
  ''' </summary>
  Private lFileLen As Long
  ''' <summary>
  ''' The cached block; Nothing when BufferSize is 0.
  ''' </summary>
  Private bData() As Byte
  ''' <summary>
  ''' File offset of the cached block, aligned down to a multiple of iBufferSize on each miss.
  ''' </summary>
  Private lBufOfst As Long
  ''' <summary>
  ''' Count of valid bytes in bData starting at lBufOfst.
  ''' </summary>
  Private lBufSize As Long
  ''' <summary>
  ''' Set when bData holds bytes the stream does not have yet; Flush clears it.
  ''' </summary>
  Private bModified As Boolean
  ''' <summary>
  ''' Set once a block is loaded; Close and BufferSize clear it so stale bytes are not served.
  ''' </summary>
  Private bInUse As Boolean
  ''' <summary>
  ''' Its Elapsed event calls Flush, and Flush disables it.
  ''' </summary>
  Private WithEvents oTimer As New Timers.Timer

  Public Sub New()

    ' Goes through the setter so bData is allocated at the default size.
    BufferSize = iBufferSize

  End Sub

  Public Sub New(ByVal sFilename As String, ByVal eAccess As IOLibFileAccess)

    BufferSize = iBufferSize

    Me.Filename = sFilename
    Me.Access = eAccess

  End Sub

  Public Property Filename() As String
    Get
      Return sFilename
    End Get
    Set(ByVal sValue As String)
      sFilename = sValue
    End Set
  End Property

  Public Property Access() As IOLibFileAccess
    Get
      Return eAccess
    End Get
    Set(ByVal eAccess As IOLibFileAccess)
      Me.eAccess = eAccess
    End Set
  End Property

  Public Property ShareMode() As FileShare
    Get
      Return eShareMode
    End Get
    Set(ByVal value As FileShare)
      eShareMode = value
    End Set
  End Property

  Public Property BufferSize() As Integer
    Get
      Return iBufferSize
    End Get
    Set(ByVal iBufSize As Integer)
      ' Zero is allowed and switches both read and write to direct stream access.
      If iBufSize < 0 Then
        Throw ErrorArg("BufferSize", "BufferSize", CStr(iBufSize))
      End If

      ' Dirty bytes must reach the stream before bData is replaced.
      Flush()
      iBufferSize = iBufSize
      If Me.iBufferSize = 0 Then
        Me.bData = Nothing
      Else
        ReDim Me.bData(Me.iBufferSize - 1)
      End If
      ' The new array holds no file data, so the block is marked empty.
      bInUse = False
      lBufOfst = 0
      lBufSize = 0

    End Set
  End Property

  Public ReadOnly Property EOF() As Boolean
    Get
      Return lFilePtr >= lFileLen
    End Get
  End Property

  Public Sub Open()
    Dim oException As Exception

    If Filename = "" Then Throw ErrorArg("Open", "Filename", Filename)
    If eAccess = 0 Then Throw ErrorArg("Open", "Access", eAccess.ToString)

    ' Close flushes and resets pointer and length, so every open starts at position 0; for Create
    ' lFileLen stays 0 because FileMode.Create truncates.
    Call Close()

    Try
      Select Case eAccess
        Case IOLibFileAccess.IOLibFaReadOnly
          oStream = New FileStream(sFilename, FileMode.Open, FileAccess.Read, eShareMode)
          lFileLen = oStream.Length
        Case IOLibFileAccess.IOLibFaReadWrite
          oStream = New FileStream(sFilename, FileMode.Open, FileAccess.ReadWrite, eShareMode)
          lFileLen = oStream.Length
        Case IOLibFileAccess.IOLibFaCreate
          oStream = New FileStream(sFilename, FileMode.Create, FileAccess.ReadWrite, eShareMode)
      End Select
    Catch oException
      oStream = Nothing
      Throw ErrorException("Open", oException)
    End Try

  End Sub

  Public Sub Close()
    Dim oException As Exception

    Try
      If oStream IsNot Nothing Then

        Flush()
        If eAccess = IOLibFileAccess.IOLibFaCreate Or eAccess = IOLibFileAccess.IOLibFaReadWrite Then
          ' Makes the physical length equal the logical one, cutting off or extending the file.
          oStream.SetLength(lFileLen)
        End If

        oStream.Close()

        oStream = Nothing
      End If

      bInUse = False
      bModified = False
      lFilePtr = 0
      lFileLen = 0

    Catch oException
      Throw ErrorException("Close", oException)
    End Try

  End Sub

  Public Function Read(ByRef bReadBuf As Byte(), ByVal iMaxChars As Integer) As Integer
    Dim oException As Exception
    Dim iData As Integer

    If iMaxChars <= 0 Then Throw ErrorArg("ReadBuf", "iMaxChars", iMaxChars.ToString)

    Try

      ' The caller's array is resized to exactly iMaxChars, keeping its leading bytes.
      If bReadBuf Is Nothing OrElse bReadBuf.Length <> iMaxChars Then
        'not enough buffer to read all requested chars
        ReDim Preserve bReadBuf(iMaxChars - 1)
      End If

      'read data from file/buffer/stream
      iData = Me.ReadBuffered(bReadBuf, 0, iMaxChars)

      ' Nothing tells the caller that no bytes were read, as at end of file.
      If iData = 0 Then
        bReadBuf = Nothing
      End If

      If iData > 0 AndAlso iData <> iMaxChars Then
        'fewer chars read than expected
        'resize buffer
        ReDim Preserve bReadBuf(iData - 1)
      End If

      ' ReadBuffered does not move the pointer, so the advance happens here.
      lFilePtr += iData
      Return iData

    Catch oException
      Throw ErrorException("Read", oException)
    End Try

  End Function

  Public Sub Write(ByRef bWriteBuf As Byte(), ByVal iChars As Integer, Optional ByVal iBufStartOfst As Integer = 0)
    Dim oException As Exception

    ' The count must fit in the array, and offset plus count must too.
    If iChars <= 0 Or iChars > bWriteBuf.Length Then Throw ErrorArg("WriteBuf", "iChars", iChars.ToString)
    If iBufStartOfst < 0 Or iBufStartOfst + iChars > bWriteBuf.Length Then Throw ErrorArg("WriteBuf", "iBufStartOfst", iChars.ToString)

    Try

      Me.WriteBuffered(bWriteBuf, iBufStartOfst, iChars)

      lFilePtr += iChars
      ' Writing past the end grows the logical length.
      If lFilePtr > lFileLen Then
        lFileLen = lFilePtr
      End If

    Catch oException
      Throw ErrorException("Write", oException)
    End Try

    Return
  End Sub

  Public Function ReadLine() As String
    ' LF ends the line, and a CR just before it is dropped.
    Return ReadDelimRecord(ChrW(10), ChrW(13), "ReadLine").ToString
  End Function

  Public Function ReadString(ByVal iChars As Integer) As String
    Return ReadChars(iChars, "ReadString").ToString
  End Function

  Public Sub WriteLine(ByVal sLine As String, Optional ByVal bAddCRLF As Boolean = True)
    Dim bByteArray() As Byte

    If bAddCRLF Then
      sLine += vbCrLf
    End If
    bByteArray = Conv.StringToByteArray(sLine)
    ' An empty string is skipped because Write rejects a zero count.
    If sLine.Length > 0 Then
      Me.Write(bByteArray, bByteArray.Length)
    End If
    Return
  End Sub

  Private Function ReadDelimRecord(ByVal cLFChar As Char, ByVal cCRChar As Char, ByRef sFunction As String) As StringBuilder
    Dim oException As Exception

    Try
      ' Tracks the offset just after the consumed record, apart from how far the read-ahead moved
      ' lFilePtr.
      Dim lOfst As Long = lFilePtr
      Dim iOfst As Integer
      Dim iSiz As Integer
      Dim sData As StringBuilder = New StringBuilder(256)
      Dim sTmp As String

      Do
        ' Reads ahead in 256-byte chunks, which moves lFilePtr past the line end until it is set
        ' back below.
        sTmp = ReadString(256)
        iSiz = sTmp.Length
        iOfst = sTmp.IndexOf(cLFChar)

        ' Example: the chunk "ab" CR LF "cd" gives iOfst 3, so lOfst grows by 4, and the CR at
        ' index 2 cuts iOfst to 2, so only "ab" is appended.
        If iOfst >= 0 Then
          'LF found
          lOfst += (iOfst + 1) 'total record length, don't forget LF
          ' An LF at the start of a chunk means any CR ended the previous chunk and is already in
          ' sData.
          If iOfst = 0 Then
            'strip trailing CR from string builder
            If sData.Length > 0 Then
              If sData.Chars(sData.Length - 1) = cCRChar Then
                sData.Length -= 1
              End If
            End If
          Else
            'check if CR found and adjust record length if necessary
            If sTmp.Chars(iOfst - 1) = cCRChar Then iOfst -= 1
          End If
          If iOfst > 0 Then
            sData.Append(sTmp.Substring(0, iOfst))
          End If
          Exit Do
        Else
          sData.Append(sTmp)
          lOfst += iSiz
        End If
      Loop While iSiz >= 256

      ' Sets the pointer back over the read-ahead, so the next read starts on the following line.
      ' A chunk shorter than 256 ends the loop, so a last line without LF comes back whole.
      lFilePtr = lOfst

      Return sData

    Catch oException
      Throw ErrorException(sFunction, oException)
    End Try

  End Function

  Private Function ReadChars(ByVal iSize As Integer, ByRef sFunction As String) As StringBuilder
    Dim oException As Exception

    If iSize <= 0 Then Throw ErrorArg(sFunction, "iSize", CStr(iSize))

    Try
      ' Passed by reference, so Read may shrink it to the bytes actually read.
      Dim bData(iSize - 1) As Byte

      Call Read(bData, iSize)

      Return Conv.ByteArrayToStringBuilder(bData)

    Catch oException
      Throw ErrorException(sFunction, oException)
    End Try

  End Function

  ''' <summary>
  ''' Returns the exception for the caller to throw, naming the function, argument and file.
  ''' </summary>
  Private Function ErrorArg(ByVal sFunction As String, ByVal sArgName As String, ByVal sArgValue As String) As IOLibFileException
    Return New IOLibFileException(IOLibFileError.IOLibFileErrInvalidArguments, "Invalid Argument, (" & sArgName & "=" & sArgValue & ") in IOLibFile." & sFunction & " (" & Me.sFilename & ")")
  End Function

  Private Function ErrorException(ByVal sFunction As String, ByVal cInnerException As Exception) As IOLibFileException
    Return New IOLibFileException(IOLibFileError.IOLibFileErrException, "An exception occured in IOLibFile." & sFunction & " (" & Me.sFilename & ")", cInnerException)
  End Function

  'buffered IO Methods
  Private Function ReadBuffered(ByRef bBuf As Byte(), ByVal iBufStartOfst As Integer, ByVal iLength As Integer) As Integer
    Dim iCharsRead As Integer
    Dim iBufCharsRead As Integer
    Dim iCharsToRead As Long
    Dim lFilePos As Long

    iBufCharsRead = 0
    lFilePos = lFilePtr

    ' With no open stream, 0 is returned.
    If oStream Is Nothing Then
      'file not open
    ElseIf iBufferSize = 0 Then
      'no buffering
      oStream.Position = lFilePos
      iCharsRead = oStream.Read(bBuf, iBufStartOfst, iLength)
    Else
      'buffering
      iCharsRead = 0
      'check for EOF
      If lFilePos < lFileLen And lFilePos >= 0 And iLength > 0 Then
        ' Clamps the request to the bytes left before the logical end.
        If lFilePos + iLength > lFileLen Then
          iLength = CInt(lFileLen - lFilePos)
        End If

        While iLength > 0
          ' Hit: the position lies inside the valid part of the loaded block.
          If bInUse AndAlso lBufOfst <= lFilePos AndAlso lBufOfst + lBufSize > lFilePos Then
            'still chars to read in buffer
            iCharsToRead = lBufOfst + lBufSize - lFilePos
            If iCharsToRead > iLength Then
              iCharsToRead = iLength
            End If
            Array.Copy(bData, lFilePos - lBufOfst, bBuf, iBufCharsRead + iBufStartOfst, iCharsToRead)
            lFilePos += iCharsToRead
            iBufCharsRead += CInt(iCharsToRead)
            iLength -= CInt(iCharsToRead)
          Else
            Call Me.Flush()
            ' Aligns down; with size 65536 and position 70000 the block starts at 65536.
            lBufOfst = lFilePos - lFilePos Mod iBufferSize
            ' With lFileLen 200000, reading 100 bytes at 70000 gives 4564, which is below the
            ' size, so it becomes 134464 (rest of file) and is then capped to 65536.
            lBufSize = lFilePos + iLength - lBufOfst
            'enough chars in buffer?
            If lBufSize < iBufferSize Then
              lBufSize = lFileLen - lBufOfst
            End If
            'enough buffer available to digest all data?
            If lBufSize > iBufferSize Then
              lBufSize = iBufferSize
            End If
            oStream.Position = lBufOfst
            ' The loop repeats and now takes the hit branch.
            oStream.Read(bData, 0, CInt(lBufSize))
            bInUse = True
          End If
        End While

        iCharsRead = iBufCharsRead
      End If
    End If

    Return iCharsRead
  End Function

  Private Sub WriteBuffered(ByRef bBuf As Byte(), ByVal iBufStartOfst As Integer, ByVal iLength As Integer)
    Dim iBufCharsWriten As Long = 0
    Dim iCharsToWrite As Long
    Dim lFilePos As Long

    lFilePos = lFilePtr

    If oStream Is Nothing Then
      Return
    End If

    If lFilePos < 0 Or iLength <= 0 Then
      Return
    End If

    If iBufferSize = 0 Then
      'no buffering
      oStream.Position = lFilePos
      Call oStream.Write(bBuf, iBufStartOfst, iLength)
    Else
      'buffered
      While iLength > 0
        ' Unlike reads, the hit test uses the full block size, because a write may extend the
        ' valid part.
        If bInUse AndAlso lBufOfst <= lFilePos AndAlso lBufOfst + iBufferSize > lFilePos Then
          'still enough buffer to write
          iCharsToWrite = lBufOfst + iBufferSize - lFilePos
          If iCharsToWrite > iLength Then
            iCharsToWrite = iLength
          End If
          Array.Copy(bBuf, iBufCharsWriten + iBufStartOfst, bData, lFilePos - lBufOfst, iCharsToWrite)
          ' Writing past the valid bytes grows lBufSize so Flush writes them too.
          If iCharsToWrite + lFilePos - lBufOfst > lBufSize Then
            lBufSize = iCharsToWrite + lFilePos - lBufOfst
          End If
          bModified = True
          lFilePos += iCharsToWrite
          iBufCharsWriten += iCharsToWrite
          iLength -= CInt(iCharsToWrite)
        Else
          Flush()
          lBufOfst = lFilePos - lFilePos Mod iBufferSize
          lBufSize = lFilePos + iLength - lBufOfst
          'enough chars in buffer?
          If lBufSize < iBufferSize AndAlso lBufOfst < lFileLen Then
            lBufSize = lFileLen - lBufOfst
          End If
          'enough buffer available to digest all data?
          If lBufSize > iBufferSize Then
            lBufSize = iBufferSize
          End If

          ' If the write starts at the block start and covers all its valid bytes, nothing is
          ' read; appending 10 bytes at 0 to an empty file gives lBufSize 10, equal to iLength.
          If lBufOfst <> lFilePos OrElse lBufSize > iLength Then
            'read block if a. start of buffer is not aligned with FilePtr or b. buffer is getting sparse.
            oStream.Position = lBufOfst
            oStream.Read(bData, 0, CInt(lBufSize))
          End If
          bInUse = True
        End If
      End While
    End If
  End Sub

  Public Sub Flush()
    oTimer.Enabled = False
    ' Writes the whole valid block back at its own offset.
    If Me.bInUse AndAlso Me.bModified AndAlso lBufSize > 0 Then
      oStream.Position = Me.lBufOfst
      oStream.Write(Me.bData, 0, CInt(Me.lBufSize))
    End If
    ' bInUse stays set, so the flushed block keeps serving reads.
    Me.bModified = False
  End Sub

  Private Sub oTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) _
  Handles oTimer.Elapsed

    ' Runs on a timer thread, outside the flow of the calling code.
    Me.Flush()

  End Sub

End Class

End Namespace
