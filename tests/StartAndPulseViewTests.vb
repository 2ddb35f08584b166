''' <summary>
''' Drives Form1 through a real recording from a WAV file named in WAVELIB_DEVICES, and through the
''' pulse view window. Each test calls App for the default settings and restarts or stops the
''' recorder so that only the intended samples are counted.
''' </summary>
Public Class StartAndPulseViewTests

    <Fact>
    Public Sub Start_LoadsSettings_ThenStartMeasureCountsTheRecording()
        Dim f As Form1 = App()
        Assert.True(Module_SaveLoad.EventsAreEnabled)
        ' App has just restored the defaults, so the labels show 20 mV and 400 uS.
        Assert.Equal("20 mV", f.lbl_TrigLevel_mV.Text)
        Assert.Equal("400 uS", f.lbl_DeadTime.Text)
        Assert.Equal(f.GroupBox_OutputSlots.BackColor, f.GroupBox_AudioInput.BackColor)

        ' A second of the stand-in sound card: pulses of 8000, played in real time.
        Dim second(47999) As Int16
        Dim one As Int16() = Pulses(8000)
        ' 48 pulses, one every 1000 samples, fill the 48000-sample second.
        For p As Int32 = 0 To 47 : Array.Copy(one, 0, second, p * 1000, one.Length) : Next
        ' The old value is kept and put back at the end, so later recorder starts read the earlier
        ' device list.
        Dim devices As String = Environment.GetEnvironmentVariable("WAVELIB_DEVICES")
        Environment.SetEnvironmentVariable("WAVELIB_DEVICES", WriteWav("pulses.wav", second, 48000))
        Assert.True(AudioIn.RecordStart())
        f.ToolStripButton_StartMeasure.PerformClick()
        ' Clearing Pbox1 lets the NotNull check prove that the timers drew into it during the
        ' pump.
        f.Pbox1.Image = Nothing
        Pump(1200)
        StopRecorder()
        Assert.Equal(TotalSeconds.ToString, f.lbl_TotalSeconds.Text)
        Assert.True(TotalSeconds >= 1)
        Assert.NotNull(f.Pbox1.Image)
        ' About 1.2 s of real time allows for timing slack, so 30 to 60 equal pulses are counted,
        ' all of them in bin 320.
        Assert.InRange(AudioIn.TotalPulses, 30, 60)
        Assert.Equal(AudioIn.TotalPulses, AudioIn.Bins(320))
        Environment.SetEnvironmentVariable("WAVELIB_DEVICES", devices)
    End Sub

    <Fact>
    Public Sub ViewPulses_TogglesThePulseView_WhichDrawsTheLastPulse()
        Dim f As Form1 = App()
        StopRecorder()
        f.ToolStripButton_StartMeasure.PerformClick()
        f.ToolStripButton_ViewPulses.PerformClick()
        Dim view As Form2 = Global.SolriVan.My.MyProject.Forms.Form2
        Assert.True(view.Visible)
        ' Samples fed directly bypass the recorder; the 16000 pulse is then drawn in the view.
        Feed(Pulses(16000))
        Pump(300)
        Assert.True(CountColor(view.PBox_Pulse.Image, Color.LimeGreen) > 0)
        Assert.True(CountColor(view.PBox_Pulse.Image, Color.Red) > 0)
        f.ToolStripButton_StartMeasure.PerformClick()  ' clears the view
        Pump(300)
        Assert.Equal(0, CountColor(view.PBox_Pulse.Image, Color.LimeGreen))

        f.ToolStripButton_ViewPulses.PerformClick()
        Assert.False(view.Visible)
        f.ToolStripButton_ViewPulses.PerformClick()
        ' After Form2 closes itself, the button must still show a Form2, read again through
        ' My.Forms.
        view.Close()                                    ' its own close box
        f.ToolStripButton_ViewPulses.PerformClick()
        Assert.True(Global.SolriVan.My.MyProject.Forms.Form2.Visible)
        Global.SolriVan.My.MyProject.Forms.Form2.Visible = False
    End Sub

End Class
