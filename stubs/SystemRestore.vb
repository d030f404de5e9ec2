' Stand-in, compiled off Windows only, for WMI's SystemRestore class in root\default: Mono's
' GetObject cannot bind a winmgmts: moniker. Points are kept one file each in the folder
' RestorePoints of the working folder (named by sequence number; creation time, type and
' description a line each); System Restore counts as enabled while that folder exists.
Imports System.IO

Public Module WmiMonikers
    ''' <summary>
    ''' Binds the winmgmts: monikers of main and message, in place of Interaction.GetObject.
    ''' </summary>
    Public Function GetObject(ByVal PathName As String) As Object
        Return New SystemRestore()
    End Function
End Module

Public Class SystemRestore
    Private Const Folder As String = "RestorePoints"
    Public SequenceNumber As Integer
    Public CreationTime As String
    Public Description As String
    Public RestorePointType As Integer

    Public Function InstancesOf(ByVal ClassName As String) As List(Of SystemRestore)
        Dim points As New List(Of SystemRestore)
        If Directory.Exists(Folder) Then
            For Each name In Directory.GetFiles(Folder)
                Dim lines = File.ReadAllLines(name)
                points.Add(New SystemRestore With {.SequenceNumber = CInt(Path.GetFileName(name)), .CreationTime = lines(0), .RestorePointType = CInt(lines(1)), .Description = lines(2)})
            Next
        End If
        Return points.OrderBy(Function(p) p.SequenceNumber).ToList()
    End Function

    Public Function CreateRestorePoint(ByVal Description As String, ByVal RestorePointType As Integer, ByVal EventType As Integer) As Integer
        If Not Directory.Exists(Folder) Then
            Throw New InvalidOperationException("System Restore is disabled")
        End If
        Dim sequence = InstancesOf("SystemRestore").Select(Function(p) p.SequenceNumber).DefaultIfEmpty(0).Max() + 1
        File.WriteAllLines(Path.Combine(Folder, CStr(sequence)), {Date.UtcNow.ToString("yyyyMMddHHmmss.ffffff") & "+000", CStr(RestorePointType), Description})
        Return 0
    End Function

    Public Function Enable(ByVal Drive As String) As Integer
        Directory.CreateDirectory(Folder)
        Return 0
    End Function

    ''' <summary>
    ''' Records the point to restore at the next restart in the file PendingRestore.
    ''' </summary>
    Public Function Restore(ByVal SequenceNumber As Integer) As Integer
        If Not File.Exists(Path.Combine(Folder, CStr(SequenceNumber))) Then
            Return 1
        End If
        File.WriteAllText("PendingRestore", CStr(SequenceNumber))
        Return 0
    End Function
End Class
