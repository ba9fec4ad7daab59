''' <summary>
''' Holds one text-extraction setting: a page region, page-identification text and the lines
''' captured from it, shaped to MaxArrayLines. Setting OutputArray on an Address item trims the
''' passed list itself, dropping leading lines for BottomUp and trailing ones for TopDown. Reading
''' it drops leading blank lines and, for BottomUp, keeps the last MaxArrayLines and pads blanks in
''' front, so three lines with a limit of 8 come back as five blanks then the three. PageIDMatchText
''' is stored and read as at most MaxArrayLines lines joined without separators.
''' OutputArrayToTextBox writes the non-blank lines, one per row, optionally capped at
''' MaxArrayLines.
''' </summary>
Public Class ExtractionItem
    Public Property FixedPageCount As String
    Public Property IdentifierLogic As IdentifierLogic.IdentifierLogicEnum = DrariRia.IdentifierLogic.IdentifierLogicEnum.FixedCount
    Public Property IgnoreCase As Boolean
    Public Property TrimSpaces As Boolean
    Public Property MainRect As TextExtractionRect = New TextExtractionRect(0, 0, 0, 0)
    Public Property ExtractionType As clsProfile.ObjectType = clsProfile.ObjectType.None

    Public Enum AddressPaddingEnum
        Undefined
        TopDown
        BottomUp
    End Enum

    Public Property MaxArrayLines As Integer = 8
    Public Property IgnoreBlankLines As Boolean = True
    Public Property AddressPaddingOption As AddressPaddingEnum = AddressPaddingEnum.BottomUp
    Public Property PenColour As Drawing.Color

    Private InternalPageIDSampleText As String
    Public Property PageIDSampleText As String
        Get
            If Not InternalPageIDSampleText Is Nothing Then
                Return InternalPageIDSampleText
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            InternalPageIDSampleText = value
        End Set
    End Property

    Private InternalPageIDMatchText As String
    Public Property PageIDMatchText As String
        Get
            Return Me.GetProcessedText(InternalPageIDMatchText)
        End Get
        Set(value As String)
            InternalPageIDMatchText = Me.GetProcessedText(value)
        End Set
    End Property

    Private internalOutputArray As New ArrayList
    Public Property OutputArray() As ArrayList

        Get

            Dim _OutputArray As New ArrayList
            Dim TrimmedArray As New ArrayList(internalOutputArray)

            Do While TrimmedArray.Count > 0 AndAlso TrimmedArray(0).trim = ""
                TrimmedArray.RemoveAt(0)
            Loop

            If AddressPaddingOption = AddressPaddingEnum.BottomUp Then
                Do While TrimmedArray.Count > MaxArrayLines
                    TrimmedArray.RemoveAt(0)
                Loop
            End If

            Dim ILines As Integer
            If TrimmedArray.Count > MaxArrayLines Then
                ILines = MaxArrayLines
            Else
                ILines = TrimmedArray.Count
            End If

            'Add blanks if PadFromTop
            If AddressPaddingOption = AddressPaddingEnum.BottomUp Then
                Do Until ILines >= MaxArrayLines
                    ILines += 1
                    _OutputArray.Add("")
                Loop
            End If

            Dim s As String
            For Each s In TrimmedArray
                _OutputArray.Add(s)
            Next s

            Return _OutputArray

        End Get

        Set(value As ArrayList)

            If ExtractionType = clsProfile.ObjectType.Address Then
                If AddressPaddingOption = AddressPaddingEnum.BottomUp And value.Count > MaxArrayLines Then
                    Do While value.Count > MaxArrayLines
                        value.RemoveAt(0)
                    Loop
                ElseIf AddressPaddingOption = AddressPaddingEnum.TopDown And value.Count > MaxArrayLines Then
                    Do While value.Count > MaxArrayLines
                        value.RemoveAt(value.Count - 1)
                    Loop
                End If
                internalOutputArray = value
            Else
                internalOutputArray = value
            End If

        End Set

    End Property

    Public Sub ClearOutputArray()
        Me.internalOutputArray.Clear()
    End Sub

    Public Sub Clear(clearExtractionType As Boolean, maxArrayLines As Integer)
        Me.AddressPaddingOption = AddressPaddingEnum.TopDown
        Me.IgnoreBlankLines = True
        Me.IgnoreCase = True
        Me.MaxArrayLines = maxArrayLines
        Me.MainRect.Width = 0
        Me.MainRect.Height = 0
        Me.MainRect.X = 0
        Me.MainRect.Y = 0
        If clearExtractionType Then Me.ExtractionType = clsProfile.ObjectType.None
        Me.ClearOutputArray()
        Me.FixedPageCount = "1"
        Me.PageIDSampleText = ""
        Me.PageIDMatchText = ""
    End Sub

    Public Sub OutputArrayToTextBox(ByRef targetTextbox As TextBox, applyMaxLines As Boolean)

        targetTextbox.Text = ""
        Dim iExtracts As Integer = 0

        If OutputArray Is Nothing OrElse OutputArray.Count <= 0 Then Return

        Dim sLine As String
        For Each sLine In OutputArray
            If sLine <> "" Then
                If Me.TrimSpaces = True Then
                    If targetTextbox.Text = "" Then targetTextbox.Text = Trim(sLine) Else targetTextbox.Text &= vbNewLine & Trim(sLine)
                Else
                    If targetTextbox.Text = "" Then targetTextbox.Text = sLine Else targetTextbox.Text &= vbNewLine & sLine
                End If
                iExtracts += 1
                If iExtracts = MaxArrayLines AndAlso applyMaxLines = True Then Exit For
            End If
        Next sLine

    End Sub

    Private Function GetProcessedText(sourceText As String) As String

        Dim sMatchText As String = ""
        Dim sLines As String() = Split(sourceText, vbNewLine)

        If sLines Is Nothing OrElse sLines.Length = 0 Then Return ""

        Dim i As Integer = 0
        Dim sLine As String
        For Each sLine In sLines
            If Me.TrimSpaces Then sMatchText &= sLine.Trim Else sMatchText &= sLine
            i += 1
            If i >= Me.MaxArrayLines Then Exit For
        Next

        Return sMatchText

    End Function

End Class
