''' <summary>
''' Drives Form1 through its buttons, radio buttons, text boxes and timer handlers, while buffers of
''' samples are handed to AudioIn with Feed after StopRecorder. Each test then checks the results in
''' AudioIn, the form's labels and pictures, or the shared memory map. The stub WaveLib recorder
''' stands in for the sound card, so device and sample-rate choices are tested against the WAV files
''' listed in WAVELIB_DEVICES. Module state such as AudioIn, TotalSeconds and OverRangePulses
''' carries over between calls, so the tests compare against values read at their start where
''' needed.
''' </summary>
Public Class AcquisitionTests

    <Fact>
    Public Sub StartMeasure_CountsPulsesByHeight_RunPausesAndResumes()
        Dim f As Form1 = App()
        StopRecorder()
        f.ToolStripButton_StartMeasure.PerformClick()
        Assert.True(f.ToolStripButton_Run.Checked)
        Dim counter As Int32 = AudioIn.Counter
        ' CInt(8000 × 0.04) = 320 and CInt(16000 × 0.04) = 640, so bin 320 gets two pulses and bin
        ' 640 gets one.
        Feed(Pulses(8000, 8000, 16000))                ' 1000 bins: gain 0.04
        Assert.Equal(2, AudioIn.Bins(320))
        Assert.Equal(1, AudioIn.Bins(640))
        Handler(f, "Timer1Sec_Tick")
        Assert.Equal("1", f.lbl_TotalSeconds.Text)
        Assert.Equal("3", f.lbl_TotalPulses.Text)
        ' Three pulses in one second; the expected text uses the current culture's decimal mark,
        ' as the label does.
        Assert.Equal(3.0.ToString("0.0"), f.lbl_PulsesPerSec.Text)

        ' Unchecking Run stops FindPulse, so the fed pulse is not counted and bin 320 stays at 2.
        f.ToolStripButton_Run.PerformClick()
        Feed(Pulses(8000))
        Assert.Equal(2, AudioIn.Bins(320))
        f.ToolStripButton_Run.PerformClick()
        Feed(Pulses(8000))
        Assert.Equal(3, AudioIn.Bins(320))

        ' A new measurement clears the bins, TotalPulses and the seconds, but Counter keeps
        ' running: 3 pulses before the pause and 1 after it.
        f.ToolStripButton_StartMeasure.PerformClick()
        Assert.Equal(0, AudioIn.Bins(320))
        Assert.Equal(0, AudioIn.TotalPulses)
        Assert.Equal(0, TotalSeconds)
        Assert.Equal(counter + 4, AudioIn.Counter)
    End Sub

    <Fact>
    Public Sub TriggerDeadTimeAndNeg_DecideWhatIsCounted()
        Dim f As Form1 = App()
        StopRecorder()
        f.ToolStripButton_StartMeasure.PerformClick()
        Feed(Pulses(600))                               ' under the 20 mV trigger (655)
        Assert.Equal(0, AudioIn.TotalPulses)
        ' The trigger becomes 10 × 32.768 = 327.68, so 600 now rises above it and lands in bin
        ' CInt(600 × 0.04) = 24.
        f.tk_TriggerLevel.Value = 10
        Handler(f, "tk_TriggerLevel_Scroll")
        Feed(Pulses(600))
        Assert.Equal(1, AudioIn.Bins(24))

        Dim twin(99) As Int16                           ' two rises 10 samples apart
        twin(50) = 8000 : twin(60) = 8000
        ' 400 × 48000 / 1000000 = 19.2, which CLng makes 19 samples. The second rise comes 10
        ' samples after the first start, so it is refused.
        Feed(twin)                                      ' dead time 400 uS = 19 samples
        Assert.Equal(1, AudioIn.Bins(320))
        f.tk_DeadTime.Value = 1
        Handler(f, "tk_DeadTime_Scroll")
        Feed(twin)
        ' With the shorter dead time, both rises count and add 2.
        Assert.Equal(3, AudioIn.Bins(320))

        ' With NEG off, a negative pulse never rises above the trigger.
        Feed(Pulses(-8000))
        Assert.Equal(3, AudioIn.Bins(320))
        f.btn_NegPulses.PerformClick()
        Assert.Equal(0, AudioIn.TotalPulses)            ' the polarity change clears the histogram
        ' NegPulses flips the sign, so -8000 counts as 8000 and lands in bin 320.
        Feed(Pulses(-8000))
        Assert.Equal(1, AudioIn.Bins(320))
    End Sub

    ''' <summary>
    ''' Peak and Vu are on the sample scale (full scale 32768 and 65536); Noise is the mean absolute
    ''' sample. Each row sets one condition.
    ''' </summary>
    <Theory>
    <InlineData(10000.0F, 30000.0F, 300.0F, "Negative pulses, press the ""NEG"" button")>
    <InlineData(32600.0F, 40000.0F, 300.0F, "Too much signal, reduce mixer volume")>
    <InlineData(1000.0F, 1000.0F, 300.0F, "No audio signal")>
    <InlineData(5000.0F, 6000.0F, 300.0F, "Too low signal, increase mixer volume")>
    <InlineData(16000.0F, 20000.0F, 1000.0F, "Too much noise, increase the trigger level")>
    <InlineData(16000.0F, 20000.0F, 100.0F, "Trigger is too high, decrease the trigger level")>
    <InlineData(16000.0F, 20000.0F, 300.0F, "Signal is OK")>
    Public Sub SignalCheck_GivesTheMessageThatFitsTheInput(ByVal Peak As Single, ByVal Vu As Single, ByVal Noise As Single, ByVal Message As String)
        Dim f As Form1 = App()
        StopRecorder()
        f.ToolStripButton_Run.Checked = True
        SetField(f, "PeakMeterValue", Peak)
        AudioIn.VuMeter = Vu
        AudioIn.NoiseMeter = Noise
        Handler(f, "Timer1Sec_Tick")
        Assert.Equal(Message, f.StatusLabel1.Text)
    End Sub

    <Fact>
    Public Sub Meters_FollowTheInput_AndThePeakHoldDecays()
        Dim f As Form1 = App()
        StopRecorder()
        f.ToolStripButton_Run.Checked = True
        SetField(f, "PeakMeterValue", 0.0F)
        SetField(f, "PeakMeterCounter", 0)
        AudioIn.PeakMeter = 0
        Dim buffer(99) As Int16
        buffer(10) = 20000 : buffer(11) = -4000
        Feed(buffer)
        Handler(f, "Timer100mS_Tick")
        Dim area As Int32 = f.Pbox3.ClientSize.Width * f.Pbox3.ClientSize.Height
        ' The peak bar is 20000 / 32768 ≈ 0.61 of the box, and the VU bar is 20000 − (−4000) =
        ' 24000 over 65536 ≈ 0.37.
        Assert.InRange(CountColor(f.Pbox3.Image, Color.LimeGreen), area * 0.6, area * 0.62)     ' 20000 / 32768
        Assert.InRange(CountColor(f.pBox2.Image, Color.LimeGreen), area * 0.36, area * 0.38)    ' 24000 / 65536
        Assert.True(CountColor(f.Pbox1.Image, Color.Red) > 0)                                 ' trigger marker

        For i As Int32 = 1 To 11                        ' the hold expires: 20000 x 0.7 = 14000
            Handler(f, "Timer100mS_Tick")
        Next
        Assert.Equal(0, AudioIn.PeakMeter)
        buffer(10) = 15000
        Feed(buffer)
        Handler(f, "Timer100mS_Tick")
        ' The hold has expired, so the new peak of 15000 / 32768 ≈ 0.46 shows.
        Assert.InRange(CountColor(f.Pbox3.Image, Color.LimeGreen), area * 0.45, area * 0.47)

        Dim over As Int32 = OverRangePulses
        ' A sample at full positive scale counts as one over-range pulse after two ticks.
        buffer(10) = 32767
        Feed(buffer)
        Handler(f, "Timer100mS_Tick")
        Handler(f, "Timer100mS_Tick")
        Assert.Equal(over + 1, OverRangePulses)
    End Sub

    <Fact>
    Public Sub InputDeviceAndSampleRate_RestartTheAudio()
        Dim f As Form1 = App()
        Dim good As Color = f.GroupBox_OutputSlots.BackColor
        f.txt_InputDevice.Text = "4"                    ' one device: pulled back to 0
        Assert.Equal("0", f.txt_InputDevice.Text)
        Assert.Equal(good, f.GroupBox_AudioInput.BackColor)

        ' The stub refuses any rate other than the WAV file's own, so 96000 fails, a message box
        ' appears and the group turns OrangeRed.
        Assert.True(WithMessageBoxesClosed(Sub() f.rb_96000.Checked = True) > 0)
        Assert.Equal(Color.OrangeRed, f.GroupBox_AudioInput.BackColor)
        f.rb_48000.Checked = True
        Assert.Equal(good, f.GroupBox_AudioInput.BackColor)

        Dim devices As String = Environment.GetEnvironmentVariable("WAVELIB_DEVICES")
        ' With the variable empty, the stub reports no devices and the form falls back to "-1".
        Environment.SetEnvironmentVariable("WAVELIB_DEVICES", "")
        WithMessageBoxesClosed(Sub() f.txt_InputDevice.Text = "2")
        Assert.Equal("-1", f.txt_InputDevice.Text)
        Environment.SetEnvironmentVariable("WAVELIB_DEVICES", devices)
        f.txt_InputDevice.Text = "0"
        Assert.Equal(good, f.GroupBox_AudioInput.BackColor)
    End Sub

    <Fact>
    Public Sub OutputSlots_HoldCounterAndMeter_NegativeSlotWritesNothing()
        Dim f As Form1 = App()
        StopRecorder()
        f.ToolStripButton_Run.Checked = True
        f.txt_SlotCounter.Text = "3"
        ' Slot n sits at byte offset 4 × n, so slot 3 is read at offset 12 and slot 1 at offset 4.
        ' A slot of -1 means no write, so the -7 placed there beforehand must survive.
        f.txt_SlotMeter.Text = "-1"
        ' Opens the same backing file by path to read what the form wrote.
        Using other = IO.MemoryMappedFiles.MemoryMappedFile.CreateFromFile(MMF1.FileName, IO.FileMode.Open),
              view = other.CreateViewAccessor
            view.Write(4, -7.0F)
            Feed(Pulses(8000))
            Handler(f, "Timer100mS_Tick")
            Assert.Equal(CSng(AudioIn.Counter), view.ReadSingle(12))
            Assert.Equal(-7.0F, view.ReadSingle(4))
            f.txt_SlotMeter.Text = "1"
            Handler(f, "Timer100mS_Tick")
            ' The meter slot holds VuMeter / 65.53, so a full 65536 swing reads about 1000.
            Assert.Equal(AudioIn.VuMeter / 65.53F, view.ReadSingle(4))
        End Using
    End Sub

    <Fact>
    Public Sub BinsChoice_SetsGainAndClearsTheHistogram()
        Dim f As Form1 = App()
        StopRecorder()
        f.ToolStripButton_StartMeasure.PerformClick()
        Feed(Pulses(8000))
        f.rb_Bins500.Checked = True
        ' At 500 bins the gain is 0.02, so 8000 lands in bin 160.
        Assert.Equal(0.02F, AudioIn.AudioGain)
        Assert.Equal(0, AudioIn.TotalPulses)
        Feed(Pulses(8000))
        Assert.Equal(1, AudioIn.Bins(160))
    End Sub

End Class
