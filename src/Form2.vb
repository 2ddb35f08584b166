''' <summary>
''' Pulse view: the last pulse that AudioIn found, with the trigger level line.
''' </summary>
Public Class Form2

    ''' <summary>
    ''' Redraws only while the form is visible, so a hidden pulse view costs no drawing.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        If Visible Then DrawPulse()
    End Sub

    ''' <summary>
    ''' For example, an AudioGain of 0.04 puts full scale at bin 1310.72, and the title shows that
    ''' bin's energy.
    ''' </summary>
    Friend Sub SetProps()
        ' Full scale is a sample of 32768; its energy follows the calibration.
        Text = "Pulses - full scale " & Spectrometer.BinToEnergy(32768 * AudioIn.AudioGain).ToString("0 KeV")
    End Sub

    Friend Sub DrawPulse()
        Dim w As Int32 = PBox_Pulse.ClientSize.Width, h As Int32 = PBox_Pulse.ClientSize.Height
        If w < 2 OrElse h < 2 Then Return
        Dim bmp As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.Black)
            ' The line is measured up from the bottom as a fraction of full scale. A 20 mV trigger
            ' is sample 655, which puts it about 2% of the height above the bottom.
            Dim trigger As Single = h - AudioIn.TriggerSample / 32768 * h
            g.DrawLine(Pens.Red, 0, trigger, w, trigger)
            Dim pulse As Int16() = AudioIn.ScopeSamples
            If pulse.Length > 1 Then
                Dim pts(pulse.Length - 1) As PointF
                For i As Int32 = 0 To pulse.Length - 1
                    ' ScopeSamples is set only when it holds SCOPE_LENGTH samples, so the points
                    ' run across the full width. Samples below zero plot under the bottom edge.
                    pts(i) = New PointF(CSng(i * w / (cAudioIn.SCOPE_LENGTH - 1)), h - CSng(pulse(i) / 32768 * h))
                Next
                g.DrawLines(Pens.LimeGreen, pts)
            End If
        End Using
        ShowImage(PBox_Pulse, bmp)
    End Sub

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        SetProps()
    End Sub

End Class
