''' <summary>
''' Output slots: Single values in a memory-mapped file that other programs open. The map is
''' backed by a file in the temp folder and also carries a map name.
''' </summary>
Public Class cMMF

    Friend FileName As String
    Private ReadOnly View As IO.MemoryMappedFiles.MemoryMappedViewAccessor

    Friend Sub New(ByVal MapName As String, ByVal Slots As Int32)
        FileName = IO.Path.Combine(IO.Path.GetTempPath, MapName & ".mmf")
        Dim mmf As IO.MemoryMappedFiles.MemoryMappedFile = IO.MemoryMappedFiles.MemoryMappedFile.CreateFromFile(FileName, IO.FileMode.OpenOrCreate, MapName, Slots * 4)
        View = mmf.CreateViewAccessor
    End Sub

    Friend Sub WriteSingle(ByVal Offset As Int32, ByVal Value As Single)
        View.Write(Offset, Value)
    End Sub

End Class
