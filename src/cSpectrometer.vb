''' <summary>
''' Draws the spectrum into Form1.PBox_Spectrum and holds its calibration, the selected bin,
''' the background and the reference spectra.
''' </summary>
Public Class cSpectrometer

    ''' <summary>
    ''' -1 means no bins yet: NumBins is 0 and Draw returns early.
    ''' </summary>
    Friend mLastBinIndex As Int32 = -1
    Friend Filter As Int32                      ' moving average of 2 x Filter + 1 bins
    Friend TrimLeft As Single                   ' energy offset, KeV
    Friend TrimRight As Single                  ' energy gain, percent
    Friend SelectedBin As Int32 = -1            ' -1 = none
    Friend SelectedEnergy As Single

    Friend Extra_Division As Int32 = 2
    Friend BGGraph_Color As Color = Color.Red
    Friend BGGraph_Width As Int32 = 1
    Friend BackgroundSave As Boolean
    Friend BackgroundUse As Boolean
    Friend BG As New cSpectrum

    Friend Reference1 As Boolean
    Friend Reference2 As Boolean
    Friend Reference3 As Boolean
    Friend mRefRawimport As Boolean
    Friend Refs As cSpectrum() = {Nothing, New cSpectrum With {.GraphColor = Color.Blue},
                                  New cSpectrum With {.GraphColor = Color.Magenta},
                                  New cSpectrum With {.GraphColor = Color.DarkCyan}}

    Private Const MAIN_DIVISIONS As Int32 = 10

    Friend Property NumBins As Int32
        Get
            Return mLastBinIndex + 1
        End Get
        Set(ByVal value As Int32)
            mLastBinIndex = value - 1
        End Set
    End Property

    '=======================================================================================
    '  ENERGY CALIBRATION
    '=======================================================================================
    Friend Function BinToEnergy(ByVal Bin As Single) As Single
        ' Spreads 2000 KeV evenly over NumBins, scales that by the TrimRight percent, then adds
        ' the TrimLeft offset. At 1000 bins, bin 320 gives 640 KeV; with TrimRight at 5 it gives
        ' 672 KeV, and with TrimLeft at 10 as well it gives 682 KeV. Bin is a Single, so
        ' fractional bins worked out from pixel positions also map.
        Return TrimLeft + Bin * 2000.0F / NumBins * (1 + TrimRight / 100.0F)
    End Function
    Friend Function GetMinEnergy() As Single
        ' The trigger sample times the gain is the lowest bin a pulse can reach. For example, 20
        ' mV gives 655.36 × 0.04 ≈ bin 26.2, about 52 KeV at 1000 bins.
        Return BinToEnergy(AudioIn.TriggerSample * AudioIn.AudioGain)
    End Function
    Private Function PlotWidth() As Single
        Return Math.Max(Form1.PBox_Spectrum.ClientSize.Width, 1)
    End Function
    Friend Function BinToX(ByVal Bin As Int32) As Single
        Return Bin * PlotWidth() / NumBins
    End Function
    Friend Function XtoEnergy(ByVal X As Single) As Single
        Return BinToEnergy(X * NumBins / PlotWidth())
    End Function
    Friend Sub SetSelectedBinFromX(ByVal X As Int32)
        ' The X position is clamped to 0..mLastBinIndex, and CInt rounds to the nearest bin. At a
        ' width of 500 and 1000 bins, X=250 selects bin 500.
        SelectedBin = Math.Max(0, Math.Min(mLastBinIndex, CInt(X * NumBins / PlotWidth())))
        Form1.ShowSelectedBinData()
    End Sub

    '=======================================================================================
    '  DRAW
    '=======================================================================================
    Friend Sub Draw()
        Dim pbox As PictureBox = Form1.PBox_Spectrum
        Dim w As Int32 = pbox.ClientSize.Width, h As Int32 = pbox.ClientSize.Height
        ' A very small box or fewer than two bins draws nothing and keeps the old picture.
        If w < 2 OrElse h < 2 OrElse mLastBinIndex < 1 Then Return
        ' A one-shot request: the whole bin range and the current seconds are copied, then the
        ' flag clears itself so that later draws leave the background alone.
        If BackgroundSave Then
            For i As Int32 = 0 To MAX_BIN_INDEX
                BG.Spe(i) = AudioIn.Bins(i)
            Next
            BG.RT = TotalSeconds
            BackgroundSave = False
        End If
        ' The background is scaled to the current measuring time.
        Dim bgScale As Single = 0
        ' For example, a 600 s background against a 300 s measurement gives a scale of 0.5.
        ' Without a saved time, bgScale stays 0 and nothing is subtracted.
        If BackgroundUse AndAlso BG.RT > 0 Then bgScale = CSng(TotalSeconds / BG.RT)

        Dim spe(mLastBinIndex) As Single, bgs(mLastBinIndex) As Single
        For i As Int32 = 0 To mLastBinIndex
            bgs(i) = BG.Spe(i) * bgScale
            ' Subtracting can leave negative counts; DrawCurve clips them at zero.
            spe(i) = AudioIn.Bins(i) - bgs(i)
        Next
        spe = Smooth(spe)
        bgs = Smooth(bgs)
        Dim peak As Single = 1
        ' Peak starts at 1, so an empty spectrum does not divide by zero. The scan starts at bin
        ' 1, so bin 0 never sets the vertical scale.
        For i As Int32 = 1 To mLastBinIndex
            peak = Math.Max(peak, Math.Max(spe(i), bgs(i)))
        Next

        Dim bmp As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            DrawGrid(g, w, h)
            If BackgroundUse Then DrawCurve(g, bgs, peak, h, BGGraph_Color, BGGraph_Width)
            DrawCurve(g, spe, peak, h, Color.Black, 1)
            ' Element 0 is a placeholder, so refOn uses the same 1 to 3 numbering as Refs.
            Dim refOn As Boolean() = {False, Reference1, Reference2, Reference3}
            For r As Int32 = 1 To 3
                If refOn(r) AndAlso LoadReference(r) Then
                    Dim refPeak As Single = 1
                    For i As Int32 = 1 To mLastBinIndex
                        refPeak = Math.Max(refPeak, Refs(r).Spe(i))
                    Next
                    ' With mRefRawimport set, the reference is drawn on the measurement's scale
                    ' and its raw counts can be compared. Otherwise each reference is scaled so
                    ' that its own peak fills the height.
                    DrawCurve(g, Refs(r).Spe, If(mRefRawimport, peak, refPeak), h, Refs(r).GraphColor, 1)
                End If
            Next
            ' Bin 0 is never marked, although SetSelectedBinFromX can select it.
            If SelectedBin > 0 Then
                g.DrawLine(Pens.OrangeRed, BinToX(SelectedBin), 0, BinToX(SelectedBin), h)
            End If
        End Using
        ShowImage(pbox, bmp)
    End Sub

    Private Function Smooth(ByVal v As Single()) As Single()
        ' With no filter, the same array comes back instead of a copy.
        If Filter <= 0 Then Return v
        Dim s(v.Length - 1) As Single
        For i As Int32 = 0 To v.Length - 1
            ' The window shrinks at the edges. With Filter 2, bin 0 averages bins 0 to 2 over 3
            ' values, not 5.
            Dim a As Int32 = Math.Max(0, i - Filter), b As Int32 = Math.Min(v.Length - 1, i + Filter)
            For j As Int32 = a To b
                s(i) += v(j)
            Next
            s(i) /= (b - a + 1)
        Next
        Return s
    End Function

    Private Sub DrawCurve(ByVal g As Graphics, ByVal v As Single(), ByVal peak As Single, ByVal h As Int32, ByVal c As Color, ByVal width As Int32)
        Dim pts(mLastBinIndex) As PointF
        For i As Int32 = 0 To mLastBinIndex
            ' Zero counts sit on the bottom pixel row, and peak maps 11 px below the top, which
            ' leaves room for the grid labels.
            pts(i) = New PointF(BinToX(i), h - 1 - Math.Max(v(i), 0) / peak * (h - 12))
        Next
        Using p As New Pen(c, width)
            g.DrawLines(p, pts)
        End Using
    End Sub

    ''' <summary>
    ''' Main lines with their energies, and Extra_Division lighter lines between main lines.
    ''' </summary>
    Private Sub DrawGrid(ByVal g As Graphics, ByVal w As Int32, ByVal h As Int32)
        Dim lines As Int32 = MAIN_DIVISIONS * (Extra_Division + 1)
        For k As Int32 = 1 To lines - 1
            Dim x As Single = CSng(k * w / lines)
            If k Mod (Extra_Division + 1) = 0 Then
                g.DrawLine(Pens.Gray, x, 0, x, h)
                g.DrawString(XtoEnergy(x).ToString("0"), SystemFonts.DefaultFont, Brushes.Gray, x + 1, 1)
            Else
                g.DrawLine(Pens.Gainsboro, x, 0, x, h)
            End If
        Next
        ' Three unlabelled horizontal lines mark the quarters of the height.
        For k As Int32 = 1 To 3
            g.DrawLine(Pens.Gray, 0, CSng(k * h / 4), w, CSng(k * h / 4))
        Next
    End Sub

    ''' <summary>
    ''' Reads ExtraDir's Reference1.txt..Reference3.txt, in the export format: the first number
    ''' of a line is the bin, the last one the counts. A missing file draws nothing.
    ''' </summary>
    Private Function LoadReference(ByVal r As Int32) As Boolean
        Dim file As String = IO.Path.Combine(Application.StartupPath, ExtraDir, "Reference" & r & ".txt")
        If Not IO.File.Exists(file) Then Return False
        ' Read again only when the file has changed.
        If Refs(r).File = file AndAlso Refs(r).DateTime = IO.File.GetLastWriteTime(file) Then Return True
        Refs(r).File = file
        Refs(r).DateTime = IO.File.GetLastWriteTime(file)
        ' Bins that the file does not list read as zero, not as values left over from an earlier
        ' reference.
        Array.Clear(Refs(r).Spe, 0, Refs(r).Spe.Length)
        For Each line As String In IO.File.ReadAllLines(file)
            Dim m As Text.RegularExpressions.MatchCollection = Text.RegularExpressions.Regex.Matches(line, "\d+")
            ' Lines that do not start with a digit, such as a header, are skipped; because m.Count
            ' is checked first, a blank line is never indexed. In "320;640,0;2", the matches are
            ' 320, 640, 0 and 2, so bin 320 gets 2.
            If m.Count < 2 OrElse Not Char.IsDigit(line.TrimStart()(0)) Then Continue For
            Dim bin As Int32 = CInt(m(0).Value)
            ' Bins above the current bin count are stored but not drawn, because DrawCurve stops
            ' at mLastBinIndex.
            If bin <= MAX_BIN_INDEX Then Refs(r).Spe(bin) = CSng(m(m.Count - 1).Value)
        Next
        Return True
    End Function

End Class
