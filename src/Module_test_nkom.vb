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
    ''' Mid is 1-based and takes s.Length - b - e characters; for "abcd", b=1, e=-2 that is
    ''' Mid("abcd",1,5), which stops at the end and gives "abcd".
    ''' </summary>
    Public Function Slice(ByVal s As String, ByVal b As Integer, Optional ByVal e As Integer = -1, Optional ByVal h As Integer = 1) As String
        If h = 1 Then
            Return (Mid(s, b, s.Length - b - e))
        End If
        Return ""
    End Function

End Module
