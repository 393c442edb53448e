' Stand-in for WMI (winmgmts), compiled into garmeria: the VB runtime's GetObject("winmgmts:...")
' cannot create the ActiveX component here. This module-level GetObject in the global namespace
' takes its place for CheckZuCe.IDEName, which calls InstancesOf("Win32_DiskDrive") and reads each
' disk's Model. The disks are this machine's, with Model read from /sys/block/*/device/model.
Public Module Wmi
    Public Function GetObject(ByVal PathName As String) As Object
        Return New WmiService
    End Function
End Module

Public Class WmiService
    Public Function InstancesOf(ByVal ClassName As String) As IEnumerable
        Dim Disks As New List(Of Win32DiskDrive)
        If IO.Directory.Exists("/sys/block") Then
            For Each Folder As String In IO.Directory.GetDirectories("/sys/block")
                Dim ModelFile As String = IO.Path.Combine(Folder, "device/model")
                If IO.File.Exists(ModelFile) Then Disks.Add(New Win32DiskDrive With {.Model = IO.File.ReadAllText(ModelFile).Trim()})
            Next
        End If
        Return Disks
    End Function
End Class

Public Class Win32DiskDrive
    Public Property Model As String
End Class
