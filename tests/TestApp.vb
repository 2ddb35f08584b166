
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's main window, started once as the program starts it, on a silent recording.
''' </summary>
Friend Module TestApp

    ''' <summary>
    ''' Every file the tests write goes here; the first App call creates the folder.
    ''' </summary>
    Friend ReadOnly Temp As String = IO.Path.Combine(IO.Path.GetTempPath, "SolriVanTests")
    Private ReadOnly Defaults As String = IO.Path.Combine(Temp, "defaults.ini")
    ''' <summary>
    ''' The one Form1 shared by all tests; the assembly attribute keeps tests from running at once.
    ''' </summary>
    Private mForm As Form1

    Friend Function App() As Form1
        ' The first call points the recorder at a 1000-sample silent WAV and deletes any
        ' SolriVan.ini beside the program, so Form1 starts on its built-in settings; those
        ' settings are then saved as Defaults.
        If mForm Is Nothing Then
            IO.Directory.CreateDirectory(Temp)
            Environment.SetEnvironmentVariable("WAVELIB_DEVICES", WriteWav("silence.wav", New Int16(999) {}, 48000))
            IO.File.Delete(IO.Path.Combine(Application.StartupPath, "SolriVan.ini"))
            mForm = Global.SolriVan.My.MyProject.Forms.Form1
            mForm.Show()
            Module_SaveLoad.Save_INI(Defaults)
        Else                                            ' each test starts from the defaults
            ' Later calls reload Defaults with events off, then run the trigger-level scroll
            ' handler once with events back on.
            Module_SaveLoad.EventsAreEnabled = False
            Module_SaveLoad.IVmode = True
            Module_SaveLoad.SaveLoad_INI(Defaults)
            Module_SaveLoad.EventsAreEnabled = True
            Handler(mForm, "tk_TriggerLevel_Scroll")
        End If
        Return mForm
    End Function

    ''' <summary>Stops the recorder, so that only the test's own samples reach AudioIn.</summary>
    Friend Sub StopRecorder()
        Dim device As Int32 = AudioIn.InputDevice
        ' RecordStart runs with InputDevice -1, and then the device number is put back, so a later
        ' RecordStart opens the same device.
        AudioIn.InputDevice = -1
        AudioIn.RecordStart()
        AudioIn.InputDevice = device
    End Sub

    ''' <summary>Lets the program's own timers tick for a while.</summary>
    Friend Sub Pump(ByVal Milliseconds As Int32)
        Dim clock As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew
        While clock.ElapsedMilliseconds < Milliseconds
            ' DoEvents handles queued messages, timer ticks included, on the test thread until the
            ' time is up.
            Application.DoEvents()
        End While
    End Sub

    Friend Function WriteWav(ByVal Name As String, ByVal Samples As Int16(), ByVal Rate As Int32) As String
        Dim file As String = IO.Path.Combine(Temp, Name)
        Using w As New IO.BinaryWriter(IO.File.Create(file))
            ' A 44-byte PCM header: RIFF size 36 plus data bytes, a 16-byte fmt chunk, format 1,
            ' one channel, byte rate Rate × 2, block align 2, 16 bits; 48000 samples give 96000
            ' data bytes.
            w.Write("RIFF".ToCharArray) : w.Write(36 + Samples.Length * 2) : w.Write("WAVEfmt ".ToCharArray)
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(Rate) : w.Write(Rate * 2)
            w.Write(CShort(2)) : w.Write(CShort(16)) : w.Write("data".ToCharArray) : w.Write(Samples.Length * 2)
            For Each s As Int16 In Samples
                w.Write(s)
            Next
        End Using
        Return file
    End Function

    ''' <summary>Pulses of the given heights (negative: downwards), 100 samples apart.</summary>
    Friend Function Pulses(ByVal ParamArray Heights As Int32()) As Int16()
        ' For one height, the buffer holds 200 samples with the pulse at indexes 50 to 59, and
        ' every pulse starts at a multiple of 100 plus 50.
        Dim s(Heights.Length * 100 + 99) As Int16
        For p As Int32 = 0 To Heights.Length - 1
            For k As Int32 = 0 To 9
                ' Each pulse jumps to its height and decays by e^(-k/3) over ten samples; for
                ' 8000, k = 9 gives about 398.
                s(50 + p * 100 + k) = CShort(Heights(p) * Math.Exp(-k / 3.0))
            Next
        Next
        Return s
    End Function

    Friend Sub Feed(ByVal Samples As Int16())
        ' The whole array goes to AudioIn.ProcessSamples as one buffer.
        AudioIn.ProcessSamples(Samples, Samples.Length)
    End Sub

    ''' <summary>Calls one of the form's private handlers, as its event would.</summary>
    Friend Sub Handler(ByVal Target As Object, ByVal Name As String, Optional ByVal e As EventArgs = Nothing)
        ' The handler is found by name through reflection and invoked with the target as sender
        ' and with e, or EventArgs.Empty if no e is given.
        Target.GetType.GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Target, If(e, EventArgs.Empty)})
    End Sub

    Friend Sub SetField(ByVal Target As Object, ByVal Name As String, ByVal Value As Object)
        Target.GetType.GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Target, Value)
    End Sub

    ''' <summary>Runs Action while closing each message box it opens; returns their count.</summary>
    Friend Function WithMessageBoxesClosed(ByVal Action As Action) As Int32
        Dim closed As Int32 = 0
        ' Every 300 ms, the timer closes any open form other than the program's three and counts
        ' it. It ticks only while Action pumps messages.
        Using t As New Timer With {.Interval = 300}
            AddHandler t.Tick, Sub()
                                   ' OpenForms is copied to a list first, because closing a form
                                   ' changes the collection.
                                   For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                                       If Not (TypeOf f Is Form1 OrElse TypeOf f Is Form2 OrElse TypeOf f Is Form_Adv) Then f.Close() : closed += 1
                                   Next
                               End Sub
            t.Start()
            Action()
        End Using
        Return closed
    End Function

    Friend Function CountColor(ByVal Image As Image, ByVal c As Color) As Int32
        ' The image is copied into a Bitmap so that GetPixel can read it; pixels are compared by
        ' ARGB, alpha included.
        Dim bmp As New Bitmap(Image), n As Int32 = 0
        For x As Int32 = 0 To bmp.Width - 1
            For y As Int32 = 0 To bmp.Height - 1
                If bmp.GetPixel(x, y).ToArgb = c.ToArgb Then n += 1
            Next
        Next
        Return n
    End Function

End Module
