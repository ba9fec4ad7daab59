' These tests check DalbeRex's tile-cutting helpers and its controls while they sit on a live
' form. NewStrip and TileColor build image strips where each tile has a known colour, so a pixel
' read from the result shows which tile the code picked. NewForm shows the controls so that their
' handles exist. SendMessage, UserClick and UserKey then pass raw window messages to them.
' PumpUntil runs the message loop until a repaint, a slide or a focus change has happened.
Imports System.Reflection
Imports DalbeRex

Public Class DalbeRexTests

    ''' <summary>A strip of square tiles, tile i painted in TileColor(i).</summary>
    Private Shared Function NewStrip(ByVal iTiles As Integer, ByVal iSize As Integer) As Bitmap
        ' Tile i covers x from i*iSize to i*iSize+iSize-1, so a strip of 4 tiles of 10 is 40×10
        ' and tile 2 spans x 20–29.
        Dim oStrip As New Bitmap(iTiles * iSize, iSize)
        Using g As Graphics = Graphics.FromImage(oStrip)
            For i As Integer = 0 To iTiles - 1
                Using b As New SolidBrush(TileColor(i))
                    g.FillRectangle(b, i * iSize, 0, iSize, iSize)
                End Using
            Next
        End Using
        Return oStrip
    End Function

    Private Shared Function TileColor(ByVal i As Integer) As Color
        ' Mod binds tighter than minus, so each channel stays within 0–255 for any i ≥ 0; i=2
        ' gives (74, 233, 142) and i=3 gives (111, 222, 213).
        Return Color.FromArgb(255, (i * 37) Mod 256, 255 - (i * 11) Mod 256, (i * 71) Mod 256)
    End Function

    Private Shared Function NewForm(ByVal ParamArray oControls() As Control) As Form
        ' The form is placed at (0,0), and DoEvents after Show lets the first paint and layout
        ' finish before a test sends messages or reads pixels.
        Dim oForm As New Form With {.Size = New Size(600, 400), .StartPosition = FormStartPosition.Manual, .Location = New Point(0, 0)}
        oForm.Controls.AddRange(oControls)
        oForm.Show()
        Application.DoEvents()
        Return oForm
    End Function

    ''' <summary>Runs the message loop until the condition holds or the time (three seconds) is up.</summary>
    Private Shared Function PumpUntil(ByVal fCondition As Func(Of Boolean), Optional ByVal dSeconds As Double = 3) As Boolean
        Dim dEnd As Date = Date.Now.AddSeconds(dSeconds)
        ' The condition is tested once more on return, so a condition that first holds at the
        ' deadline still counts; with a condition that is always false this simply pumps for
        ' dSeconds.
        While Not fCondition() AndAlso Date.Now < dEnd
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
        Return fCondition()
    End Function

    ''' <summary>Hands a window message to the control as the message loop would.</summary>
    Private Shared Sub SendMessage(ByVal oControl As Control, ByVal iMsg As Integer, ByVal iWParam As Integer, ByVal iLParam As Integer)
        Dim oMsg As Message = Message.Create(oControl.Handle, iMsg, New IntPtr(iWParam), New IntPtr(iLParam))
        ' A key-down goes through PreProcessMessage first, as the message loop does it; if that
        ' reports the key handled, WndProc never sees it.
        If iMsg = &H100 AndAlso oControl.PreProcessMessage(oMsg) Then Return
        ' WndProc is protected, so it can only be reached through reflection.
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oControl, New Object() {oMsg})
        Application.DoEvents()
    End Sub

    Private Shared Sub UserClick(ByVal oControl As Control, ByVal x As Integer, ByVal y As Integer)
        ' lParam holds y in the high word and x in the low one: (10,10) gives 655370; wParam 1
        ' marks the left button as down.
        SendMessage(oControl, &H201, 1, (y << 16) Or x) ' WM_LBUTTONDOWN
        SendMessage(oControl, &H202, 0, (y << 16) Or x) ' WM_LBUTTONUP
    End Sub

    Private Shared Sub UserKey(ByVal oControl As Control, ByVal oKey As Keys)
        ' An lParam of 1 is a repeat count of one.
        SendMessage(oControl, &H100, CInt(oKey), 1) ' WM_KEYDOWN
    End Sub

    <Fact>
    Public Sub GetOffsetImageCutsTheIndexedTileIntoANewBitmap()
        Using oStrip As Bitmap = NewStrip(4, 10)
            Using oTile As Bitmap = Globals.GetOffsetImage(oStrip, New Size(10, 10), 2, Globals.eImageAlign.Horizontal)
                Assert.NotSame(oStrip, oTile)
                Assert.Equal(New Size(10, 10), oTile.Size)
                Assert.Equal(TileColor(2).ToArgb(), oTile.GetPixel(0, 0).ToArgb())
                Assert.Equal(TileColor(2).ToArgb(), oTile.GetPixel(9, 9).ToArgb())
                ' The caller may dispose or change the tile without touching the strip.
                oTile.SetPixel(0, 0, Color.Black)
                ' Strip pixel (20,0) is the first pixel of tile 2, so it still has its colour
                ' after the cut tile was painted black, which shows the tile is a separate copy.
                Assert.Equal(TileColor(2).ToArgb(), oStrip.GetPixel(20, 0).ToArgb())
            End Using
            ' Index 4 lies past the last tile (0–3), so no tile is returned.
            Assert.Null(Globals.GetOffsetImage(oStrip, New Size(10, 10), 4, Globals.eImageAlign.Horizontal))
            ' The advanced cut runs on into the next row of a strip of several rows.
            Using oGrid As New Bitmap(20, 20)
                Using g As Graphics = Graphics.FromImage(oGrid)
                    ' The top row of the 20×20 grid stays empty and the bottom row gets strip
                    ' tiles 2 and 3; index 3, at two tiles per row, falls in row 1, column 1, the
                    ' bottom-right square.
                    g.DrawImage(oStrip, New Rectangle(0, 10, 20, 10), New Rectangle(20, 0, 20, 10), GraphicsUnit.Pixel)
                End Using
                Using oTile As Bitmap = Globals.GetAdvancedOffsetImage(oGrid, New Size(10, 10), 3, Globals.eImageAlign.Horizontal)
                    Assert.Equal(TileColor(3).ToArgb(), oTile.GetPixel(5, 5).ToArgb())
                End Using
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub StatusChangeRepaintsTheStatusTile()
        ' The status tile is drawn at (5,5) with a size of 26, so pixel (18,18) lies inside it and
        ' must match the tile whose index equals the status value.
        Dim oButton As New ImageButtonWithStatus With {.Size = New Size(100, 80), .StatusImages = NewStrip(23, 26), .DisplayStatusImage = True, .StatusImageLocation = New Point(5, 5)}
        Dim iPaints As Integer = 0
        AddHandler oButton.Paint, Sub() iPaints += 1
        Using oForm As Form = NewForm(oButton)
            For Each oStatus As ImageButtonWithStatus.StatusEnum In {ImageButtonWithStatus.StatusEnum.Alert, ImageButtonWithStatus.StatusEnum.Proofed}
                Dim iBefore As Integer = iPaints
                oButton.Status = oStatus
                Assert.True(PumpUntil(Function() iPaints > iBefore), "no repaint after the status change")
                Using oShot As New Bitmap(oButton.Width, oButton.Height)
                    oButton.DrawToBitmap(oShot, New Rectangle(0, 0, oButton.Width, oButton.Height))
                    Assert.Equal(TileColor(CInt(oStatus)).ToArgb(), oShot.GetPixel(18, 18).ToArgb())
                End Using
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SlidePanelSlidesShutAndOpenAgain()
        ' oHelp slides from a width of 200 down to 0 and back, while oError starts closed at
        ' height 0.
        Dim oHelp As New SlidePanel With {.Dock = DockStyle.Right, .Width = 200, .SlideDirection = SlidePanel.eDirection.Right, .Speed = SlidePanel.eSpeed.High}
        Dim oError As New SlidePanel With {.Dock = DockStyle.Top, .Height = 0, .SlideDirection = SlidePanel.eDirection.Expanding, .MaxPanelSize = 100}
        Using oForm As Form = NewForm(oHelp, oError)
            oHelp.InvokeSlide()
            Assert.True(PumpUntil(Function() oHelp.Width = 0))
            Assert.True(oHelp.IsCollapsed)
            oHelp.InvokeSlide()
            Assert.True(PumpUntil(Function() oHelp.Width = 200))
            Assert.False(oHelp.IsCollapsed)
            ' An Expanding panel opens as far as its text needs, within MaxPanelSize.
            Assert.True(oError.IsCollapsed)
            oError.HTMLLabel.Text = "<b>Error:</b> the file could not be read."
            oError.InvokeSlide()
            Assert.True(PumpUntil(Function() oError.Height > oError.HTMLLabel.Font.Height))
            ' The half second lets the expanding slide settle before its final height is checked,
            ' which must be more than one line and less than MaxPanelSize.
            PumpUntil(Function() False, 0.5)
            Assert.InRange(oError.Height, oError.HTMLLabel.Font.Height + 1, 99)
            Assert.False(oError.IsCollapsed)
        End Using
    End Sub

    <Fact>
    Public Sub HoverButtonRaisesClickAndEnterKeyDown()
        Dim oButton As New HoverButton With {.Size = New Size(100, 30), .Text = "OK"}
        Dim iClicks As Integer = 0
        Dim oKeys As New List(Of Keys)
        AddHandler oButton.Click, Sub() iClicks += 1
        AddHandler oButton.KeyDown, Sub(s, e) oKeys.Add(e.KeyCode)
        ' A plain Button comes first in the form, so oButton gains focus only through the click.
        Using oForm As Form = NewForm(New Button(), oButton)
            UserClick(oButton, 10, 10)
            Assert.Equal(1, iClicks)
            Assert.True(PumpUntil(Function() oButton.Focused))
            UserKey(oButton, Keys.Enter)
            Assert.Equal({Keys.Enter}, oKeys.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ImageButtonRaisesClickAndWithIDEvents()
        ' The 40×40 background sits top-left, so a click at (10,10) lands on the image and one at
        ' (90,90) lands outside it.
        Dim oButton As New ImageButton With {.Name = "btnDoc", .ID = "Letter", .Product = "Mail", .OrderRef = 7, .Size = New Size(100, 100), .BackgroundImg = New Bitmap(40, 40), .HoverBackgroundImg = New Bitmap(40, 40), .BackgroundImgAlign = ContentAlignment.TopLeft}
        Dim oSeen As New List(Of String)
        AddHandler oButton.Click, Sub() oSeen.Add("Click")
        AddHandler oButton.MouseClickImageWithID, Sub(e, sName, sID, sProduct, gItem, lOrder) oSeen.Add("Image " & sName & " " & sID)
        AddHandler oButton.MouseClickNonImageWithID, Sub(e, sName, sID, sProduct, gItem, lOrder) oSeen.Add("NonImage " & sProduct)
        AddHandler oButton.MouseClickWithID, Sub(e, sName, sID, sProduct, gItem, lOrder) oSeen.Add("Any " & lOrder)
        AddHandler oButton.KeyDownWithID, Sub(e, sName, sID, sProduct, gItem, lOrder) oSeen.Add("Key " & e.KeyCode.ToString() & " " & sID)
        Using oForm As Form = NewForm(New Button(), oButton)
            oButton.Refresh()
            UserClick(oButton, 10, 10)
            UserClick(oButton, 90, 90)
            Assert.True(PumpUntil(Function() oButton.Focused))
            UserKey(oButton, Keys.A)
            UserKey(oButton, Keys.Enter)
            ' For each click, Click comes first, then the image or non-image event, then
            ' MouseClickWithID; Keys.A raises no KeyDownWithID, and only Enter does.
            Assert.Equal({"Click", "Image btnDoc Letter", "Any 7", "Click", "NonImage Mail", "Any 7", "Key Enter Letter"}, oSeen.ToArray())
        End Using
    End Sub

End Class
