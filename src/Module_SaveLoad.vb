''' <summary>
''' Stores the program's settings as Name=value lines and writes time-stamped exports into DocsDir.
''' SaveLoad_INI walks one fixed list of IV calls, and IVmode decides the direction: False copies
''' each variable into IniLines and then into the file, True first fills IniLines from a file or
''' text and copies matching values back. IV keeps IniLines as state shared with SaveLoad_INI, so
''' IVmode must be set before SaveLoad_INI runs; Save_INI does this for saving. The histogram export
''' combines AudioIn's bins with the spectrometer's energy calibration.
''' </summary>
Module Module_SaveLoad

    Friend EventsAreEnabled As Boolean

    '=======================================================================================
    '  INI STORE
    '  IVmode True: values go from the INI lines into the variables.
    '  IVmode False: values go from the variables into the INI lines.
    '=======================================================================================
    Friend IVmode As Boolean
    ''' <summary>
    ''' Emptied at the start of every SaveLoad_INI pass, so the lines of one pass never mix with
    ''' those of an earlier one.
    ''' </summary>
    Private IniLines As New List(Of String)
    Private ReadOnly Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

    Friend Function IVadd(ByVal Name As String, ByVal Text As String) As String
        IniLines.Add(Name & "=" & Text)
        Return Name
    End Function

    ''' <summary>
    ''' Fields and control properties are passed ByRef through Object, so VB copies the result back
    ''' into them after the call and converts it to their own type. A control that refuses the value
    ''' raises its error at that copy-back.
    ''' </summary>
    Friend Sub IV(ByVal Name As String, ByRef Value As Object, Optional ByVal Active As Boolean = True)
        If Not Active Then Return
        If Not IVmode Then
            If TypeOf Value Is Color Then
                Dim c As Color = DirectCast(Value, Color)
                ' A named colour is saved by its name; any other colour is saved as R,G,B, and its
                ' alpha is dropped.
                IVadd(Name, If(c.IsNamedColor, c.Name, c.R & "," & c.G & "," & c.B))
            Else
                IVadd(Name, Convert.ToString(Value, Inv))
            End If
            Return
        End If
        ' The last line with this name wins.
        Dim txt As String = Nothing
        ' The search runs from the end, so the last line wins. The "=" in the prefix keeps a name
        ' from matching a longer name that begins with it.
        For i As Int32 = IniLines.Count - 1 To 0 Step -1
            If IniLines(i).StartsWith(Name & "=") Then
                txt = IniLines(i).Substring(Name.Length + 1).Trim
                Exit For
            End If
        Next
        ' A name that has no line leaves the variable unchanged, so an empty or missing file keeps
        ' every default.
        If txt Is Nothing Then Return
        If TypeOf Value Is Color Then
            ' The digit groups decide the form. "255,128,0" gives three matches and
            ' FromArgb(255,128,0); four matches are read as alpha first. Any other text is tried
            ' as a known colour name.
            Dim n As Text.RegularExpressions.MatchCollection = Text.RegularExpressions.Regex.Matches(txt, "\d+")
            If n.Count = 3 Then
                Value = Color.FromArgb(CInt(n(0).Value), CInt(n(1).Value), CInt(n(2).Value))
            ElseIf n.Count = 4 Then
                Value = Color.FromArgb(CInt(n(0).Value), CInt(n(1).Value), CInt(n(2).Value), CInt(n(3).Value))
            ElseIf Color.FromName(txt).IsKnownColor Then
                Value = Color.FromName(txt)
            End If
        ElseIf TypeOf Value Is String Then
            Value = txt
        Else
            ' Integer, Single, Boolean: a value that does not convert leaves the setting as it is.
            Try
                ' The current value's type picks the target type. With the invariant culture,
                ' "0.5" becomes the Single 0.5 on any system locale, and "True" becomes a Boolean.
                Value = Convert.ChangeType(txt, Value.GetType, Inv)
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The one list of settings. FileName "" is the INI file beside the program, "-" the lines
    ''' in Text.
    ''' </summary>
    Friend Sub SaveLoad_INI(ByVal FileName As String, Optional ByVal Text As String = "")
        ' An empty FileName means SolriVan.ini in the program's startup folder.
        If FileName = "" Then FileName = IO.Path.Combine(Application.StartupPath, "SolriVan.ini")
        IniLines.Clear()
        If IVmode Then
            If FileName = "-" Then
                ' Both CR and LF split the text, and empty entries are dropped, so CRLF, LF and
                ' blank lines all work.
                IniLines.AddRange(Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))
            ElseIf IO.File.Exists(FileName) Then
                IniLines.AddRange(IO.File.ReadAllLines(FileName))
            End If
        End If
        ' A value that a control refuses (out of its range) is skipped and the rest still load.
        On Error Resume Next
        With Form1
            IV("TriggerLevel", .tk_TriggerLevel.Value)
            IV("DeadTime", .tk_DeadTime.Value)
            IV("TrimLeft", .tk_TrimLeft.Value)
            IV("TrimRight", .tk_TrimRight.Value)
            IV("Filter", .tk_Filter.Value)
            IV("SlotCounter", .txt_SlotCounter.Text)
            IV("SlotMeter", .txt_SlotMeter.Text)
            IV("NegPulses", .btn_NegPulses.Checked)
            IV("InputDevice", .txt_InputDevice.Text)
            IV("Rate48000", .rb_48000.Checked)
            IV("Rate96000", .rb_96000.Checked)
            IV("Rate144000", .rb_144000.Checked)
            IV("Rate192000", .rb_192000.Checked)
            IV("Bins500", .rb_Bins500.Checked)
            IV("Bins1000", .rb_Bins1000.Checked)
            IV("Bins1500", .rb_Bins1500.Checked)
            IV("ExportWithHeader", .chk_ExportWithHeader.Checked)
            IV("DecimalSeparator", .txt_DecimalSeparator.Text)
            IV("FieldSeparator", .txt_FieldSeparator.Text)
        End With
        With Spectrometer
            IV("Extra_Division", .Extra_Division)
            IV("BGGraph_Color", .BGGraph_Color)
            IV("BGGraph_Width", .BGGraph_Width)
            ' Refs is used from 1 to 3; slot 0 holds no spectrum.
            IV("Ref1_Color", .Refs(1).GraphColor)
            IV("Ref2_Color", .Refs(2).GraphColor)
            IV("Ref3_Color", .Refs(3).GraphColor)
            IV("RefRawImport", .mRefRawimport)
        End With
        IV("Debug", DBG)
        IV("FWHM_SetBase", FWHM_SetBase)
        IV("USE_Spectrum", USE_Spectrum)
        IV("DocsDir", DocsDir)
        IV("ExtraDir", ExtraDir)
        ' The file is written only when saving to a real path. Loading, or the "-" name, leaves
        ' the result in IniLines only.
        If Not IVmode AndAlso FileName <> "-" Then IO.File.WriteAllLines(FileName, IniLines)
    End Sub

    Friend Sub Save_INI(ByVal FileName As String)
        ' Only saving sets IVmode here; a load has to set IVmode True before it calls
        ' SaveLoad_INI.
        IVmode = False
        SaveLoad_INI(FileName)
    End Sub

    '=======================================================================================
    '  IMAGE AND HISTOGRAM FILES, time-stamped, into DocsDir
    '=======================================================================================
    Private Function DocsFile(ByVal Extension As String) As String
        Dim folder As String = IO.Path.Combine(Application.StartupPath, DocsDir)
        IO.Directory.CreateDirectory(folder)
        ' The name is precise to the second, so two exports with the same extension in the same
        ' second give the same path, and the second one overwrites the first.
        Return IO.Path.Combine(folder, "Spectrum_" & Now.ToString("yyyyMMdd_HHmmss") & Extension)
    End Function

    Friend Function SavePlotImage() As String
        Dim file As String = DocsFile(".png")
        Form1.PBox_Spectrum.Image.Save(file, Imaging.ImageFormat.Png)
        Return file
    End Function

    Friend Function SaveHistogramFile(ByVal WithHeader As Boolean, ByVal DecimalSeparator As String, ByVal FieldSeparator As String) As String
        Dim file As String = DocsFile(".txt")
        Dim lines As New List(Of String)
        If WithHeader Then lines.Add("Bin" & FieldSeparator & "Energy (KeV)" & FieldSeparator & "Counts")
        ' Covers the current bin count only. With mLastBinIndex at -1, the file holds the header
        ' line at most.
        For i As Int32 = 0 To Spectrometer.mLastBinIndex
            ' The energy is formatted with the invariant culture, then "." is swapped for the
            ' chosen separator. For example, bin 320 at 1000 bins with no trim gives 640.0, which
            ' becomes "640,0" when the separator is ",".
            lines.Add(i.ToString & FieldSeparator &
                      Spectrometer.BinToEnergy(i).ToString("0.0", Inv).Replace(".", DecimalSeparator) &
                      FieldSeparator & AudioIn.Bins(i).ToString)
        Next
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

End Module
