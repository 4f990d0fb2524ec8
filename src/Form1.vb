''' <summary>
''' Builds a gray pattern whose phase grows with the square of the distance from a chosen center,
''' either circular or varying along X only. It can save the pattern whole or cut it into fixed-size
''' PNG tiles. The Generate handler stores the parsed inputs in fields and fills a new bitmap pixel
''' by pixel, then keeps it in both theBMP and the picture box. Only after that are Save and Write
''' enabled. The Write handler tiles theBMP into the folder chosen earlier through the folder
''' button, optionally applying a radial brightness correction to each tile. Checkbox, radio and
''' slider handlers keep the dependent controls enabled or disabled to match one another.
''' </summary>
Public Class Form1

    Dim dGratingConstant As Double
    Dim Pi As Double = Math.PI
    Dim sStoreFolder As String
    ''' <summary>
    ''' Holds the last generated bitmap; the Write handler tiles it, and Generate disposes the
    ''' previous one when replacing it.
    ''' </summary>
    Dim theBMP As Bitmap
    Private cPlateType As Char
    Private iImageSizeX As Integer
    Private iImageSizeY As Integer
    Private iPatternCenterX As Integer
    Private iPatternCenterY As Integer
    Private iPixelSize As Integer
    Private iDiffactionOrder As Int64
    Private iWaveLength As Int64
    ''' <summary>
    ''' Holds 1000 times the entered focal distance, rounded to a whole number when the Double is
    ''' stored in Int64.
    ''' </summary>
    Private iFocalDistance As Int64
    Private cOutputType As Char

    ''' <summary>
    ''' iInverted and iOffset together flip the profile: 1 and 0 keep a value v, while -1 and 1 give
    ''' 1 - v, so the result stays within 0 to 1 either way.
    ''' </summary>
    Private iInverted As Short
    Private iOffset As Short

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnGenerate_Click(sender As Object, e As EventArgs) Handles btnGenerate.Click
        Dim dTempValueDouble As Double

        Dim iTempX As Integer
        Dim iTempY As Integer

        Dim dDistance As Double
        If radTypeSpherical.Checked Then
            cPlateType = "S"
        ElseIf radTypeLinear.Checked Then
            cPlateType = "L"
        End If

        iImageSizeX = CType(txtImageSizeX.Text, Integer)
        iImageSizeY = CType(txtImageSizeY.Text, Integer)
        iPatternCenterX = CType(txtPatternCenterX.Text, Integer)
        iPatternCenterY = CType(txtPatternCenterY.Text, Integer)

        iPixelSize = CType(txtPixelSize.Text, Integer)
        iWaveLength = CType(txtWaveLength.Text, Int64)
        iFocalDistance = 1000 * (CType(txtFocalDistance.Text, Double))

        If radOuptutGrayScales.Checked Then
            cOutputType = "G"
        ElseIf radOutputBinary.Checked Then
            cOutputType = "B"
        End If

        If chkInverted.Checked Then
            iInverted = -1
            iOffset = 1
        Else
            iInverted = 1
            iOffset = 0
        End If

        Dim oTempbitmap As New Bitmap(iImageSizeX, iImageSizeY)

        ' Example: a focal entry of 1 and a wavelength of 500 give Pi / (2*1000*500 + 500^2/2) =
        ' Pi / 1,125,000, about 2.79e-6.
        dGratingConstant = Pi / (2 * iFocalDistance * iWaveLength + (iWaveLength ^ 2) / 2)

        Dim sTempTauValue As Short

        ' Spherical plates depend on the offset in both axes, so every pixel is computed; the
        ' linear branch needs only one value per column.
        If cPlateType = "S" Then
            For iTempX = 0 To iImageSizeX - 1
                For iTempY = 0 To iImageSizeY - 1

                    ' The pixel size times the offset is an Integer product formed before it is
                    ' squared. It must stay within Integer range.
                    dDistance = ((iPixelSize * (iTempX - iPatternCenterX)) ^ 2 + (iPixelSize * (iTempY - iPatternCenterY)) ^ 2) ^ 0.5

                    If chkFresnel.Checked Then
                        ' Dividing by 2*Pi counts whole phase cycles; the fractional part kept
                        ' below is a sawtooth from 0 to 1 that restarts each cycle, raised to the
                        ' slider value over 10. Example: dTemp 2.3 with the slider at 10 gives
                        ' 0.3, or 0.7 when inverted.
                        Dim dTemp As Double = dGratingConstant * dDistance ^ 2 / (2 * Pi)

                        dTempValueDouble = (iOffset + iInverted * (dTemp - Int(dTemp)) ^ (trkPower.Value / 10))
                    Else
                        ' Without the sawtooth the profile is a smooth cosine of the phase,
                        ' ranging from 0 to 1; inversion subtracts the cosine term instead of
                        ' adding it.
                        dTempValueDouble = 0.5 + iInverted * 0.5 * Math.Cos(dGratingConstant * dDistance ^ 2)
                    End If

                    If radOutputBinary.Checked Then
                        ' The slider value over 10 is the cut level, so the default 5 sends values
                        ' above 0.5 to white and the rest to black.
                        If dTempValueDouble > 0.1 * trkBinaryThreshold.Value Then dTempValueDouble = 1 Else dTempValueDouble = 0

                    End If

                    ' The 0 to 1 value becomes a 0 to 255 gray level, and conversion to Short
                    ' rounds it. For example, 0.3 gives 76.5, which banker's rounding turns into
                    ' 76.
                    sTempTauValue = 255 * dTempValueDouble
                    oTempbitmap.SetPixel(iTempX, iTempY, Color.FromArgb(255, sTempTauValue, sTempTauValue, sTempTauValue))

                Next iTempY
                ' The bar is updated once per column from the column index, so it climbs toward
                ' 100 as columns are filled.
                ProgressBar1.Value = 100 * iTempX / iImageSizeX
            Next iTempX

        ElseIf cPlateType = "L" Then
            For iTempX = 0 To iImageSizeX - 1


                ' Only the horizontal offset counts; its sign is lost when it is squared below.
                dDistance = iPixelSize * (iTempX - iPatternCenterX)

                If chkFresnel.Checked = True Then
                    Dim dTemp As Double = dGratingConstant * dDistance ^ 2 / (2 * Pi)
                    dTempValueDouble = (iOffset + iInverted * (dTemp - Int(dTemp)) ^ (trkPower.Value / 10))
                Else
                    dTempValueDouble = 0.5 + 0.5 * iInverted * Math.Cos(dGratingConstant * dDistance ^ 2)
                End If

                If radOutputBinary.Checked Then
                    If dTempValueDouble > 0.1 * trkBinaryThreshold.Value Then dTempValueDouble = 1 Else dTempValueDouble = 0

                End If

                sTempTauValue = 255 * dTempValueDouble

                ' The one value computed above for this column is painted into every row of it.
                For iTempY = 0 To iImageSizeY - 1

                    oTempbitmap.SetPixel(iTempX, iTempY, Color.FromArgb(255, sTempTauValue, sTempTauValue, sTempTauValue))

                Next iTempY
                ProgressBar1.Value = 100 * iTempX / iImageSizeX
            Next iTempX
        End If



        ' The picture box is switched to the new bitmap before the old one is disposed, so it
        ' never holds a disposed image. Afterwards picResult and theBMP share the same bitmap.
        picResult.Image = oTempbitmap
        If theBMP IsNot Nothing Then theBMP.Dispose()
        theBMP = oTempbitmap
        btnSave.Enabled = True
        btnWriteFiles.Enabled = True

    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim tmbRead As Bitmap
        ' Saves whatever the picture box shows, which after a generate is the same bitmap as
        ' theBMP.
        tmbRead = CType(picResult.Image, Drawing.Bitmap)


        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.Filter = "Png Image|*.png|Bmp Image|*.bmp|Jpg Image|*.jpg"
        saveFileDialog1.FileName = "Untitled"
        If (saveFileDialog1.ShowDialog() = DialogResult.OK) Then

            ' FilterIndex counts from 1 in the order of the Filter string; any other index falls
            ' through to JPEG.
            If (saveFileDialog1.FilterIndex = 1) Then
                tmbRead.Save(saveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Png)
            ElseIf (saveFileDialog1.FilterIndex = 2) Then
                tmbRead.Save(saveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
            Else
                tmbRead.Save(saveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
            End If

        End If
        saveFileDialog1.Dispose()

    End Sub

    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWriteFiles.Click
        Dim iSplitSizeX As Integer = Int32.Parse(txtSplitSizeX.Text)
        Dim iSplitSizeY As Integer = Int32.Parse(txtSplitSizeY.Text)
        Dim dDistanceFromCenter As Double
        Dim iIntensityRange As Integer

        Dim iTempValue As Integer

        Dim oImageToGenerate As Bitmap = New Bitmap(iSplitSizeX, iSplitSizeY)
        Dim oDestRect As Rectangle = New Rectangle(0, 0, iSplitSizeX, iSplitSizeY)
        ' And evaluates both sides, so both text boxes are converted even when the correction is
        ' off; they must hold numbers.
        If chkIntensityCorrection.Checked = True And (CDec(txtIntensityRange.Text) < 0 Or CDec(txtIntensitySphere.Text) < 0) Then
            MessageBox.Show("Intensity range and sphere cannot be negative in this software version")
        Else

            ' sStoreFolder is set only by the folder button; until then this check fails and the
            ' user is asked to pick a folder.
            If My.Computer.FileSystem.DirectoryExists(sStoreFolder) Then


                Using g As Graphics = Graphics.FromImage(oImageToGenerate)
                    ' The quotients are rounded up, so 1080/1000 gives 2 tiles, the last one
                    ' partial.
                    Dim iNumberOfImagesNeededY As Integer = Math.Ceiling(theBMP.Height / iSplitSizeY)
                    Dim iNumberOfImagesNeededX As Integer = Math.Ceiling(theBMP.Width / iSplitSizeX)
                    Dim i As Integer
                    Dim j As Integer
                    Dim oSourceRect As Rectangle = New Rectangle(0, 0, iSplitSizeX, iSplitSizeY)

                    For i = 0 To iNumberOfImagesNeededY - 1


                        ' Each row of tiles restarts at the left edge, while Y advances only after
                        ' the row is done.
                        oSourceRect.X = 0

                        For j = 0 To iNumberOfImagesNeededX - 1
                            ' The same tile bitmap is reused for every tile, so it is cleared first;
                            ' a partial tile stays empty beyond the image. The correction below
                            ' must run after this draw and before the save.
                            g.Clear(Color.Transparent)
                            g.DrawImage(theBMP, oDestRect, oSourceRect, GraphicsUnit.Pixel)


                            If chkIntensityCorrection.Checked Then
                                Dim dTempValueDouble As Double

                                Dim k As Integer
                                ' The texts are converted implicitly to Integer. The size
                                ' variables below are locals that hide the fields of the same name
                                ' and hold the tile size.
                                Dim iIntensitySphere As Integer = txtIntensitySphere.Text
                                iIntensityRange = txtIntensityRange.Text

                                Dim iImageSizeX As Integer = oImageToGenerate.Width
                                Dim iImageSizeY As Integer = oImageToGenerate.Height
                                For l = 0 To iImageSizeX - 1
                                    For k = 0 To iImageSizeY - 1

                                        ' GetBrightness gives the lightness from 0 to 1, which for
                                        ' these gray pixels equals the channel over 255. Cleared
                                        ' transparent pixels read as 0 and are written back as
                                        ' opaque black.
                                        dTempValueDouble = oImageToGenerate.GetPixel(l, k).GetBrightness
                                        dDistanceFromCenter = ((l - (iImageSizeX / 2)) ^ 2 + (k - (iImageSizeY / 2)) ^ 2) ^ 0.5

                                        ' The factor dims pixels near the tile center most: at
                                        ' distance 0 it is 1 - range/255, and it nears 1 far away.
                                        ' Example: sphere 100, range 51, distance 10 gives 1 -
                                        ' 5100/(255*200) = 0.9. Color.FromArgb takes only 0 to
                                        ' 255, so the factor must stay between 0 and 1.
                                        dTempValueDouble = dTempValueDouble * (1 - ((iIntensityRange * iIntensitySphere) / (255 * (iIntensitySphere + dDistanceFromCenter ^ 2))))
                                        iTempValue = 255 * dTempValueDouble
                                        oImageToGenerate.SetPixel(l, k, Color.FromArgb(255, iTempValue, iTempValue, iTempValue))
                                    Next k
                                Next l

                            End If
                            ' Each name holds the tile's pixel offsets, padded to six digits and
                            ' followed by 000. Example: j=2 and i=1 with 1000-pixel tiles give
                            ' 002000000_001000000_100.png.
                            Dim sTempString As String = FillOutWithZeros(j * iSplitSizeX, 6) + "000_" + FillOutWithZeros(i * iSplitSizeY, 6) + "000_" + "100" + ".png"

                            oImageToGenerate.Save(IO.Path.Combine(sStoreFolder, sTempString), System.Drawing.Imaging.ImageFormat.Png)


                            oSourceRect.X = oSourceRect.X + iSplitSizeX
                        Next
                        oSourceRect.Y = oSourceRect.Y + iSplitSizeY
                    Next


                    MessageBox.Show("Created " + CType(iNumberOfImagesNeededX * iNumberOfImagesNeededY, String) + " files", "Done", MessageBoxButtons.OK,
                                MessageBoxIcon.Information)

                End Using
            Else
                MessageBox.Show("A folder fo saving files is not selected or it does not yet exist." + vbCrLf +
                                "Please browse to a folder first")

            End If
        End If
        ' Disposed on every path through the handler, after the Using block has already released
        ' its Graphics.
        oImageToGenerate.Dispose()

    End Sub

    Private Sub btnChooseFolder_Click(sender As Object, e As EventArgs) Handles btnChooseFolder.Click
        diaFolderBrowser.ShowDialog()

        ' The path is read whichever button closed the dialog, so cancelling keeps the dialog's
        ' previous selection.
        sStoreFolder = diaFolderBrowser.SelectedPath

    End Sub

    ''' <summary>
    ''' Prepends zeros until the text reaches the given length; an integer argument is first
    ''' converted to its string form. Example: 2000 with length 6 gives 002000. Longer text comes
    ''' back unchanged because the loop then runs zero times.
    ''' </summary>
    Private Function FillOutWithZeros(theValue As String, thelength As Integer) As String
        Dim iLenght As Integer = Len(theValue)

        Dim i As Integer

        iLenght = thelength - iLenght

        For i = 0 To iLenght - 1
            theValue = "0" + theValue
        Next i
        Return theValue

    End Function

    Private Sub trkBinaryThreshold_Scroll(sender As Object, e As EventArgs) Handles trkBinaryThreshold.Scroll

        ' Shows the cut level as a percentage, matching the 0.1 factor used in Generate; a slider
        ' value of 5 shows 50.
        lblPerc.Text = 10 * trkBinaryThreshold.Value

    End Sub

    Private Sub chkFresnel_CheckedChanged(sender As Object, e As EventArgs) Handles chkFresnel.CheckedChanged

        ' The exponent affects only the sawtooth profile, so its slider follows this box.
        If chkFresnel.Checked Then
            trkPower.Enabled = True
        Else
            trkPower.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Binary output unchecks and disables the Fresnel box, so binary plates always use the cosine
    ''' profile. Leaving binary resets the threshold slider to 5, that is 0.5.
    ''' </summary>
    Private Sub radOutputBinary_CheckedChanged(sender As Object, e As EventArgs) Handles radOutputBinary.CheckedChanged
        If radOutputBinary.Checked Then
            trkBinaryThreshold.Enabled = True
            lblPower.Enabled = False
            trkPower.Enabled = False
            chkFresnel.Enabled = False
            chkFresnel.Checked = False
        Else
            trkBinaryThreshold.Enabled = False
            lblPower.Enabled = True
            trkPower.Enabled = True
            trkBinaryThreshold.Value = 5
            chkFresnel.Enabled = True
        End If
    End Sub

    Private Sub chkIntensityCorrection_CheckedChanged(sender As Object, e As EventArgs) Handles chkIntensityCorrection.CheckedChanged
        If chkIntensityCorrection.Checked Then
            txtIntensitySphere.Enabled = True
            txtIntensityRange.Enabled = True
        Else
            txtIntensitySphere.Enabled = False
            txtIntensityRange.Enabled = False
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub trkPower_Scroll(sender As Object, e As EventArgs) Handles trkPower.Scroll
        ' The slider holds tenths of the exponent, so a value of 15 shows Power:1.5.
        lblPower.Text = "Power:" & trkPower.Value / 10

    End Sub
End Class
