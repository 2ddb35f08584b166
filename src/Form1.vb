' Connects the window's controls to the AudioIn capture and the Spectrometer histogram, and
' reports on the incoming signal. On load it reads the INI settings, turns event handling on,
' copies control values into AudioIn and Spectrometer with Set_Props, and starts recording. After
' that, each control handler returns early while Module_SaveLoad.EventsAreEnabled is false.
' Otherwise it calls Set_Props again, and depending on the setting it restarts the recorder,
' clears the accumulated bins or saves the INI. Two timers drive the display. Every 100 ms one
' writes the counter and meter values to shared memory, draws the level bars with a decaying peak
' hold and redraws the spectrum. Every second the other updates the totals and picks a single
' signal diagnosis.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slot index in MMF1 that receives AudioIn.Counter, read from txt_SlotCounter; a negative
    ''' value turns the write off.
    ''' </summary>
    Private Slot_Counter As Int32
    ''' <summary>
    ''' Slot index in MMF1 that receives the scaled VU level; a negative value turns the write off.
    ''' </summary>
    Private Slot_Meter As Int32
    ''' <summary>
    ''' Count of 100 ms ticks left before the held peak is refreshed and decayed.
    ''' </summary>
    Private PeakMeterCounter As Int32
    ''' <summary>
    ''' Highest peak held for the peak bar, and the level the one-second diagnosis uses; it is
    ''' raised immediately by a new peak and shrinks by 30% after each hold period.
    ''' </summary>
    Private PeakMeterValue As Single

    Friend WithEvents tk_TriggerLevel As TrackBar
    Friend WithEvents tk_DeadTime As System.Windows.Forms.TrackBar
    Friend WithEvents pBox2 As PictureBox
    Friend WithEvents lbl_TrigLevel_KeV As System.Windows.Forms.Label
    Friend WithEvents lbl_DeadTime As System.Windows.Forms.Label
    Friend WithEvents GroupBox_SpectrumData As System.Windows.Forms.GroupBox
    Friend WithEvents btn_UseBkg As CustomControlsLib.MyButton
    Friend WithEvents tk_TrimRight As System.Windows.Forms.TrackBar
    Friend WithEvents btn_NegPulses As CustomControlsLib.MyButton
    Friend WithEvents tk_Filter As System.Windows.Forms.TrackBar
    Friend WithEvents txt_SlotCounter As CustomControlsLib.MyTextBox
    Friend WithEvents txt_SlotMeter As CustomControlsLib.MyTextBox
    Friend WithEvents btn_Reference1 As CustomControlsLib.MyButton
    Friend WithEvents tk_TrimLeft As TrackBar
    Friend WithEvents Pbox3 As PictureBox
    Friend WithEvents Pbox1 As PictureBox
    Friend WithEvents GroupBox_AudioInput As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox_OutputSlots As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_PulsesPerSec As Label
    Friend WithEvents lbl_OverRangePulses As Label
    Friend WithEvents lbl_TotalPulses As Label
    Friend WithEvents btn_Reference2 As CustomControlsLib.MyButton
    Friend WithEvents lbl_TotalSeconds As Label
    Friend WithEvents btn_Reference3 As CustomControlsLib.MyButton
    Friend WithEvents txt_InputDevice As CustomControlsLib.MyTextBox
    Friend WithEvents rb_48000 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_144000 As RadioButton
    Friend WithEvents rb_96000 As RadioButton
    Friend WithEvents rb_192000 As RadioButton
    Friend WithEvents StatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents StatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbl_TrigLevel_mV As System.Windows.Forms.Label
    Friend WithEvents txt_DecimalSeparator As CustomControlsLib.MyTextBox
    Friend WithEvents txt_FieldSeparator As CustomControlsLib.MyTextBox
    Friend WithEvents chk_ExportWithHeader As CheckBox
    Friend WithEvents ToolStripButton_Run As ToolStripButton
    Friend WithEvents rb_Bins1500 As RadioButton
    Friend WithEvents rb_Bins1000 As RadioButton
    Friend WithEvents rb_Bins500 As RadioButton


    '=======================================================================================
    '  START
    '=======================================================================================
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Event handling is switched on only after the INI has been applied, so handlers ignore
        ' any control changes made before this point.
        Module_SaveLoad.IVmode = True
        Module_SaveLoad.SaveLoad_INI("")
        Module_SaveLoad.EventsAreEnabled = True
        ' Set_Props must run before StartAudioReader so the recorder starts with the loaded device
        ' and sample rate.
        Set_Props()
        StartAudioReader()
    End Sub

    Private Sub ToolStripButton_SavePlotAreaImage_Click(sender As Object, e As EventArgs) Handles ToolStripButton_SavePlotAreaImage.Click
        Module_SaveLoad.SavePlotImage()
    End Sub
    Private Sub ToolStripButton_Export_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Export.Click
        ' The exported separators and header option are taken from the controls at click time
        ' rather than from saved settings.
        Module_SaveLoad.SaveHistogramFile(chk_ExportWithHeader.Checked, txt_DecimalSeparator.Text, txt_FieldSeparator.Text)
    End Sub
    Private Sub ToolStripButton_Run_CheckedChanged(sender As Object, e As EventArgs) Handles ToolStripButton_Run.CheckedChanged
        If ToolStripButton_Run.Checked Then
            AudioIn.Enabled = True
        Else
            AudioIn.Enabled = False
        End If
    End Sub
    Private Sub ToolStripButton_StartMeasure_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton_StartMeasure.MouseEnter
        Me.Focus()
    End Sub
    Private Sub ToolStripButton_StartMeasure_Click(sender As Object, e As EventArgs) Handles ToolStripButton_StartMeasure.Click
        ' Clearing first means the new run starts with empty bins, zero seconds and zero pulses;
        ' checking Run then enables AudioIn through its CheckedChanged handler.
        AllBinsToZero()
        ToolStripButton_Run.Checked = True
        GroupBox_SpectrumData.Focus()
    End Sub
    Private Sub ToolStripButton_ViewPulses_Click(sender As Object, e As EventArgs) Handles ToolStripButton_ViewPulses.Click
        If Form2.Visible Then
            Form2.Visible = False
        Else
            Form2.Visible = True
        End If
    End Sub
    Private Sub btn_SaveAsBkg_ClickButtonArea(Sender As Object, e As EventArgs) Handles btn_SaveAsBkg.ClickButtonArea
        ' The Use button becomes available only once a background save has been requested.
        btn_UseBkg.Enabled = True
        Spectrometer.BackgroundSave = True
    End Sub

    Private Sub btn_UseBkg_CheckedChanged(Sender As Object, e As EventArgs) Handles btn_UseBkg.CheckedChanged
        Spectrometer.BackgroundUse = btn_UseBkg.Checked
    End Sub

    Private Sub btn_Reference1_CheckedChanged(Sender As Object, e As EventArgs) Handles btn_Reference1.CheckedChanged
        Spectrometer.Reference1 = btn_Reference1.Checked
    End Sub
    Private Sub btn_Reference2_CheckedChanged(Sender As Object, e As EventArgs) Handles btn_Reference2.CheckedChanged
        Spectrometer.Reference2 = btn_Reference2.Checked
    End Sub
    Private Sub btn_Reference3_CheckedChanged(Sender As Object, e As EventArgs) Handles btn_Reference3.CheckedChanged
        Spectrometer.Reference3 = btn_Reference3.Checked
    End Sub
    '=======================================================================================
    '  SAVE OPTIONS WHEN CHANGED
    '=======================================================================================
    Private Sub Properties_LostFocus(sender As Object, e As EventArgs) Handles tk_TriggerLevel.LostFocus, tk_DeadTime.LostFocus, tk_TrimRight.LostFocus, tk_Filter.LostFocus, txt_SlotCounter.LostFocus, txt_SlotMeter.LostFocus, tk_TrimLeft.LostFocus
        ' Scrolling and typing only update the live values through Set_Props; the INI is written
        ' when one of these controls loses focus.
        Module_SaveLoad.Save_INI("")
    End Sub
    Private Sub btn_NegPulses_CheckedChanged(Sender As Object, e As EventArgs) Handles btn_NegPulses.CheckedChanged
        ' Switching polarity changes which pulses are measured, so the settings are applied and
        ' saved and the old spectrum is discarded.
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        Set_Props()
        Module_SaveLoad.Save_INI("")
        AllBinsToZero()
    End Sub
    Private Sub txt_InputDevice_TextChanged(sender As Object, e As EventArgs) Handles txt_InputDevice.TextChanged
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        Dim InputCount As Int32 = WaveLib.WaveInRecorder.DeviceCount
        ' Keeps the device index below DeviceCount, so with 4 devices an entry of 7 becomes 3;
        ' with no devices at all it becomes -1.
        If txt_InputDevice.NumericValueInteger >= InputCount Then
            txt_InputDevice.NumericValueInteger = InputCount - 1
        End If
        Set_Props()
        StartAudioReader()
        Module_SaveLoad.Save_INI("")
    End Sub

    Private Sub rb_48000_CheckedChanged(sender As Object, e As EventArgs) Handles rb_48000.CheckedChanged
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        ' CheckedChanged fires both for the button being cleared and for the one being set, so
        ' only the newly checked button restarts the recorder.
        If Not rb_48000.Checked Then Return
        Set_Props()
        StartAudioReader()
        Module_SaveLoad.Save_INI("")
    End Sub
    Private Sub rb_96000_CheckedChanged(sender As Object, e As EventArgs) Handles rb_96000.CheckedChanged
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        If Not rb_96000.Checked Then Return
        Set_Props()
        StartAudioReader()
        Module_SaveLoad.Save_INI("")
    End Sub

    Private Sub rb_144000_CheckedChanged(sender As Object, e As EventArgs) Handles rb_144000.CheckedChanged
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        If Not rb_144000.Checked Then Return
        Set_Props()
        StartAudioReader()
        Module_SaveLoad.Save_INI("")
    End Sub
    Private Sub rb_192000_CheckedChanged(sender As Object, e As EventArgs) Handles rb_192000.CheckedChanged
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        If Not rb_192000.Checked Then Return
        Set_Props()
        StartAudioReader()
        Module_SaveLoad.Save_INI("")
    End Sub
    Private Sub rb_Bins500_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Bins500.CheckedChanged
        ' This handler does not test Checked, so it runs for both the button losing and the one
        ' gaining the check; each run reads the same final state, so the bins end up cleared once
        ' the switch is done.
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        Set_Props()
        AllBinsToZero()
    End Sub
    Private Sub rb_Bins1000_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Bins1000.CheckedChanged
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        Set_Props()
        AllBinsToZero()
    End Sub
    Private Sub rb_Bins1500_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Bins1500.CheckedChanged
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        Set_Props()
        AllBinsToZero()
    End Sub
    '=======================================================================================
    '  START AUDIO READER
    '=======================================================================================
    Private Sub StartAudioReader()
        ' RecordStart reports success; on failure the audio group turns orange until a later
        ' restart succeeds and copies back the colour of the output slots group.
        If AudioIn.RecordStart Then
            GroupBox_AudioInput.BackColor = GroupBox_OutputSlots.BackColor
        Else
            GroupBox_AudioInput.BackColor = Color.OrangeRed
            MsgBox("Invalid audio params")
        End If
    End Sub
    '=======================================================================================
    '  SET OUTPUT SLOTS
    '=======================================================================================
    Private Sub txt_SlotCounterOut_TextChanged(sender As Object, e As EventArgs) Handles txt_SlotCounter.TextChanged
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        Set_Props()
    End Sub
    Private Sub txt_SlotMeterOut_TextChanged(sender As Object, e As EventArgs) Handles txt_SlotMeter.TextChanged
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        Set_Props()
    End Sub
    '=======================================================================================
    '  SIGNAL TO NOISE RATIO
    '=======================================================================================
    Private Sub tk_TriggerLevel_Scroll(sender As Object, e As EventArgs) Handles tk_TriggerLevel.Scroll
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        Set_Props()
    End Sub
    '=======================================================================================
    '  DEAD TIME
    '=======================================================================================
    Private Sub tk_DeadTime_Scroll(sender As Object, e As EventArgs) Handles tk_DeadTime.Scroll
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        Set_Props()
    End Sub
    '=======================================================================================
    '  FILTER 
    '=======================================================================================
    Private Sub tk_Filter_Scroll(sender As Object, e As EventArgs) Handles tk_Filter.Scroll
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        Set_Props()
    End Sub
    Private Sub tk_TrimLeft_Scroll(sender As Object, e As EventArgs) Handles tk_TrimLeft.Scroll
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        Set_Props()
        ' Trim changes affect the selected bin's energy readout and the pulse view, so both are
        ' refreshed at once.
        ShowSelectedBinData()
        Form2.SetProps()
    End Sub
    Private Sub tk_TrimRight_Scroll(sender As Object, e As EventArgs) Handles tk_TrimRight.Scroll
        If Not Module_SaveLoad.EventsAreEnabled Then Return
        Set_Props()
        ShowSelectedBinData()
        Form2.SetProps()
    End Sub
    '=======================================================================================
    '  SET AUDIO AND SPECTROMETER PROPERTIES
    '=======================================================================================
    Private Sub Set_Props()
        '  Bins(s)  FROM CONTROLS
        If rb_Bins500.Checked Then Spectrometer.NumBins = 500
        ' When several of these radio buttons are checked, the last one checked here wins.
        If rb_Bins1000.Checked Then Spectrometer.NumBins = 1000
        If rb_Bins1500.Checked Then Spectrometer.NumBins = 1500
        ' If no bin-count button is checked and NumBins is still 0, the code falls back to 500 and
        ' checks that button to match.
        If Spectrometer.NumBins = 0 Then
            Spectrometer.NumBins = 500
            rb_Bins500.Checked = True
        End If

        '  Output Slots FROM CONTROLS
        Slot_Counter = txt_SlotCounter.NumericValueInteger
        Slot_Meter = txt_SlotMeter.NumericValueInteger

        '  AUDIO PROPERTIES FROM CONTROLS
        '-----------------------------------------------------
        AudioIn.TriggerLevel_mV = tk_TriggerLevel.Value
        ' The track bar moves in 5 µs steps, so a value of 20 gives 100 µs.
        AudioIn.DeadTime_uS = tk_DeadTime.Value * 5
        ' Gain scales with the bin count: 500 bins give 0.02, 1000 give 0.04 and 1500 give 0.06.
        AudioIn.AudioGain = Spectrometer.NumBins / 25000.0F
        AudioIn.NegPulses = btn_NegPulses.Checked
        AudioIn.InputDevice = txt_InputDevice.NumericValueInteger
        If rb_48000.Checked Then AudioIn.SamplesPerSec = 48000
        If rb_96000.Checked Then AudioIn.SamplesPerSec = 96000
        If rb_144000.Checked Then AudioIn.SamplesPerSec = 144000
        If rb_192000.Checked Then AudioIn.SamplesPerSec = 192000

        Spectrometer.Filter = tk_Filter.Value
        ' Trim values are thirds of a track bar step, so a value of 6 gives 2.0.
        Spectrometer.TrimLeft = tk_TrimLeft.Value / 3.0F
        Spectrometer.TrimRight = tk_TrimRight.Value / 3.0F

        lbl_TrigLevel_mV.Text = AudioIn.TriggerLevel_mV.ToString("0 mV")
        ' The minimum energy label is recomputed after the trigger level and gain are set, since
        ' the value is read from Spectrometer.
        lbl_TrigLevel_KeV.Text = Spectrometer.GetMinEnergy.ToString("0 KeV")
        lbl_DeadTime.Text = AudioIn.DeadTime_uS.ToString("0 uS")
    End Sub

    Private Sub AllBinsToZero()
        ' Clears the histogram together with the counters and scope, so pulses per second and the
        ' over-range count restart from zero.
        For i As Int32 = 0 To AudioIn.Bins.Length - 1
            AudioIn.Bins(i) = 0
        Next
        TotalSeconds = 0
        AudioIn.TotalPulses = 0
        OverRangePulses = 0
        AudioIn.Scope_Clear()
    End Sub
    Private Sub PBox_Spectrum_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PBox_Spectrum.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' While the left button is held, mouse down and every move select the bin under the
            ' pointer.
            Spectrometer.SetSelectedBinFromX(e.X)
        End If
    End Sub
    Private Sub PBox_Spectrum_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PBox_Spectrum.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Spectrometer.SetSelectedBinFromX(e.X)
        End If
    End Sub
    '=======================================================================================
    '  SELECTED BIN DATA
    '=======================================================================================
    Friend Sub ShowSelectedBinData()
        ' Bin 0 and mLastBinIndex itself are excluded, so only bins strictly inside the range are
        ' reported; any other selection clears the status text.
        If Spectrometer.SelectedBin > 0 AndAlso Spectrometer.SelectedBin < Spectrometer.mLastBinIndex Then
            Dim Samples As Int32 = AudioIn.Bins(Spectrometer.SelectedBin)
            ' Energy is found by mapping the bin to its X position and converting that position,
            ' so it follows whatever scaling BinToX and XtoEnergy use.
            Spectrometer.SelectedEnergy = Spectrometer.XtoEnergy(Spectrometer.BinToX(Spectrometer.SelectedBin))
            StatusLabel2.Text = " Selected Bin=" & Spectrometer.SelectedBin.ToString & _
                                "    Energy=" & Spectrometer.SelectedEnergy.ToString("0.0 KeV") & _
                                "    Samples=" & Samples.ToString
        Else
            StatusLabel2.Text = ""
        End If
    End Sub
    '=======================================================================================
    '  TIMER 1 SECOND 
    '=======================================================================================
    Private Sub Timer1Sec_Tick(sender As Object, e As EventArgs) Handles Timer1Sec.Tick
        If Spectrometer.SelectedBin >= 0 Then ShowSelectedBinData()
        If ToolStripButton_Run.Checked Then
            ' Seconds are counted before the rate is computed, so the divisor is at least 1 right
            ' after AllBinsToZero.
            TotalSeconds += 1
            lbl_TotalSeconds.Text = TotalSeconds.ToString
            lbl_TotalPulses.Text = AudioIn.TotalPulses.ToString()
            lbl_PulsesPerSec.Text = (CSng(AudioIn.TotalPulses) / CSng(TotalSeconds)).ToString("0.0")
            lbl_OverRangePulses.Text = OverRangePulses.ToString
            ' ====================================
            If PeakMeterValue < AudioIn.VuMeter / 2.0F Then
                btn_OK.ImageIndex = 0
                btn_OK.Text = ""
                StatusLabel1.BackColor = Color.Orange
                StatusLabel1.TextAlign = ContentAlignment.MiddleCenter
                If btn_NegPulses.Checked = True Then
                    StatusLabel1.Text = "Positive pulses, release the ""NEG"" button"
                Else
                    StatusLabel1.Text = "Negative pulses, press the ""NEG"" button"
                End If
                ' ====================================
            ElseIf PeakMeterValue > 32500 Then
                btn_OK.ImageIndex = 1
                btn_OK.Text = ""
                StatusLabel1.BackColor = Color.Orange
                StatusLabel1.TextAlign = ContentAlignment.MiddleCenter
                StatusLabel1.Text = "Too much signal, reduce mixer volume"
                ' ====================================
            ElseIf PeakMeterValue < 2000 Then
                btn_OK.ImageIndex = 2
                btn_OK.Text = ""
                StatusLabel1.BackColor = Color.Orange
                StatusLabel1.TextAlign = ContentAlignment.MiddleCenter
                StatusLabel1.Text = "No audio signal"
                ' ====================================
            ElseIf PeakMeterValue < 8000 Then
                btn_OK.ImageIndex = 3
                btn_OK.Text = ""
                StatusLabel1.BackColor = Color.Orange
                StatusLabel1.TextAlign = ContentAlignment.MiddleCenter
                StatusLabel1.Text = "Too low signal, increase mixer volume"
                ' ====================================
            ElseIf (AudioIn.NoiseMeter / 3276.0F) > (AudioIn.TriggerLevel_mV / 100.0F) Then
                btn_OK.ImageIndex = 4
                btn_OK.Text = ""
                StatusLabel1.BackColor = Color.Orange
                StatusLabel1.TextAlign = ContentAlignment.MiddleCenter
                StatusLabel1.Text = "Too much noise, increase the trigger level"
                ' ====================================
            ElseIf (AudioIn.NoiseMeter * 4.0F / 3276.0F) < (AudioIn.TriggerLevel_mV / 100.0F) Then
                btn_OK.ImageIndex = 5
                btn_OK.Text = ""
                StatusLabel1.BackColor = Color.Orange
                StatusLabel1.TextAlign = ContentAlignment.MiddleCenter
                StatusLabel1.Text = "Trigger is too high, decrease the trigger level"
                ' ====================================
            Else
                btn_OK.Text = "OK"
                btn_OK.ImageIndex = 6
                StatusLabel1.BackColor = Color.LightYellow
                StatusLabel1.TextAlign = ContentAlignment.MiddleLeft
                StatusLabel1.Text = "Signal is OK"
                ' ====================================
            End If
        End If
    End Sub

    '=======================================================================================
    '  TIMER 100 mS
    '=======================================================================================
    Private Sub Timer100mS_Tick(sender As Object, e As EventArgs) Handles Timer100mS.Tick
        If ToolStripButton_Run.Checked Then

            If Slot_Counter >= 0 Then
                ' Slots are 4-byte Single values, so slot 3 is written at byte offset 12.
                MMF1.WriteSingle(Slot_Counter * 4, AudioIn.Counter)
            End If
            If Slot_Meter >= 0 Then
                ' The VU level is scaled by 65.53, so a level of 65530 is published as about 1000.
                MMF1.WriteSingle(Slot_Meter * 4, AudioIn.VuMeter / 65.53F)
            End If

            ' The noise bar shows the trigger level as its second argument, on the same scale that
            ' the one-second diagnosis compares.
            VuMeter_Vertical(Pbox1, AudioIn.NoiseMeter / 3276.0F, AudioIn.TriggerLevel_mV / 100.0F)
            VuMeter_Vertical(pBox2, AudioIn.VuMeter / 65536.0F, 0)

            ' A new higher peak is shown at once and restarts the hold. Over-range is counted only
            ' when the new peak beats the held value, so repeated clips at an already held level
            ' are not counted again until it decays.
            If AudioIn.PeakMeter > PeakMeterValue Then
                PeakMeterValue = AudioIn.PeakMeter
                VuMeter_Vertical(Pbox3, PeakMeterValue / 32768.0F, 0)
                If PeakMeterValue > 32500 Then
                    OverRangePulses += 1
                End If
                ' After this assignment and the decrement below, the counter reaches -1 about ten
                ' ticks, roughly one second, after the last new peak.
                PeakMeterCounter = 10
            End If
            PeakMeterCounter -= 1
            If PeakMeterCounter < 0 Then
                PeakMeterCounter = 10
                ' When the hold expires, the bar shows the peak seen since the last reset, the
                ' source peak is cleared, and the held value decays, for example 20000 to 14000.
                VuMeter_Vertical(Pbox3, AudioIn.PeakMeter / 32768.0F, 0)
                AudioIn.PeakMeter = 0
                PeakMeterValue *= 0.7F
            End If
        Else
            ' When not running, all three bars are drawn empty.
            VuMeter_Vertical(Pbox1, 0, 0)
            VuMeter_Vertical(pBox2, 0, 0)
            VuMeter_Vertical(Pbox3, 0, 0)
        End If
        ' The spectrum is redrawn every tick, even when not running, except while the window is
        ' minimized.
        If Me.WindowState <> FormWindowState.Minimized Then Spectrometer.Draw()
    End Sub
End Class
