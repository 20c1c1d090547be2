' Stands in for the Microsoft Scripting Runtime (scrrun.dll): FileSystemObject, Folder, Drive, TextStream.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Scripting
    Public Enum IOMode
        ForReading = 1 : ForWriting = 2 : ForAppending = 8
    End Enum
    Public Enum Tristate
        TristateUseDefault = -2 : TristateTrue = -1 : TristateFalse = 0
    End Enum

    <ComVisible(True), ProgId("Scripting.FileSystemObject"), Guid("0D43FE01-F093-11CF-8940-00A0C9054228")>
    Public Class FileSystemObject
        Public Function FileExists(FileSpec As String) As Boolean
            Return File.Exists(FileSpec)
        End Function
        Public Function FolderExists(FolderSpec As String) As Boolean
            Return Directory.Exists(FolderSpec)
        End Function
        Public Function CreateFolder(Path As String) As Folder
            If Directory.Exists(Path) Then Throw New IOException("File already exists")
            Directory.CreateDirectory(Path)
            Return New Folder(Path)
        End Function
        Public Function GetFolder(FolderPath As String) As Folder
            If Not Directory.Exists(FolderPath) Then Throw New DirectoryNotFoundException("Path not found")
            Return New Folder(FolderPath)
        End Function
        Public Sub CopyFile(Source As String, Destination As String, Optional OverWriteFiles As Boolean = True)
            If Destination.EndsWith("\") OrElse Destination.EndsWith("/") Then Destination &= System.IO.Path.GetFileName(Source)
            File.Copy(Source, Destination, OverWriteFiles)
        End Sub
        Public Sub DeleteFile(FileSpec As String, Optional Force As Boolean = False)
            If Not File.Exists(FileSpec) Then Throw New FileNotFoundException("File not found", FileSpec)
            If Force Then File.SetAttributes(FileSpec, FileAttributes.Normal)
            File.Delete(FileSpec)
        End Sub
        Public Function OpenTextFile(FileName As String, Optional IOMode As IOMode = IOMode.ForReading, Optional Create As Boolean = False, Optional Format As Tristate = Tristate.TristateFalse) As TextStream
            If Not File.Exists(FileName) AndAlso (Not Create OrElse IOMode = IOMode.ForReading) Then Throw New FileNotFoundException("File not found", FileName)
            Dim enc = If(Format = Tristate.TristateTrue, Text.Encoding.Unicode, Text.Encoding.Default)
            If IOMode = IOMode.ForReading Then Return New TextStream(New StreamReader(FileName, enc), Nothing)
            Return New TextStream(Nothing, New StreamWriter(FileName, IOMode = IOMode.ForAppending, enc))
        End Function
    End Class

    Public Class Folder
        Private ReadOnly dir As DirectoryInfo
        Friend Sub New(p As String)
            dir = New DirectoryInfo(p)
        End Sub
        Public ReadOnly Property Path As String
            Get
                Return dir.FullName
            End Get
        End Property
        Public ReadOnly Property DateCreated As Date
            Get
                Return dir.CreationTime
            End Get
        End Property
        Public ReadOnly Property Drive As Drive
            Get
                Return New Drive(New DriveInfo(dir.Root.FullName))
            End Get
        End Property
    End Class

    Public Class Drive
        Private ReadOnly d As DriveInfo
        Friend Sub New(d As DriveInfo)
            Me.d = d
        End Sub
        ' No volume serial exists here; the volume's size in 4 KiB blocks stands for it (stable per volume).
        Public ReadOnly Property SerialNumber As Integer
            Get
                Return CInt((d.TotalSize \ 4096) And &H7FFFFFFF)
            End Get
        End Property
    End Class

    Public Class TextStream
        Private ReadOnly r As StreamReader, w As StreamWriter
        Friend Sub New(r As StreamReader, w As StreamWriter)
            Me.r = r : Me.w = w
        End Sub
        Public ReadOnly Property AtEndOfStream As Boolean
            Get
                Return r.Peek() < 0
            End Get
        End Property
        Public Function ReadLine() As String
            Return r.ReadLine()
        End Function
        Public Function ReadAll() As String
            Return r.ReadToEnd()
        End Function
        Public Sub Write(Text As String)
            w.Write(Text)
        End Sub
        Public Sub WriteLine(Optional Text As String = "")
            w.WriteLine(Text)
        End Sub
        Public Sub Close()
            r?.Dispose() : w?.Dispose()
        End Sub
    End Class
End Namespace
