''' <summary>
''' Exercises the INI save and load of Module_SaveLoad against the live Form1 from App, along with
''' the Advanced options form and the histogram export. Each test starts from the defaults App
''' restores. The settings test turns EventsAreEnabled off around its loads, so control changes run
''' no handlers, and it puts the starting settings back before turning events on again. The
''' damaged-file test shows that unreadable, oversized or unknown entries leave the values already
''' there in place, and that a missing file changes nothing.
''' </summary>
Public Class SettingsTests

    Private Shared Sub Load(ByVal FileName As String, Optional ByVal Text As String = "")
        ' IVmode is set before every SaveLoad_INI call, the same way App reloads its defaults.
        Module_SaveLoad.IVmode = True
        Module_SaveLoad.SaveLoad_INI(FileName, Text)
    End Sub

    <Fact>
    Public Sub Settings_AreSavedAndRestored_WithNoHandlerActing()
        Dim f As Form1 = App()
        StopRecorder()
        ' The before file holds the settings as they stand now, so the end of the test can restore
        ' them.
        Dim before As String = IO.Path.Combine(Temp, "before.ini"), ini As String = IO.Path.Combine(Temp, "saved.ini")
        Module_SaveLoad.Save_INI(before)
        ' With events off, neither the control changes below nor the loads that follow may fire
        ' handlers; the Bins(5) check later proves it.
        Module_SaveLoad.EventsAreEnabled = False
        f.tk_TriggerLevel.Value = 33 : f.tk_DeadTime.Value = 40 : f.tk_TrimLeft.Value = -3 : f.tk_Filter.Value = 2
        f.txt_SlotCounter.Text = "5" : f.btn_NegPulses.Checked = True : f.rb_144000.Checked = True
        f.rb_Bins1500.Checked = True : f.chk_ExportWithHeader.Checked = False : f.txt_DecimalSeparator.Text = ","
        Spectrometer.Extra_Division = 4 : Spectrometer.BGGraph_Color = Color.FromArgb(1, 2, 3)
        Spectrometer.Refs(2).GraphColor = Color.Olive : Spectrometer.mRefRawimport = True
        DBG = True : DocsDir = "MyDocs"
        Module_SaveLoad.Save_INI(ini)

        ' Loading before first gives every control a different value, so the later load of ini
        ' must really set each one rather than find it already set.
        Load(before)
        Assert.Equal(20, f.tk_TriggerLevel.Value)
        ' This nonzero bin survives only if loading ini runs no handler that clears the histogram.
        AudioIn.Bins(5) = 7
        Load(ini)
        Assert.Equal(7, AudioIn.Bins(5))                ' no handler cleared the histogram
        Assert.Equal({33, 40, -3, 2}, {f.tk_TriggerLevel.Value, f.tk_DeadTime.Value, f.tk_TrimLeft.Value, f.tk_Filter.Value})
        Assert.Equal({"5", ","}, {f.txt_SlotCounter.Text, f.txt_DecimalSeparator.Text})
        Assert.True(f.btn_NegPulses.Checked AndAlso f.rb_144000.Checked AndAlso f.rb_Bins1500.Checked)
        ' The default choices of each option group, and the header check box, must be off, so the
        ' loaded choices replaced them.
        Assert.False(f.rb_48000.Checked OrElse f.rb_Bins1000.Checked OrElse f.chk_ExportWithHeader.Checked)
        Assert.Equal(4, Spectrometer.Extra_Division)
        Assert.Equal(Color.FromArgb(1, 2, 3), Spectrometer.BGGraph_Color)
        Assert.Equal(Color.Olive, Spectrometer.Refs(2).GraphColor)
        Assert.True(Spectrometer.mRefRawimport AndAlso DBG)
        Assert.Equal("MyDocs", DocsDir)

        ' The starting settings go back while events are still off; their 48000 and 1000-bin
        ' choices are then checked.
        Load(before)
        Module_SaveLoad.EventsAreEnabled = True
        Assert.True(f.rb_48000.Checked AndAlso f.rb_Bins1000.Checked)
    End Sub

    <Fact>
    Public Sub DamagedOrMissingIni_KeepsWhatCannotBeRead()
        Dim f As Form1 = App()
        Dim ini As String = IO.Path.Combine(Temp, "damaged.ini")
        ' Each line tests one failure: a non-number, a value too large to keep, a line without
        ' '=', an empty line, an unknown key, an unknown colour name and a fraction. Only Filter=3
        ' is valid.
        IO.File.WriteAllLines(ini, {"TriggerLevel=abc", "DeadTime=99999", "no equals sign", "", "Unknown=5",
                                    "BGGraph_Color=NoSuchColour", "Filter=3", "Extra_Division=1.5"})
        Load(ini)
        ' The one valid line is applied although lines before it fail, so reading carries on past
        ' bad lines.
        Assert.Equal(3, f.tk_Filter.Value)
        Assert.Equal(20, f.tk_TriggerLevel.Value)
        Assert.Equal(80, f.tk_DeadTime.Value)
        Assert.Equal(Color.Red, Spectrometer.BGGraph_Color)
        Assert.Equal(2, Spectrometer.Extra_Division)
        ' A file in a folder that does not exist must load nothing and throw nothing, so Filter
        ' keeps 3.
        Load(IO.Path.Combine(Temp, "no such folder", "x.ini"))
        Assert.Equal(3, f.tk_Filter.Value)
    End Sub

    <Fact>
    Public Sub AdvancedOptions_ChangeTheDrawingSettings()
        App()
        Using adv As New Form_Adv
            adv.Show()
            ' Form_Adv shows the current background colour by name and writes its text boxes into
            ' Spectrometer fields.
            Assert.Equal("Red", adv.txt_Adv_BG_Color.Text)
            adv.txt_Adv_FineDivision.Text = "4"
            Assert.Equal(4, Spectrometer.Extra_Division)
            adv.txt_Adv_BGWidth.Text = "3"
            Assert.Equal(3, Spectrometer.BGGraph_Width)
            ' Each pair holds colour text and the expected R,G,B. The inputs are three numbers,
            ' the A/R/G/B text of a Color, and a known colour name.
            For Each c As String() In {({"0,128,255", "0,128,255"}), ({"A=255, R=1, G=2, B=3", "1,2,3"}), ({"Blue", "0,0,255"})}
                adv.txt_Adv_BG_Color.Text = c(0)
                ' The colour is parsed only when the box loses focus, so its Leave handler is
                ' called directly.
                Handler(adv, "txt_Adv_BG_Color_Leave")
                Dim bg As Color = Spectrometer.BGGraph_Color
                Assert.Equal(c(1), bg.R & "," & bg.G & "," & bg.B)
            Next
            adv.btn_Adv_Raw_Import.PerformClick()
            Assert.True(Spectrometer.mRefRawimport)

            ' txt_Adv_INI applies one INI-style line on Leave. An unknown key must leave both the
            ' reference colour and the unrelated BGGraph_Width unchanged.
            adv.txt_Adv_INI.Text = "Ref1_Color=140,80,0"
            Handler(adv, "txt_Adv_INI_Leave")
            Assert.Equal(Color.FromArgb(140, 80, 0), Spectrometer.Refs(1).GraphColor)
            adv.txt_Adv_INI.Text = "Nonsense=1"
            Handler(adv, "txt_Adv_INI_Leave")
            Assert.Equal(Color.FromArgb(140, 80, 0), Spectrometer.Refs(1).GraphColor)
            Assert.Equal(3, Spectrometer.BGGraph_Width)
        End Using
    End Sub

    <Fact>
    Public Sub ExportAndPlotImage_GoIntoDocsDir()
        Dim f As Form1 = App()
        StopRecorder()
        ' A fresh measurement with only bin 1 at 5 gives the export a known histogram.
        f.ToolStripButton_StartMeasure.PerformClick()
        AudioIn.Bins(1) = 5
        DocsDir = IO.Path.Combine(Temp, "docs")
        ' Deleting the folder makes sure the single .txt and .png found later are the ones this
        ' test wrote.
        If IO.Directory.Exists(DocsDir) Then IO.Directory.Delete(DocsDir, True)
        f.chk_ExportWithHeader.Checked = True : f.txt_DecimalSeparator.Text = "," : f.txt_FieldSeparator.Text = ";"
        f.ToolStripButton_Export.PerformClick()
        Dim lines As String() = IO.File.ReadAllLines(IO.Directory.GetFiles(DocsDir, "*.txt").Single)
        ' With the header on, the first line names the columns. Each row is bin, energy with the
        ' chosen decimal separator, and count, joined by ';'. Bin 1 at 2,0 KeV means 2 KeV per bin
        ' under the default calibration.
        Assert.Equal({"Bin;Energy (KeV);Counts", "0;0,0;0", "1;2,0;5"}, lines.Take(3))
        ' The 1001 lines are the header plus one row for each of the default 1000 bins.
        Assert.Equal(1001, lines.Length)
        ' Without a header, plain(1) is the row for bin 1. SaveHistogramFile returns the path it
        ' wrote.
        Dim plain As String() = IO.File.ReadAllLines(Module_SaveLoad.SaveHistogramFile(False, ".", ","))
        Assert.Equal("1,2.0,5", plain(1))

        ' The plot is drawn before saving, and the saved image must match the picture box's client
        ' size.
        Spectrometer.Draw()
        f.ToolStripButton_SavePlotAreaImage.PerformClick()
        Using png As Image = Image.FromFile(IO.Directory.GetFiles(DocsDir, "*.png").Single)
            Assert.Equal(f.PBox_Spectrum.ClientSize, png.Size)
        End Using
    End Sub

End Class
