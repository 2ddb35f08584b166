<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1

    'Form overrides Dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton_Run = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_StartMeasure = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_ViewPulses = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_SavePlotAreaImage = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton_Export = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.StatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.PBox_Spectrum = New System.Windows.Forms.PictureBox
        Me.Pbox1 = New System.Windows.Forms.PictureBox
        Me.pBox2 = New System.Windows.Forms.PictureBox
        Me.Pbox3 = New System.Windows.Forms.PictureBox
        Me.GroupBox_AudioInput = New System.Windows.Forms.GroupBox
        Me.lbl_InputDevice = New System.Windows.Forms.Label
        Me.txt_InputDevice = New CustomControlsLib.MyTextBox
        Me.rb_48000 = New System.Windows.Forms.RadioButton
        Me.rb_96000 = New System.Windows.Forms.RadioButton
        Me.rb_144000 = New System.Windows.Forms.RadioButton
        Me.rb_192000 = New System.Windows.Forms.RadioButton
        Me.GroupBox_SpectrumData = New System.Windows.Forms.GroupBox
        Me.rb_Bins500 = New System.Windows.Forms.RadioButton
        Me.rb_Bins1000 = New System.Windows.Forms.RadioButton
        Me.rb_Bins1500 = New System.Windows.Forms.RadioButton
        Me.btn_NegPulses = New CustomControlsLib.MyButton
        Me.btn_SaveAsBkg = New CustomControlsLib.MyButton
        Me.btn_UseBkg = New CustomControlsLib.MyButton
        Me.btn_Reference1 = New CustomControlsLib.MyButton
        Me.btn_Reference2 = New CustomControlsLib.MyButton
        Me.btn_Reference3 = New CustomControlsLib.MyButton
        Me.lbl_TrimLeftCaption = New System.Windows.Forms.Label
        Me.tk_TrimLeft = New System.Windows.Forms.TrackBar
        Me.lbl_TrimRightCaption = New System.Windows.Forms.Label
        Me.tk_TrimRight = New System.Windows.Forms.TrackBar
        Me.lbl_FilterCaption = New System.Windows.Forms.Label
        Me.tk_Filter = New System.Windows.Forms.TrackBar
        Me.GroupBox_OutputSlots = New System.Windows.Forms.GroupBox
        Me.lbl_SlotCounter = New System.Windows.Forms.Label
        Me.txt_SlotCounter = New CustomControlsLib.MyTextBox
        Me.lbl_SlotMeter = New System.Windows.Forms.Label
        Me.txt_SlotMeter = New CustomControlsLib.MyTextBox
        Me.GroupBox_Export = New System.Windows.Forms.GroupBox
        Me.chk_ExportWithHeader = New System.Windows.Forms.CheckBox
        Me.lbl_DecimalSeparator = New System.Windows.Forms.Label
        Me.txt_DecimalSeparator = New CustomControlsLib.MyTextBox
        Me.lbl_FieldSeparator = New System.Windows.Forms.Label
        Me.txt_FieldSeparator = New CustomControlsLib.MyTextBox
        Me.lbl_TriggerCaption = New System.Windows.Forms.Label
        Me.tk_TriggerLevel = New System.Windows.Forms.TrackBar
        Me.lbl_TrigLevel_mV = New System.Windows.Forms.Label
        Me.lbl_TrigLevel_KeV = New System.Windows.Forms.Label
        Me.lbl_DeadTimeCaption = New System.Windows.Forms.Label
        Me.tk_DeadTime = New System.Windows.Forms.TrackBar
        Me.lbl_DeadTime = New System.Windows.Forms.Label
        Me.lbl_TotalSecondsCaption = New System.Windows.Forms.Label
        Me.lbl_TotalSeconds = New System.Windows.Forms.Label
        Me.lbl_TotalPulsesCaption = New System.Windows.Forms.Label
        Me.lbl_TotalPulses = New System.Windows.Forms.Label
        Me.lbl_PulsesPerSecCaption = New System.Windows.Forms.Label
        Me.lbl_PulsesPerSec = New System.Windows.Forms.Label
        Me.lbl_OverRangePulsesCaption = New System.Windows.Forms.Label
        Me.lbl_OverRangePulses = New System.Windows.Forms.Label
        Me.btn_OK = New System.Windows.Forms.Button
        Me.Timer100mS = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1Sec = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PBox_Spectrum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pbox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tk_TrimLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tk_TrimRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tk_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tk_TriggerLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tk_DeadTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox_AudioInput.SuspendLayout()
        Me.GroupBox_SpectrumData.SuspendLayout()
        Me.GroupBox_OutputSlots.SuspendLayout()
        Me.GroupBox_Export.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Run, Me.ToolStripButton_StartMeasure, Me.ToolStripButton_ViewPulses, Me.ToolStripButton_SavePlotAreaImage, Me.ToolStripButton_Export})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripButton_Run
        '
        Me.ToolStripButton_Run.CheckOnClick = True
        Me.ToolStripButton_Run.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Run.Name = "ToolStripButton_Run"
        Me.ToolStripButton_Run.Text = "Run"
        '
        'ToolStripButton_StartMeasure
        '
        Me.ToolStripButton_StartMeasure.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_StartMeasure.Name = "ToolStripButton_StartMeasure"
        Me.ToolStripButton_StartMeasure.Text = "Start measure"
        '
        'ToolStripButton_ViewPulses
        '
        Me.ToolStripButton_ViewPulses.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_ViewPulses.Name = "ToolStripButton_ViewPulses"
        Me.ToolStripButton_ViewPulses.Text = "View pulses"
        '
        'ToolStripButton_SavePlotAreaImage
        '
        Me.ToolStripButton_SavePlotAreaImage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_SavePlotAreaImage.Name = "ToolStripButton_SavePlotAreaImage"
        Me.ToolStripButton_SavePlotAreaImage.Text = "Save plot image"
        '
        'ToolStripButton_Export
        '
        Me.ToolStripButton_Export.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton_Export.Name = "ToolStripButton_Export"
        Me.ToolStripButton_Export.Text = "Export"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel1, Me.StatusLabel2})
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'StatusLabel1
        '
        Me.StatusLabel1.AutoSize = False
        Me.StatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.StatusLabel1.Name = "StatusLabel1"
        Me.StatusLabel1.Size = New System.Drawing.Size(380, 17)
        Me.StatusLabel1.Text = ""
        '
        'StatusLabel2
        '
        Me.StatusLabel2.Spring = True
        Me.StatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.StatusLabel2.Name = "StatusLabel2"
        Me.StatusLabel2.Text = ""
        '
        'PBox_Spectrum
        '
        Me.PBox_Spectrum.BackColor = System.Drawing.Color.White
        Me.PBox_Spectrum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBox_Spectrum.Location = New System.Drawing.Point(8, 32)
        Me.PBox_Spectrum.Name = "PBox_Spectrum"
        Me.PBox_Spectrum.Size = New System.Drawing.Size(640, 400)
        '
        'Pbox1
        '
        Me.Pbox1.BackColor = System.Drawing.Color.Black
        Me.Pbox1.Location = New System.Drawing.Point(654, 32)
        Me.Pbox1.Name = "Pbox1"
        Me.Pbox1.Size = New System.Drawing.Size(18, 400)
        '
        'pBox2
        '
        Me.pBox2.BackColor = System.Drawing.Color.Black
        Me.pBox2.Location = New System.Drawing.Point(676, 32)
        Me.pBox2.Name = "pBox2"
        Me.pBox2.Size = New System.Drawing.Size(18, 400)
        '
        'Pbox3
        '
        Me.Pbox3.BackColor = System.Drawing.Color.Black
        Me.Pbox3.Location = New System.Drawing.Point(698, 32)
        Me.Pbox3.Name = "Pbox3"
        Me.Pbox3.Size = New System.Drawing.Size(18, 400)
        '
        'GroupBox_AudioInput
        '
        Me.GroupBox_AudioInput.Controls.Add(Me.lbl_InputDevice)
        Me.GroupBox_AudioInput.Controls.Add(Me.txt_InputDevice)
        Me.GroupBox_AudioInput.Controls.Add(Me.rb_48000)
        Me.GroupBox_AudioInput.Controls.Add(Me.rb_96000)
        Me.GroupBox_AudioInput.Controls.Add(Me.rb_144000)
        Me.GroupBox_AudioInput.Controls.Add(Me.rb_192000)
        Me.GroupBox_AudioInput.Location = New System.Drawing.Point(724, 28)
        Me.GroupBox_AudioInput.Name = "GroupBox_AudioInput"
        Me.GroupBox_AudioInput.Size = New System.Drawing.Size(256, 72)
        Me.GroupBox_AudioInput.Text = "Audio input"
        '
        'lbl_InputDevice
        '
        Me.lbl_InputDevice.Location = New System.Drawing.Point(8, 20)
        Me.lbl_InputDevice.Name = "lbl_InputDevice"
        Me.lbl_InputDevice.Size = New System.Drawing.Size(50, 16)
        Me.lbl_InputDevice.Text = "Device"
        '
        'txt_InputDevice
        '
        Me.txt_InputDevice.MaxValue = 9
        Me.txt_InputDevice.Location = New System.Drawing.Point(60, 17)
        Me.txt_InputDevice.Name = "txt_InputDevice"
        Me.txt_InputDevice.Size = New System.Drawing.Size(30, 20)
        Me.txt_InputDevice.Text = "0"
        '
        'rb_48000
        '
        Me.rb_48000.Checked = True
        Me.rb_48000.Location = New System.Drawing.Point(8, 44)
        Me.rb_48000.Name = "rb_48000"
        Me.rb_48000.Size = New System.Drawing.Size(62, 20)
        Me.rb_48000.Text = "48 kHz"
        '
        'rb_96000
        '
        Me.rb_96000.Location = New System.Drawing.Point(70, 44)
        Me.rb_96000.Name = "rb_96000"
        Me.rb_96000.Size = New System.Drawing.Size(62, 20)
        Me.rb_96000.Text = "96 kHz"
        '
        'rb_144000
        '
        Me.rb_144000.Location = New System.Drawing.Point(132, 44)
        Me.rb_144000.Name = "rb_144000"
        Me.rb_144000.Size = New System.Drawing.Size(62, 20)
        Me.rb_144000.Text = "144 kHz"
        '
        'rb_192000
        '
        Me.rb_192000.Location = New System.Drawing.Point(194, 44)
        Me.rb_192000.Name = "rb_192000"
        Me.rb_192000.Size = New System.Drawing.Size(62, 20)
        Me.rb_192000.Text = "192 kHz"
        '
        'GroupBox_SpectrumData
        '
        Me.GroupBox_SpectrumData.Controls.Add(Me.rb_Bins500)
        Me.GroupBox_SpectrumData.Controls.Add(Me.rb_Bins1000)
        Me.GroupBox_SpectrumData.Controls.Add(Me.rb_Bins1500)
        Me.GroupBox_SpectrumData.Controls.Add(Me.btn_NegPulses)
        Me.GroupBox_SpectrumData.Controls.Add(Me.btn_SaveAsBkg)
        Me.GroupBox_SpectrumData.Controls.Add(Me.btn_UseBkg)
        Me.GroupBox_SpectrumData.Controls.Add(Me.btn_Reference1)
        Me.GroupBox_SpectrumData.Controls.Add(Me.btn_Reference2)
        Me.GroupBox_SpectrumData.Controls.Add(Me.btn_Reference3)
        Me.GroupBox_SpectrumData.Controls.Add(Me.lbl_TrimLeftCaption)
        Me.GroupBox_SpectrumData.Controls.Add(Me.tk_TrimLeft)
        Me.GroupBox_SpectrumData.Controls.Add(Me.lbl_TrimRightCaption)
        Me.GroupBox_SpectrumData.Controls.Add(Me.tk_TrimRight)
        Me.GroupBox_SpectrumData.Controls.Add(Me.lbl_FilterCaption)
        Me.GroupBox_SpectrumData.Controls.Add(Me.tk_Filter)
        Me.GroupBox_SpectrumData.Location = New System.Drawing.Point(724, 104)
        Me.GroupBox_SpectrumData.Name = "GroupBox_SpectrumData"
        Me.GroupBox_SpectrumData.Size = New System.Drawing.Size(256, 210)
        Me.GroupBox_SpectrumData.Text = "Spectrum"
        '
        'rb_Bins500
        '
        Me.rb_Bins500.Location = New System.Drawing.Point(8, 18)
        Me.rb_Bins500.Name = "rb_Bins500"
        Me.rb_Bins500.Size = New System.Drawing.Size(80, 20)
        Me.rb_Bins500.Text = "500 bins"
        '
        'rb_Bins1000
        '
        Me.rb_Bins1000.Checked = True
        Me.rb_Bins1000.Location = New System.Drawing.Point(88, 18)
        Me.rb_Bins1000.Name = "rb_Bins1000"
        Me.rb_Bins1000.Size = New System.Drawing.Size(80, 20)
        Me.rb_Bins1000.Text = "1000 bins"
        '
        'rb_Bins1500
        '
        Me.rb_Bins1500.Location = New System.Drawing.Point(168, 18)
        Me.rb_Bins1500.Name = "rb_Bins1500"
        Me.rb_Bins1500.Size = New System.Drawing.Size(80, 20)
        Me.rb_Bins1500.Text = "1500 bins"
        '
        'btn_NegPulses
        '
        Me.btn_NegPulses.CheckButton = True
        Me.btn_NegPulses.Location = New System.Drawing.Point(8, 42)
        Me.btn_NegPulses.Name = "btn_NegPulses"
        Me.btn_NegPulses.Size = New System.Drawing.Size(76, 22)
        Me.btn_NegPulses.Text = "NEG"
        '
        'btn_SaveAsBkg
        '
        Me.btn_SaveAsBkg.Location = New System.Drawing.Point(90, 42)
        Me.btn_SaveAsBkg.Name = "btn_SaveAsBkg"
        Me.btn_SaveAsBkg.Size = New System.Drawing.Size(76, 22)
        Me.btn_SaveAsBkg.Text = "Save as BKG"
        '
        'btn_UseBkg
        '
        Me.btn_UseBkg.CheckButton = True
        Me.btn_UseBkg.Enabled = False
        Me.btn_UseBkg.Location = New System.Drawing.Point(172, 42)
        Me.btn_UseBkg.Name = "btn_UseBkg"
        Me.btn_UseBkg.Size = New System.Drawing.Size(76, 22)
        Me.btn_UseBkg.Text = "Use BKG"
        '
        'btn_Reference1
        '
        Me.btn_Reference1.CheckButton = True
        Me.btn_Reference1.Location = New System.Drawing.Point(8, 70)
        Me.btn_Reference1.Name = "btn_Reference1"
        Me.btn_Reference1.Size = New System.Drawing.Size(76, 22)
        Me.btn_Reference1.Text = "Reference 1"
        '
        'btn_Reference2
        '
        Me.btn_Reference2.CheckButton = True
        Me.btn_Reference2.Location = New System.Drawing.Point(90, 70)
        Me.btn_Reference2.Name = "btn_Reference2"
        Me.btn_Reference2.Size = New System.Drawing.Size(76, 22)
        Me.btn_Reference2.Text = "Reference 2"
        '
        'btn_Reference3
        '
        Me.btn_Reference3.CheckButton = True
        Me.btn_Reference3.Location = New System.Drawing.Point(172, 70)
        Me.btn_Reference3.Name = "btn_Reference3"
        Me.btn_Reference3.Size = New System.Drawing.Size(76, 22)
        Me.btn_Reference3.Text = "Reference 3"
        '
        'lbl_TrimLeftCaption
        '
        Me.lbl_TrimLeftCaption.Location = New System.Drawing.Point(8, 104)
        Me.lbl_TrimLeftCaption.Name = "lbl_TrimLeftCaption"
        Me.lbl_TrimLeftCaption.Size = New System.Drawing.Size(50, 16)
        Me.lbl_TrimLeftCaption.Text = "Trim L"
        '
        'tk_TrimLeft
        '
        Me.tk_TrimLeft.AutoSize = False
        Me.tk_TrimLeft.Minimum = -30
        Me.tk_TrimLeft.Maximum = 30
        Me.tk_TrimLeft.TickFrequency = 3
        Me.tk_TrimLeft.Location = New System.Drawing.Point(60, 98)
        Me.tk_TrimLeft.Name = "tk_TrimLeft"
        Me.tk_TrimLeft.Size = New System.Drawing.Size(190, 30)
        '
        'lbl_TrimRightCaption
        '
        Me.lbl_TrimRightCaption.Location = New System.Drawing.Point(8, 140)
        Me.lbl_TrimRightCaption.Name = "lbl_TrimRightCaption"
        Me.lbl_TrimRightCaption.Size = New System.Drawing.Size(50, 16)
        Me.lbl_TrimRightCaption.Text = "Trim R"
        '
        'tk_TrimRight
        '
        Me.tk_TrimRight.AutoSize = False
        Me.tk_TrimRight.Minimum = -30
        Me.tk_TrimRight.Maximum = 30
        Me.tk_TrimRight.TickFrequency = 3
        Me.tk_TrimRight.Location = New System.Drawing.Point(60, 134)
        Me.tk_TrimRight.Name = "tk_TrimRight"
        Me.tk_TrimRight.Size = New System.Drawing.Size(190, 30)
        '
        'lbl_FilterCaption
        '
        Me.lbl_FilterCaption.Location = New System.Drawing.Point(8, 176)
        Me.lbl_FilterCaption.Name = "lbl_FilterCaption"
        Me.lbl_FilterCaption.Size = New System.Drawing.Size(50, 16)
        Me.lbl_FilterCaption.Text = "Filter"
        '
        'tk_Filter
        '
        Me.tk_Filter.AutoSize = False
        Me.tk_Filter.Minimum = 0
        Me.tk_Filter.Maximum = 10
        Me.tk_Filter.TickFrequency = 1
        Me.tk_Filter.Location = New System.Drawing.Point(60, 170)
        Me.tk_Filter.Name = "tk_Filter"
        Me.tk_Filter.Size = New System.Drawing.Size(190, 30)
        '
        'GroupBox_OutputSlots
        '
        Me.GroupBox_OutputSlots.Controls.Add(Me.lbl_SlotCounter)
        Me.GroupBox_OutputSlots.Controls.Add(Me.txt_SlotCounter)
        Me.GroupBox_OutputSlots.Controls.Add(Me.lbl_SlotMeter)
        Me.GroupBox_OutputSlots.Controls.Add(Me.txt_SlotMeter)
        Me.GroupBox_OutputSlots.Location = New System.Drawing.Point(724, 318)
        Me.GroupBox_OutputSlots.Name = "GroupBox_OutputSlots"
        Me.GroupBox_OutputSlots.Size = New System.Drawing.Size(256, 48)
        Me.GroupBox_OutputSlots.Text = "Output slots"
        '
        'lbl_SlotCounter
        '
        Me.lbl_SlotCounter.Location = New System.Drawing.Point(8, 20)
        Me.lbl_SlotCounter.Name = "lbl_SlotCounter"
        Me.lbl_SlotCounter.Size = New System.Drawing.Size(50, 16)
        Me.lbl_SlotCounter.Text = "Counter"
        '
        'txt_SlotCounter
        '
        Me.txt_SlotCounter.MinValue = -1
        Me.txt_SlotCounter.MaxValue = 255
        Me.txt_SlotCounter.Location = New System.Drawing.Point(60, 17)
        Me.txt_SlotCounter.Name = "txt_SlotCounter"
        Me.txt_SlotCounter.Size = New System.Drawing.Size(36, 20)
        Me.txt_SlotCounter.Text = "0"
        '
        'lbl_SlotMeter
        '
        Me.lbl_SlotMeter.Location = New System.Drawing.Point(110, 20)
        Me.lbl_SlotMeter.Name = "lbl_SlotMeter"
        Me.lbl_SlotMeter.Size = New System.Drawing.Size(50, 16)
        Me.lbl_SlotMeter.Text = "Meter"
        '
        'txt_SlotMeter
        '
        Me.txt_SlotMeter.MinValue = -1
        Me.txt_SlotMeter.MaxValue = 255
        Me.txt_SlotMeter.Location = New System.Drawing.Point(160, 17)
        Me.txt_SlotMeter.Name = "txt_SlotMeter"
        Me.txt_SlotMeter.Size = New System.Drawing.Size(36, 20)
        Me.txt_SlotMeter.Text = "1"
        '
        'GroupBox_Export
        '
        Me.GroupBox_Export.Controls.Add(Me.chk_ExportWithHeader)
        Me.GroupBox_Export.Controls.Add(Me.lbl_DecimalSeparator)
        Me.GroupBox_Export.Controls.Add(Me.txt_DecimalSeparator)
        Me.GroupBox_Export.Controls.Add(Me.lbl_FieldSeparator)
        Me.GroupBox_Export.Controls.Add(Me.txt_FieldSeparator)
        Me.GroupBox_Export.Location = New System.Drawing.Point(724, 370)
        Me.GroupBox_Export.Name = "GroupBox_Export"
        Me.GroupBox_Export.Size = New System.Drawing.Size(256, 48)
        Me.GroupBox_Export.Text = "Export"
        '
        'chk_ExportWithHeader
        '
        Me.chk_ExportWithHeader.Checked = True
        Me.chk_ExportWithHeader.Location = New System.Drawing.Point(8, 18)
        Me.chk_ExportWithHeader.Name = "chk_ExportWithHeader"
        Me.chk_ExportWithHeader.Size = New System.Drawing.Size(64, 20)
        Me.chk_ExportWithHeader.Text = "Header"
        '
        'lbl_DecimalSeparator
        '
        Me.lbl_DecimalSeparator.Location = New System.Drawing.Point(76, 20)
        Me.lbl_DecimalSeparator.Name = "lbl_DecimalSeparator"
        Me.lbl_DecimalSeparator.Size = New System.Drawing.Size(48, 16)
        Me.lbl_DecimalSeparator.Text = "Decimal"
        '
        'txt_DecimalSeparator
        '
        Me.txt_DecimalSeparator.Location = New System.Drawing.Point(124, 17)
        Me.txt_DecimalSeparator.Name = "txt_DecimalSeparator"
        Me.txt_DecimalSeparator.Size = New System.Drawing.Size(20, 20)
        Me.txt_DecimalSeparator.Text = "."
        '
        'lbl_FieldSeparator
        '
        Me.lbl_FieldSeparator.Location = New System.Drawing.Point(152, 20)
        Me.lbl_FieldSeparator.Name = "lbl_FieldSeparator"
        Me.lbl_FieldSeparator.Size = New System.Drawing.Size(32, 16)
        Me.lbl_FieldSeparator.Text = "Field"
        '
        'txt_FieldSeparator
        '
        Me.txt_FieldSeparator.Location = New System.Drawing.Point(186, 17)
        Me.txt_FieldSeparator.Name = "txt_FieldSeparator"
        Me.txt_FieldSeparator.Size = New System.Drawing.Size(20, 20)
        Me.txt_FieldSeparator.Text = ";"
        '
        'lbl_TriggerCaption
        '
        Me.lbl_TriggerCaption.Location = New System.Drawing.Point(8, 444)
        Me.lbl_TriggerCaption.Name = "lbl_TriggerCaption"
        Me.lbl_TriggerCaption.Size = New System.Drawing.Size(50, 16)
        Me.lbl_TriggerCaption.Text = "Trigger"
        '
        'tk_TriggerLevel
        '
        Me.tk_TriggerLevel.AutoSize = False
        Me.tk_TriggerLevel.Minimum = 1
        Me.tk_TriggerLevel.Maximum = 100
        Me.tk_TriggerLevel.TickFrequency = 10
        Me.tk_TriggerLevel.Value = 20
        Me.tk_TriggerLevel.Location = New System.Drawing.Point(60, 440)
        Me.tk_TriggerLevel.Name = "tk_TriggerLevel"
        Me.tk_TriggerLevel.Size = New System.Drawing.Size(220, 30)
        '
        'lbl_TrigLevel_mV
        '
        Me.lbl_TrigLevel_mV.Location = New System.Drawing.Point(284, 444)
        Me.lbl_TrigLevel_mV.Name = "lbl_TrigLevel_mV"
        Me.lbl_TrigLevel_mV.Size = New System.Drawing.Size(52, 16)
        Me.lbl_TrigLevel_mV.Text = ""
        '
        'lbl_TrigLevel_KeV
        '
        Me.lbl_TrigLevel_KeV.Location = New System.Drawing.Point(340, 444)
        Me.lbl_TrigLevel_KeV.Name = "lbl_TrigLevel_KeV"
        Me.lbl_TrigLevel_KeV.Size = New System.Drawing.Size(70, 16)
        Me.lbl_TrigLevel_KeV.Text = ""
        '
        'lbl_DeadTimeCaption
        '
        Me.lbl_DeadTimeCaption.Location = New System.Drawing.Point(420, 444)
        Me.lbl_DeadTimeCaption.Name = "lbl_DeadTimeCaption"
        Me.lbl_DeadTimeCaption.Size = New System.Drawing.Size(58, 16)
        Me.lbl_DeadTimeCaption.Text = "Dead time"
        '
        'tk_DeadTime
        '
        Me.tk_DeadTime.AutoSize = False
        Me.tk_DeadTime.Minimum = 1
        Me.tk_DeadTime.Maximum = 200
        Me.tk_DeadTime.TickFrequency = 20
        Me.tk_DeadTime.Value = 80
        Me.tk_DeadTime.Location = New System.Drawing.Point(480, 440)
        Me.tk_DeadTime.Name = "tk_DeadTime"
        Me.tk_DeadTime.Size = New System.Drawing.Size(160, 30)
        '
        'lbl_DeadTime
        '
        Me.lbl_DeadTime.Location = New System.Drawing.Point(644, 444)
        Me.lbl_DeadTime.Name = "lbl_DeadTime"
        Me.lbl_DeadTime.Size = New System.Drawing.Size(60, 16)
        Me.lbl_DeadTime.Text = ""
        '
        'lbl_TotalSecondsCaption
        '
        Me.lbl_TotalSecondsCaption.Location = New System.Drawing.Point(8, 478)
        Me.lbl_TotalSecondsCaption.Name = "lbl_TotalSecondsCaption"
        Me.lbl_TotalSecondsCaption.Size = New System.Drawing.Size(88, 16)
        Me.lbl_TotalSecondsCaption.Text = "Seconds"
        '
        'lbl_TotalSeconds
        '
        Me.lbl_TotalSeconds.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_TotalSeconds.Location = New System.Drawing.Point(8, 496)
        Me.lbl_TotalSeconds.Name = "lbl_TotalSeconds"
        Me.lbl_TotalSeconds.Size = New System.Drawing.Size(88, 16)
        Me.lbl_TotalSeconds.Text = "0"
        '
        'lbl_TotalPulsesCaption
        '
        Me.lbl_TotalPulsesCaption.Location = New System.Drawing.Point(100, 478)
        Me.lbl_TotalPulsesCaption.Name = "lbl_TotalPulsesCaption"
        Me.lbl_TotalPulsesCaption.Size = New System.Drawing.Size(88, 16)
        Me.lbl_TotalPulsesCaption.Text = "Pulses"
        '
        'lbl_TotalPulses
        '
        Me.lbl_TotalPulses.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_TotalPulses.Location = New System.Drawing.Point(100, 496)
        Me.lbl_TotalPulses.Name = "lbl_TotalPulses"
        Me.lbl_TotalPulses.Size = New System.Drawing.Size(88, 16)
        Me.lbl_TotalPulses.Text = "0"
        '
        'lbl_PulsesPerSecCaption
        '
        Me.lbl_PulsesPerSecCaption.Location = New System.Drawing.Point(192, 478)
        Me.lbl_PulsesPerSecCaption.Name = "lbl_PulsesPerSecCaption"
        Me.lbl_PulsesPerSecCaption.Size = New System.Drawing.Size(88, 16)
        Me.lbl_PulsesPerSecCaption.Text = "Pulses/s"
        '
        'lbl_PulsesPerSec
        '
        Me.lbl_PulsesPerSec.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_PulsesPerSec.Location = New System.Drawing.Point(192, 496)
        Me.lbl_PulsesPerSec.Name = "lbl_PulsesPerSec"
        Me.lbl_PulsesPerSec.Size = New System.Drawing.Size(88, 16)
        Me.lbl_PulsesPerSec.Text = "0"
        '
        'lbl_OverRangePulsesCaption
        '
        Me.lbl_OverRangePulsesCaption.Location = New System.Drawing.Point(284, 478)
        Me.lbl_OverRangePulsesCaption.Name = "lbl_OverRangePulsesCaption"
        Me.lbl_OverRangePulsesCaption.Size = New System.Drawing.Size(88, 16)
        Me.lbl_OverRangePulsesCaption.Text = "Over range"
        '
        'lbl_OverRangePulses
        '
        Me.lbl_OverRangePulses.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_OverRangePulses.Location = New System.Drawing.Point(284, 496)
        Me.lbl_OverRangePulses.Name = "lbl_OverRangePulses"
        Me.lbl_OverRangePulses.Size = New System.Drawing.Size(88, 16)
        Me.lbl_OverRangePulses.Text = "0"
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(380, 480)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(60, 30)
        Me.btn_OK.Text = "OK"
        '
        'Timer100mS
        '
        Me.Timer100mS.Interval = 100
        Me.Timer100mS.Enabled = True
        '
        'Timer1Sec
        '
        Me.Timer1Sec.Interval = 1000
        Me.Timer1Sec.Enabled = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(988, 540)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.lbl_OverRangePulses)
        Me.Controls.Add(Me.lbl_OverRangePulsesCaption)
        Me.Controls.Add(Me.lbl_PulsesPerSec)
        Me.Controls.Add(Me.lbl_PulsesPerSecCaption)
        Me.Controls.Add(Me.lbl_TotalPulses)
        Me.Controls.Add(Me.lbl_TotalPulsesCaption)
        Me.Controls.Add(Me.lbl_TotalSeconds)
        Me.Controls.Add(Me.lbl_TotalSecondsCaption)
        Me.Controls.Add(Me.lbl_DeadTime)
        Me.Controls.Add(Me.tk_DeadTime)
        Me.Controls.Add(Me.lbl_DeadTimeCaption)
        Me.Controls.Add(Me.lbl_TrigLevel_KeV)
        Me.Controls.Add(Me.lbl_TrigLevel_mV)
        Me.Controls.Add(Me.tk_TriggerLevel)
        Me.Controls.Add(Me.lbl_TriggerCaption)
        Me.Controls.Add(Me.GroupBox_Export)
        Me.Controls.Add(Me.GroupBox_OutputSlots)
        Me.Controls.Add(Me.GroupBox_SpectrumData)
        Me.Controls.Add(Me.GroupBox_AudioInput)
        Me.Controls.Add(Me.Pbox3)
        Me.Controls.Add(Me.pBox2)
        Me.Controls.Add(Me.Pbox1)
        Me.Controls.Add(Me.PBox_Spectrum)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Form1"
        Me.Text = "SolriVan"
        CType(Me.PBox_Spectrum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pbox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pbox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tk_TrimLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tk_TrimRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tk_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tk_TriggerLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tk_DeadTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox_AudioInput.ResumeLayout(False)
        Me.GroupBox_AudioInput.PerformLayout()
        Me.GroupBox_SpectrumData.ResumeLayout(False)
        Me.GroupBox_SpectrumData.PerformLayout()
        Me.GroupBox_OutputSlots.ResumeLayout(False)
        Me.GroupBox_OutputSlots.PerformLayout()
        Me.GroupBox_Export.ResumeLayout(False)
        Me.GroupBox_Export.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_StartMeasure As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_ViewPulses As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_SavePlotAreaImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Export As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents PBox_Spectrum As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_InputDevice As System.Windows.Forms.Label
    Friend WithEvents btn_SaveAsBkg As CustomControlsLib.MyButton
    Friend WithEvents lbl_TrimLeftCaption As System.Windows.Forms.Label
    Friend WithEvents lbl_TrimRightCaption As System.Windows.Forms.Label
    Friend WithEvents lbl_FilterCaption As System.Windows.Forms.Label
    Friend WithEvents lbl_SlotCounter As System.Windows.Forms.Label
    Friend WithEvents lbl_SlotMeter As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Export As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_DecimalSeparator As System.Windows.Forms.Label
    Friend WithEvents lbl_FieldSeparator As System.Windows.Forms.Label
    Friend WithEvents lbl_TriggerCaption As System.Windows.Forms.Label
    Friend WithEvents lbl_DeadTimeCaption As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalSecondsCaption As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalPulsesCaption As System.Windows.Forms.Label
    Friend WithEvents lbl_PulsesPerSecCaption As System.Windows.Forms.Label
    Friend WithEvents lbl_OverRangePulsesCaption As System.Windows.Forms.Label
    Friend WithEvents Timer100mS As System.Windows.Forms.Timer
    Friend WithEvents Timer1Sec As System.Windows.Forms.Timer

End Class
