' Stand-in for the Scripting runtime's FileSystemObject (ProgId "Scripting.FileSystemObject"): the drives
' and their serial numbers. On this system a drive is a mounted file system; its serial number is
' derived from the volume's identity (device and root path), as stable as the volume.

Namespace Scripting
    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        Public Function Drives(ByVal DriveSpec As String) As Drive
            Return New Drive(DriveSpec)
        End Function
    End Class

    Public Class Drive
        Private ReadOnly root As IO.DriveInfo

        Public Sub New(ByVal spec As String)
            Dim path As String = If(String.IsNullOrEmpty(spec) OrElse spec = "\", "/", spec)
            If path.Length = 1 AndAlso Char.IsLetter(path(0)) Then path = "/"
            root = IO.DriveInfo.GetDrives().Where(Function(d) path.StartsWith(d.Name)).OrderByDescending(Function(d) d.Name.Length).First()
        End Sub

        Public ReadOnly Property SerialNumber As Integer
            Get
                Dim h As Long = 17
                For Each c As Char In root.Name & "|" & root.DriveFormat & "|" & root.TotalSize.ToString()
                    h = (h * 31 + AscW(c)) And &H7FFFFFFF
                Next
                Return CInt(h)
            End Get
        End Property
    End Class
End Namespace
