''' <summary>
''' Shows the program's advanced settings and writes each change straight back to the shared globals
''' and the Spectrometer fields, with no separate apply step. Load copies the current values into
''' the controls, and each control's event handler then pushes its own value back as soon as it
''' changes. The two folder buttons let the user browse for a directory and keep it relative to the
''' application folder where possible.
''' </summary>
Public Class Form_Adv

    Private Sub Form_Adv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txt_Adv_FineDivision.NumericValueInteger = Spectrometer.Extra_Division
        btn_Adv_Debug.Checked = DBG
        btn_Adv_FWHMSetBase.Checked = FWHM_SetBase
        btn_Adv_Raw_Import.Checked = Spectrometer.mRefRawimport
        btn_Adv_UsemSpectrum.Checked = USE_Spectrum
        ' Color.ToString yields text such as "Color [Red]", so dropping the first 7 characters and
        ' the closing bracket leaves "Red" for editing.
        txt_Adv_BG_Color.Text = Spectrometer.BGGraph_Color.ToString.Substring(7).TrimEnd("]".ToCharArray)
        txt_Adv_BGWidth.Text = Spectrometer.BGGraph_Width.ToString
    End Sub

    Private Sub btn_Adv_FineDivision_CheckedChanged(ByVal Sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btn_Adv_Debug_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btn_Adv_Debug.ClickButtonArea
        DBG = btn_Adv_Debug.Checked
    End Sub

    Private Sub btn_Adv_FWHMSetBase_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btn_Adv_FWHMSetBase.ClickButtonArea
        FWHM_SetBase = btn_Adv_FWHMSetBase.Checked
    End Sub

    Private Sub btn_Adv_Raw_Import_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btn_Adv_Raw_Import.ClickButtonArea
        Spectrometer.mRefRawimport = btn_Adv_Raw_Import.Checked
    End Sub

    Private Sub btn_Adv_UsemSpectrum_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btn_Adv_UsemSpectrum.ClickButtonArea
        USE_Spectrum = btn_Adv_UsemSpectrum.Checked
    End Sub

    Private Sub txt_Adv_FineDivision_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Adv_FineDivision.TextChanged
        Spectrometer.Extra_Division = txt_Adv_FineDivision.NumericValueInteger
    End Sub


    Private Sub txt_Adv_BG_Color_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Adv_BG_Color.Leave
        ' The colour is read only when focus leaves the box, while the width below is sent on
        ' every keystroke, so partial width text reaches IV as it is typed.
        IVmode = True
        IV(IVadd("BGGraph_Color", txt_Adv_BG_Color.Text), Spectrometer.BGGraph_Color)
    End Sub

    Private Sub txt_Adv_BGWidth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Adv_BGWidth.TextChanged
        IVmode = True
        IV(IVadd("BGGraph_Width", txt_Adv_BGWidth.Text), Spectrometer.BGGraph_Width)
    End Sub

    Private Sub txt_Adv_INI_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Adv_INI.Leave
        IVmode = True
        SaveLoad_INI("-", txt_Adv_INI.Text)
    End Sub


    Private Sub btn_Adv_DocsFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Adv_DocsFolder.Click
        ' GetFullPath resolves a relative DocsDir against the current working directory, so the
        ' dialog opens on the stored folder.
        FolderBrowserDialog1.SelectedPath = IO.Path.GetFullPath(DocsDir)
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DocsDir = FolderBrowserDialog1.SelectedPath
            ' Removing the startup path and its backslash stores folders inside the application
            ' folder as relative paths, e.g. "C:\App\Docs" with StartupPath "C:\App" becomes
            ' "Docs"; folders elsewhere stay absolute.
            DocsDir = DocsDir.Replace(Application.StartupPath & "\", "")
        End If
    End Sub

    Private Sub btn_Adv_ExtraFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Adv_ExtraFolder.Click
        FolderBrowserDialog1.SelectedPath = IO.Path.GetFullPath(ExtraDir)
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ExtraDir = FolderBrowserDialog1.SelectedPath
            ExtraDir = ExtraDir.Replace(Application.StartupPath & "\", "")
        End If
    End Sub

End Class
