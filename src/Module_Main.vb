Module Module_Main

    Friend Const MAX_BIN_INDEX As Int32 = 2047      ' 32768 x the largest AudioGain (0.06) stays under it

    Friend AudioIn As New cAudioIn
    Friend Spectrometer As New cSpectrometer
    Friend MMF1 As New cMMF("SolriVan_Slots", 256)

    Friend TotalSeconds As Int32
    Friend OverRangePulses As Int32

    Friend DBG As Boolean
    Friend FWHM_SetBase As Boolean
    Friend USE_Spectrum As Boolean
    Friend DocsDir As String = "Docs"
    Friend ExtraDir As String = "Extra"

    '=======================================================================================
    '  VERTICAL METER: a bar from the bottom (Value 0..1) and a marker line (Marker 0..1)
    '=======================================================================================
    Friend Sub VuMeter_Vertical(ByVal pbox As PictureBox, ByVal Value As Single, ByVal Marker As Single)
        Dim w As Int32 = Math.Max(pbox.ClientSize.Width, 1)
        Dim h As Int32 = Math.Max(pbox.ClientSize.Height, 1)
        Dim bmp As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.Black)
            Dim bar As Int32 = CInt(h * Math.Min(Math.Max(Value, 0), 1))
            g.FillRectangle(Brushes.LimeGreen, 0, h - bar, w, bar)
            If Marker > 0 Then
                Dim y As Int32 = h - CInt(h * Math.Min(Marker, 1))
                g.DrawLine(Pens.Red, 0, y, w, y)
            End If
        End Using
        ShowImage(pbox, bmp)
    End Sub

    ''' <summary>Puts a new picture into a PictureBox and frees the one it replaces.</summary>
    Friend Sub ShowImage(ByVal pbox As PictureBox, ByVal bmp As Bitmap)
        Dim old As Image = pbox.Image
        pbox.Image = bmp
        If old IsNot Nothing Then old.Dispose()
    End Sub

End Module
