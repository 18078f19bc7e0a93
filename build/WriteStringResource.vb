' Build task: turns the page's literal markup into the Win32 string resource that the precompiled
' page reads (type 0xEBB, name 101, language 0), as a .res file for the compiler.
Public Class WriteStringResource
    Inherits Microsoft.Build.Utilities.Task

    <Microsoft.Build.Framework.Required>
    Public Property Source As String

    <Microsoft.Build.Framework.Required>
    Public Property Destination As String

    Public Overrides Function Execute() As Boolean
        Dim data As Byte() = System.IO.File.ReadAllBytes(Source)
        Using w As New System.IO.BinaryWriter(System.IO.File.Create(Destination))
            ' The empty entry that every .res file starts with.
            w.Write(0) : w.Write(32) : w.Write(&HFFFF) : w.Write(&HFFFF) : w.Write(New Byte(15) {})
            ' DataSize, HeaderSize, TYPE 0xEBB, NAME 101, DataVersion, MemoryFlags, LanguageId, Version, Characteristics.
            w.Write(data.Length) : w.Write(32) : w.Write(&HEBBFFFF) : w.Write(&H65FFFF)
            w.Write(0) : w.Write(CShort(&H30)) : w.Write(CShort(0)) : w.Write(0) : w.Write(0)
            w.Write(data) : w.Write(New Byte((4 - data.Length Mod 4) Mod 4 - 1) {})
        End Using
        Return True
    End Function
End Class
