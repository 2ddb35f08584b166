''' <summary>
''' Checks what Spectrometer.Draw puts into Form1's spectrum picture box by reading pixels back from
''' a copy of the image. Drawn redraws and copies the image. TopOf finds the highest pixel of one
''' colour near a bin's x position. ClearBins gives each test a new, stopped measurement with no bin
''' selected. Tests set AudioIn.Bins directly and change settings through controls or their private
''' handlers. They then compare heights or pixel counts rather than whole images.
''' </summary>
Public Class SpectrometerTests

    Private Shared Function Drawn() As Bitmap
        Spectrometer.Draw()
        ' A copy is returned so that pixel reads are unaffected when a later Draw replaces the
        ' shown image.
        Return New Bitmap(Global.SolriVan.My.MyProject.Forms.Form1.PBox_Spectrum.Image)
    End Function
    Private Shared Function TopOf(ByVal bmp As Bitmap, ByVal Bin As Int32, ByVal c As Color) As Int32
        ' BinToX gives the bin's x position. Three columns around its floored value are searched,
        ' because the drawn line may sit one pixel either side.
        Dim x As Int32 = CInt(Math.Floor(Spectrometer.BinToX(Bin)))
        ' Scanning from the top, the first match marks the peak, so a smaller y means a taller
        ' peak. If the colour is absent, the bitmap height is returned, which ranks below any
        ' drawn peak.
        For y As Int32 = 0 To bmp.Height - 1
            For dx As Int32 = -1 To 1
                If bmp.GetPixel(x + dx, y).ToArgb = c.ToArgb Then Return y
            Next
        Next
        Return bmp.Height
    End Function
    Private Shared Sub ClearBins()
        Dim f As Form1 = App()
        StopRecorder()
        ' StartMeasure empties the bins; Run is unchecked, and SelectedBin is reset to -1, the
        ' value the selection test also restores.
        f.ToolStripButton_StartMeasure.PerformClick()
        f.ToolStripButton_Run.Checked = False
        Spectrometer.SelectedBin = -1
    End Sub

    <Fact>
    Public Sub Draw_SmoothsByFilter_WithExtraGridDivisions()
        Dim f As Form1 = App()
        ClearBins()
        ' One single-bin spike of 90 stands beside a 21-bin plateau of 60; unsmoothed, the spike
        ' is higher.
        AudioIn.Bins(300) = 90
        For i As Int32 = 600 To 620
            AudioIn.Bins(i) = 60
        Next
        Dim bmp As Bitmap = Drawn()
        Assert.True(TopOf(bmp, 300, Color.Black) < TopOf(bmp, 610, Color.Black))
        f.tk_Filter.Value = 1                           ' 3 bins: the spike falls to 30
        Handler(f, "tk_Filter_Scroll")
        bmp = Drawn()
        ' Averaged over three bins, the lone 90 becomes 30 while the plateau's middle stays 60, so
        ' the order flips.
        Assert.True(TopOf(bmp, 300, Color.Black) > TopOf(bmp, 610, Color.Black))

        ClearBins()
        bmp = Drawn()
        ' Gainsboro pixels along the row at three eighths of the height count the extra grid lines
        ' crossing it.
        Dim row As Int32 = bmp.Height * 3 \ 8
        Dim extra As Func(Of Int32) = Function() Enumerable.Range(0, bmp.Width).Count(Function(x) bmp.GetPixel(x, row).ToArgb = Color.Gainsboro.ToArgb)
        Assert.Equal(20, extra())                       ' 10 main divisions, 2 extra lines in each
        Spectrometer.Extra_Division = 4
        bmp = Drawn()
        ' Extra_Division 4 gives 10 × 4 lines, up from 10 × 2 with the default of 2.
        Assert.Equal(40, extra())
    End Sub

    <Fact>
    Public Sub Trims_ChangeTheCalibration_LabelsAndPulseViewFollow()
        Dim f As Form1 = App()
        ' With a bin selected, the status bar shows its energy, which must follow the new
        ' calibration.
        Spectrometer.SelectedBin = 100
        f.tk_TrimLeft.Value = 6                         ' 2 KeV
        Handler(f, "tk_TrimLeft_Scroll")
        f.tk_TrimRight.Value = 30                       ' 10 %
        Handler(f, "tk_TrimRight_Scroll")
        ' E = 2 + bin x 2000 / 1000 x 1.1; the 20 mV trigger is bin 655.36 x 0.04
        Assert.Equal(222.0, CDbl(Spectrometer.BinToEnergy(100)), 3)
        ' Both scroll handlers ran, so the status text, the trigger label and the pulse window
        ' title are all recomputed; for bin 100, 2 + 100 × 2 × 1.1 = 222 KeV.
        Assert.Contains("Energy=" & 222.0.ToString("0.0 KeV"), f.StatusLabel2.Text)
        Assert.Equal("60 KeV", f.lbl_TrigLevel_KeV.Text)
        Assert.Equal("Pulses - full scale 2886 KeV", Global.SolriVan.My.MyProject.Forms.Form2.Text)
    End Sub

    <Fact>
    Public Sub LeftClickOrDrag_SelectsABin_EdgesClearTheLabel()
        Dim f As Form1 = App()
        ClearBins()
        AudioIn.Bins(500) = 12
        Dim w As Int32 = f.PBox_Spectrum.ClientSize.Width
        ' A left press at the middle of the plot selects bin 500, whose 12 counts show at 1000
        ' KeV, 2 KeV per bin.
        Handler(f, "PBox_Spectrum_MouseDown", New MouseEventArgs(MouseButtons.Left, 1, w \ 2, 10, 0))
        Assert.Equal(" Selected Bin=500    Energy=" & 1000.0.ToString("0.0 KeV") & "    Samples=12", f.StatusLabel2.Text)
        ' A move with no button held leaves the selection where it is.
        Handler(f, "PBox_Spectrum_MouseMove", New MouseEventArgs(MouseButtons.None, 0, 0, 10, 0))
        Assert.Equal(500, Spectrometer.SelectedBin)
        ' Dragging to the left edge clears the label instead of showing a bin.
        Handler(f, "PBox_Spectrum_MouseMove", New MouseEventArgs(MouseButtons.Left, 0, 0, 10, 0))
        Assert.Equal("", f.StatusLabel2.Text)
        ' Dragging past the right edge clamps the selection to mLastBinIndex and also clears the
        ' label.
        Handler(f, "PBox_Spectrum_MouseMove", New MouseEventArgs(MouseButtons.Left, 0, w + 50, 10, 0))
        Assert.Equal(Spectrometer.mLastBinIndex, Spectrometer.SelectedBin)
        Assert.Equal("", f.StatusLabel2.Text)
        Spectrometer.SelectedBin = -1
    End Sub

    <Fact>
    Public Sub Background_SavedThenSubtractedByMeasuringTime()
        Dim f As Form1 = App()
        ClearBins()
        AudioIn.Bins(300) = 50
        ' TotalSeconds is stored with the background and later scales the subtraction.
        TotalSeconds = 10
        f.btn_SaveAsBkg.PerformClick()
        Assert.True(f.btn_UseBkg.Enabled)
        ' After one Draw, BackgroundSave is false again and Spe holds bin 300's 50 counts.
        Drawn()
        Assert.False(Spectrometer.BackgroundSave)
        Assert.Equal(50.0F, Spectrometer.BG.Spe(300))

        AudioIn.Bins(300) = 100                         ' twice the time, twice the counts: net 0
        AudioIn.Bins(700) = 40
        TotalSeconds = 20
        f.btn_UseBkg.PerformClick()
        Dim bmp As Bitmap = Drawn()
        ' Scaled by 20 / 10, the stored 50 becomes 100 and cancels the new 100, so the net curve
        ' stays at the bottom, while the background curve nears the top.
        Assert.True(TopOf(bmp, 300, Color.Black) > bmp.Height - 3)
        Assert.True(TopOf(bmp, 300, Spectrometer.BGGraph_Color) < 20)
        Dim thin As Int32 = CountColor(bmp, Spectrometer.BGGraph_Color)
        ' A wider background pen must colour more pixels.
        Spectrometer.BGGraph_Width = 3
        Assert.True(CountColor(Drawn(), Spectrometer.BGGraph_Color) > thin)
        f.btn_UseBkg.PerformClick()
    End Sub

    <Fact>
    Public Sub References_OverlayTheExportedFile_ScaledUnlessRaw()
        Dim f As Form1 = App()
        ClearBins()
        DocsDir = IO.Path.Combine(Temp, "refdocs")
        ExtraDir = IO.Path.Combine(Temp, "extra")
        IO.Directory.CreateDirectory(ExtraDir)
        AudioIn.Bins(400) = 5
        ' The export, with header and ';' fields, becomes Reference1, so references are read in
        ' the export's format. Reference2 is deleted so that its button finds no file.
        IO.File.Copy(Module_SaveLoad.SaveHistogramFile(True, ",", ";"), IO.Path.Combine(ExtraDir, "Reference1.txt"), True)
        IO.File.Delete(IO.Path.Combine(ExtraDir, "Reference2.txt"))
        ' After the export, the bins are emptied, so the live spectrum (bin 200 = 10) and the
        ' reference (bin 400 = 5) stay apart.
        f.ToolStripButton_StartMeasure.PerformClick()
        AudioIn.Bins(200) = 10

        f.btn_Reference1.PerformClick()
        f.btn_Reference2.PerformClick()                ' no file: nothing drawn
        Dim bmp As Bitmap = Drawn()
        Dim refColor As Color = Spectrometer.Refs(1).GraphColor
        ' Scaled, the reference peak is drawn near the top, like the live peak.
        Assert.True(TopOf(bmp, 400, refColor) < 20)
        Assert.Equal(0, CountColor(bmp, Spectrometer.Refs(2).GraphColor))
        Spectrometer.mRefRawimport = True               ' 5 counts against a peak of 10: half height
        ' On the live scale, where 10 is full height, the 5 raw counts reach about half height,
        ' within ten pixels.
        Assert.InRange(TopOf(Drawn(), 400, refColor), bmp.Height \ 2 - 10, bmp.Height \ 2 + 10)

        f.btn_Reference1.PerformClick()
        f.btn_Reference2.PerformClick()
    End Sub

End Class
