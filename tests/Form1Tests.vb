<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives Form1 as a user does: the form shown, boxes set, buttons clicked, dialogs answered.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets a fresh form and
    ''' never sees another test's settings.
    ''' </summary>
    Private ReadOnly form As New Form1()
    ''' <summary>
    ''' A randomly named folder under the temp path is created per test instance; it receives the
    ''' saved images and written tiles, and Dispose deletes it.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Public Sub New()
        ' The form is shown before any test runs so its controls exist and are visible, the same
        ' state a user starts from.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        ' The recursive delete also removes every file the test wrote into the folder.
        Directory.Delete(folder, True)
    End Sub

    ' Answers the next dialog or message box the form opens (Mono's dialogs are forms of this process).
    Private Sub Answer(reply As Action(Of Form))
        ' Dialogs and message boxes block the calling code in their own modal loop, and this timer
        ' keeps ticking inside that loop; Answer must therefore be called before the action that
        ' opens the dialog.
        Dim timer As New Timer() With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' Any visible form other than the main one is taken as the
                                   ' dialog; while none is open yet, the tick returns and tries
                                   ' again 50 ms later.
                                   Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot form AndAlso f.Visible)
                                   If dialog Is Nothing Then Return
                                   ' The timer is stopped before reply runs, so a later tick
                                   ' cannot answer the same dialog twice.
                                   timer.Dispose()
                                   reply(dialog)
                               End Sub
        timer.Start()
    End Sub

    Private Shared Sub Click(dialog As Form, text As String)
        ' Only the dialog's direct controls are searched, by caption; First throws if no button
        ' has that text.
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Sub

    Private Function Message(action As Action) As String
        Dim text As String = Nothing
        Answer(Sub(box)
                   ' The message text is read from a private field of the box by reflection; it is
                   ' stored before OK closes the box, so it is set when action returns.
                   text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                   Click(box, "OK")
               End Sub)
        action()
        Return text
    End Function

    ' A key pressed on a focused control.
    Private Shared Sub Press(control As Control, key As Keys)
        ' The protected OnKeyDown is invoked directly, so the key reaches the control without it
        ' needing focus.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {New KeyEventArgs(key)})
    End Sub

    ' Choose folder, then the test's folder picked in the dialog's tree (Desktop > My Computer > /).
    Private Sub ChooseFolder()
        Answer(Sub(dialog)
                   Dim tree = dialog.Controls.OfType(Of TreeView)().First()
                   ' Following the tree path in the comment above, Nodes(0).Nodes(1) is taken as
                   ' the computer node, and its first child as the root.
                   Dim node = tree.Nodes(0).Nodes(1)
                   node.Expand()
                   node = node.Nodes(0)
                   ' The absolute path is split into folder names and walked from the root; each
                   ' node is expanded first so that its children exist before they are searched.
                   For Each part In folder.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
                       node.Expand()
                       node = node.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = part)
                   Next
                   tree.SelectedNode = node
                   Click(dialog, "OK")
               End Sub)
        ' The click blocks in the modal dialog until the handler registered above presses OK.
        form.btnChooseFolder.PerformClick()
    End Sub

    ' A small image with a large pixel size, so that rings show.
    Private Sub Generate(width As Integer, height As Integer)
        form.txtImageSizeX.Text = width
        form.txtImageSizeY.Text = height
        ' A 40 x 30 image puts the centre at 20/15, which is the centre Expected assumes.
        form.txtPatternCenterX.Text = width \ 2
        form.txtPatternCenterY.Text = height \ 2
        form.txtPixelSize.Text = "5000"
        form.btnGenerate.PerformClick()
    End Sub

    <Fact>
    Public Sub StartKeepsTheWindowOpen()
        ' The program runs as a separate Mono process; its path is quoted so spaces do not split
        ' it.
        Using program = Process.Start("mono", """" & GetType(Form1).Assembly.Location & """")
            ' WaitForExit returns False when the process is still running after 5 s, meaning the
            ' window kept it alive.
            Assert.False(program.WaitForExit(5000))
            program.Kill()
        End Using
    End Sub

    ' The formulas of btnGenerate_Click at the defaults (630 nm, 1000 um) and pixel size 5000 nm,
    ' power 0.5, centre 20/15.
    Private Shared Function Expected(x As Integer, y As Integer, linear As Boolean, binary As Boolean, phase As Boolean, inverted As Boolean) As Integer
        Dim k As Double = Math.PI / (2 * 1000000L * 630 + (630 ^ 2) / 2)
        ' Linear plates use only the signed x offset, while radial plates use the distance from
        ' the centre; at x=20, y=15 both give d=0.
        Dim d As Double = If(linear, 5000.0 * (x - 20), ((5000.0 * (x - 20)) ^ 2 + (5000.0 * (y - 15)) ^ 2) ^ 0.5)
        Dim sign As Integer = If(inverted, -1, 1)
        ' At d=0, cos gives 1, so v is 1 (255) normally and 0 when inverted.
        Dim v As Double = 0.5 + sign * 0.5 * Math.Cos(k * d ^ 2)
        If phase Then
            ' p is the phase in whole turns; its fractional part gives a sawtooth that the power
            ' 0.5 then reshapes, and inversion flips it to 1 minus that value.
            Dim p As Double = k * d ^ 2 / (2 * Math.PI)
            v = If(inverted, 1, 0) + sign * (p - Math.Floor(p)) ^ 0.5
        End If
        ' The threshold is strict: a value of exactly 0.5 becomes 0.
        If binary Then v = If(v > 0.5, 1, 0)
        ' CShort rounds to the nearest integer, with ties going to even; the result stays within 0
        ' to 255.
        Return CShort(255 * v)
    End Function

    <Theory>
    <InlineData(False, False, False, False)>
    <InlineData(True, False, False, False)>
    <InlineData(False, True, False, False)>
    <InlineData(False, False, True, True)>
    Public Sub GenerateDrawsTheZonePlate(linear As Boolean, binary As Boolean, phase As Boolean, inverted As Boolean)
        If linear Then form.radTypeLinear.PerformClick()
        If binary Then form.radOutputBinary.PerformClick()
        form.chkFresnel.Checked = phase
        form.chkInverted.Checked = inverted
        ' A slider value of 5 is the power 0.5 that Expected uses.
        form.trkPower.Value = 5
        Generate(40, 30)

        Dim image As Bitmap = form.picResult.Image
        Assert.Equal(New Size(40, 30), image.Size)
        For x = 0 To 39
            For y = 0 To 29
                ' Only the red channel is compared, for every pixel.
                Assert.Equal(Expected(x, y, linear, binary, phase, inverted), image.GetPixel(x, y).R)
            Next
        Next
        Assert.True(form.ProgressBar1.Value > 90 AndAlso form.btnSave.Enabled AndAlso form.btnWriteFiles.Enabled)
    End Sub

    <Theory>
    <InlineData(0, "zone.png", "Png")>
    <InlineData(1, "zone.bmp", "Bmp")>
    <InlineData(2, "zone.jpg", "Jpeg")>
    Public Sub SaveWritesTheChosenType(type As Integer, name As String, format As String)
        Generate(40, 30)
        Answer(Sub(dialog)
                   Dim boxes = dialog.Controls.OfType(Of ComboBox)()
                   ' The type and name boxes are told apart by their current text, and the type
                   ' index follows the order of the InlineData rows.
                   boxes.First(Function(b) b.Text = "Png Image").SelectedIndex = type
                   boxes.First(Function(b) b.Text = "Untitled").Text = Path.Combine(folder, name)
                   Click(dialog, "Save")
               End Sub)
        form.btnSave.PerformClick()

        Dim image As Bitmap = form.picResult.Image
        Using saved As New Bitmap(Path.Combine(folder, name))
            ' The ImageFormat property is looked up by name and compared by Guid, because
            ' RawFormat is a separate instance.
            Assert.Equal(CType(GetType(Imaging.ImageFormat).GetProperty(format).GetValue(Nothing), Imaging.ImageFormat).Guid, saved.RawFormat.Guid)
            For x = 0 To 39
                For y = 0 To 29
                    ' JPEG is lossy, so for it only the file format is checked.
                    If format <> "Jpeg" Then Assert.Equal(image.GetPixel(x, y).R, saved.GetPixel(x, y).R)
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ControlsFollowEachOther()
        form.chkFresnel.Checked = True
        Assert.True(form.trkPower.Enabled)
        Press(form.trkPower, Keys.Left)
        ' The expected text uses CStr, so its decimal separator follows the current culture.
        Assert.Equal("Power:" & CStr(0.9), form.lblPower.Text)

        form.radOutputBinary.PerformClick()
        Assert.True(form.trkBinaryThreshold.Enabled)
        ' The Booleans are joined with Or, so every control's state is evaluated, and all of them
        ' must be off.
        Assert.False(form.chkFresnel.Enabled Or form.chkFresnel.Checked Or form.trkPower.Enabled Or form.lblPower.Enabled)
        Press(form.trkBinaryThreshold, Keys.Right)
        Assert.Equal("60", form.lblPerc.Text)

        form.radOuptutGrayScales.PerformClick()
        Assert.False(form.trkBinaryThreshold.Enabled)
        ' After the slider was moved in binary mode, returning to grayscale resets it to 5.
        Assert.Equal(5, form.trkBinaryThreshold.Value)
        Assert.True(form.chkFresnel.Enabled And form.trkPower.Enabled And form.lblPower.Enabled)

        form.chkIntensityCorrection.Checked = True
        Assert.True(form.txtIntensitySphere.Enabled And form.txtIntensityRange.Enabled)
        form.chkIntensityCorrection.Checked = False
        Assert.False(form.txtIntensitySphere.Enabled Or form.txtIntensityRange.Enabled)
    End Sub

    ' 100 x 80 chopped 50 x 40 fits exactly; chopped 40 x 30, the last column and row of tiles
    ' are partial, and what lies beyond the image stays empty.
    <Theory>
    <InlineData(50, 40, 4)>
    <InlineData(40, 30, 9)>
    Public Sub WriteFilesChopsIntoNamedTiles(width As Integer, height As Integer, count As Integer)
        Generate(100, 80)
        form.txtSplitSizeX.Text = width
        form.txtSplitSizeY.Text = height
        ChooseFolder()
        ' The tile count is the rounded-up tiles per axis multiplied together: 100/40 gives 3 and
        ' 80/30 gives 3, so 9.
        Assert.Equal($"Created {count} files", Message(AddressOf form.btnWriteFiles.PerformClick))

        Dim image As Bitmap = form.picResult.Image
        Assert.Equal(count, Directory.GetFiles(folder).Length)
        For offsetX = 0 To 99 Step width
            For offsetY = 0 To 79 Step height
                ' Each offset is written as six digits followed by 000; for example, an x offset
                ' of 40 becomes 000040000.
                Using tile As New Bitmap(Path.Combine(folder, $"{offsetX:000000}000_{offsetY:000000}000_100.png"))
                    For x = 0 To width - 1
                        For y = 0 To height - 1
                            ' Pixels of a partial tile that lie past 100 x 80 must be fully
                            ' transparent black. The tile at 80/60, for instance, is empty from
                            ' x=20 on.
                            Assert.Equal(If(offsetX + x < 100 AndAlso offsetY + y < 80, image.GetPixel(offsetX + x, offsetY + y), Color.FromArgb(0)), tile.GetPixel(x, y))
                        Next
                    Next
                End Using
            Next
        Next
    End Sub

    ' The gain of btnWrite_Click, 1 - R·S / (255·(S + d²)), with d in tile pixels from the tile centre.
    <Fact>
    Public Sub WriteFilesCorrectsTheCentralIntensity()
        Generate(100, 80)
        ' With one tile covering the whole image, the tile centre is the image centre, 50/40.
        form.txtSplitSizeX.Text = "100"
        form.txtSplitSizeY.Text = "80"
        form.chkIntensityCorrection.Checked = True
        form.txtIntensitySphere.Text = "1000"
        ChooseFolder()
        Message(AddressOf form.btnWriteFiles.PerformClick)

        Dim image As Bitmap = form.picResult.Image
        Using tile As New Bitmap(Path.Combine(folder, "000000000_000000000_100.png"))
            For x = 0 To 99
                For y = 0 To 79
                    Dim d As Double = ((x - 50) ^ 2 + (y - 40) ^ 2) ^ 0.5
                    ' With R=100 and S=1000, the gain is about 0.608 at the centre (d=0) and about
                    ' 0.923 at a corner, where d² is 4100. Assigning the result to Integer rounds
                    ' it.
                    Dim value As Integer = 255 * (image.GetPixel(x, y).GetBrightness() * (1 - 100 * 1000 / (255 * (1000 + d ^ 2))))
                    Assert.Equal(value, tile.GetPixel(x, y).R)
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub WriteFilesRefusesWithoutFolderOrWithNegativeCorrection()
        Generate(40, 30)
        ' With no folder chosen yet, the refusal is checked only by how its message starts.
        Assert.StartsWith("A folder fo saving files is not selected", Message(AddressOf form.btnWriteFiles.PerformClick))

        ChooseFolder()
        form.chkIntensityCorrection.Checked = True
        form.txtIntensityRange.Text = "-1"
        Assert.Equal("Intensity range and sphere cannot be negative in this software version", Message(AddressOf form.btnWriteFiles.PerformClick))
        ' The refused write must leave the chosen folder empty.
        Assert.Empty(Directory.GetFiles(folder))
    End Sub
End Class
