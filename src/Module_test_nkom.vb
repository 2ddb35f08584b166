Module Module_test_nkom

    Friend Test_String As String = "Test"
    Friend Sub Dump_ControlText(ByVal container As Control)
        Dim lista As New List(Of String)
        lista.Add(container.Text)
    End Sub
    Friend Sub Test()
        Dim txt As String
        ' The date shown is the assembly file's last write time.
        txt = String.Format("Version: {0}<br>Dated: {1}", _
                            System.Reflection.Assembly.GetExecutingAssembly().GetName.Version.ToString, _
                            System.IO.File.GetLastWriteTime(System.Reflection.Assembly.GetExecutingAssembly.Location).ToShortDateString)
    End Sub

    Public Function ReplaceCC(ByVal m As System.Text.RegularExpressions.Match) As String
        ' The sliced match text becomes a custom DateTime format string.
        Return DateTime.Now.ToString(Slice(m.Value, 1, -2, 1))
    End Function
    ''' <summary>
    ''' The characters from index b (0-based) to index e counted from the end (-1 = the last);
    ''' for "abcd", b=1, e=-2 that is Mid("abcd",2,2), "bc".
    ''' </summary>
    Public Function Slice(ByVal s As String, ByVal b As Integer, Optional ByVal e As Integer = -1, Optional ByVal h As Integer = 1) As String
        If h = 1 Then
            Return (Mid(s, b + 1, s.Length + e - b + 1))
        End If
        Return ""
    End Function

End Module
