' Stand-in for the ActiveSync device link (RAPI) of OpenNETCF.Desktop.Communication.
' No Pocket PC is at hand here: the folder that the environment variable RAPI_DEVICE_ROOT
' names stands for the device's file system root "\". Only the members that frmMain calls.
Imports System.IO

Public Class RAPI

    Private root As String

    Public ReadOnly Property DevicePresent() As Boolean
        Get
            Dim folder As String = Environment.GetEnvironmentVariable("RAPI_DEVICE_ROOT")
            Return Not String.IsNullOrEmpty(folder) AndAlso Directory.Exists(folder)
        End Get
    End Property

    Public Sub Connect()
        If Not DevicePresent Then Throw New IOException("No device is connected")
        root = Environment.GetEnvironmentVariable("RAPI_DEVICE_ROOT")
    End Sub

    ' Like the device, fails when the parent folder is missing or the folder exists already.
    Public Sub CreateDeviceDirectory(ByVal path As String)
        Dim folder As String = DevicePath(path)
        If Not Directory.Exists(IO.Path.GetDirectoryName(folder)) Then Throw New DirectoryNotFoundException("No parent folder for " & path)
        If Directory.Exists(folder) OrElse File.Exists(folder) Then Throw New IOException(path & " exists already")
        Directory.CreateDirectory(folder)
    End Sub

    Public Sub CopyFileToDevice(ByVal localFile As String, ByVal deviceFile As String, ByVal overwrite As Boolean)
        File.Copy(localFile, DevicePath(deviceFile), overwrite)
    End Sub

    ' A device path, "\" separated, with or without a leading "\", as a path under the device folder.
    Private Function DevicePath(ByVal path As String) As String
        Return IO.Path.Combine(root, path.TrimStart("\"c).Replace("\"c, IO.Path.DirectorySeparatorChar))
    End Function

End Class
