' Stand-in for the Windows COM object Scripting.FileSystemObject, which does not exist here.
' It serves only what getserial calls: GetDrive(...).SerialNumber, the volume serial as a signed
' 32-bit value, taken from this machine's /etc/machine-id (its first eight hex digits).
<Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject
    Public Function GetDrive(ByVal DriveSpec As String) As Drive
        Return New Drive
    End Function
End Class

Public Class Drive
    Public ReadOnly Property SerialNumber() As Integer
        Get
            Return Convert.ToInt32(Left(IO.File.ReadAllText("/etc/machine-id"), 8), 16)
        End Get
    End Property
End Class
