' Stand-in for C1.C1Zip (ComponentOne Zip, not the real library): C1ZipFile and its Entries as the
' program uses them (create or open a zip, add files, list the entries with their CRC-32, check an
' entry's CRC-32, extract an entry to a folder), over System.IO.Compression.
Imports System.Collections.Generic
Imports System.IO
Imports System.IO.Compression

Namespace C1.C1Zip

    ''' <summary>A zip file on disk. Each operation opens the file, does its work and closes it again.</summary>
    Public Class C1ZipFile
        Private mPath As String = ""
        Private mEntries As C1ZipEntryCollection

        Public Sub New()
            mEntries = New C1ZipEntryCollection(Me)
        End Sub

        Friend ReadOnly Property FileName As String
            Get
                If mPath.Length = 0 Then Throw New InvalidOperationException("No zip file is open.")
                Return mPath
            End Get
        End Property

        Public ReadOnly Property Entries As C1ZipEntryCollection
            Get
                Return mEntries
            End Get
        End Property

        ''' <summary>True when the file exists and holds a readable zip directory.</summary>
        Public Shared Function IsZipFile(ByVal fileName As String) As Boolean
            Try
                Using za As ZipArchive = ZipFile.OpenRead(fileName)
                    Return True
                End Using
            Catch
                Return False
            End Try
        End Function

        ''' <summary>Makes a new, empty zip file (an existing one is replaced) and opens it.</summary>
        Public Sub Create(ByVal fileName As String)
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.ReadWrite)
                Using za As New ZipArchive(fs, ZipArchiveMode.Create)
                End Using
            End Using
            mPath = fileName
        End Sub

        ''' <summary>Opens an existing zip file.</summary>
        Public Sub Open(ByVal fileName As String)
            Using za As ZipArchive = ZipFile.OpenRead(fileName)
            End Using
            mPath = fileName
        End Sub

        Public Sub Close()
            mPath = ""
        End Sub
    End Class

    ''' <summary>The entries of a C1ZipFile, read from its central directory each time they are listed.</summary>
    Public Class C1ZipEntryCollection
        Implements IEnumerable(Of C1ZipEntry)

        Private ReadOnly mOwner As C1ZipFile

        Friend Sub New(ByVal owner As C1ZipFile)
            mOwner = owner
        End Sub

        ''' <summary>Adds a file under its own name (no folder part); an entry of that name is replaced.</summary>
        Public Sub Add(ByVal fileName As String)
            Dim entryName As String = Path.GetFileName(fileName.Replace("\"c, Path.DirectorySeparatorChar))
            Using za As ZipArchive = ZipFile.Open(mOwner.FileName, ZipArchiveMode.Update)
                Dim old As ZipArchiveEntry = za.GetEntry(entryName)
                If old IsNot Nothing Then old.Delete()
                za.CreateEntryFromFile(fileName, entryName, CompressionLevel.Optimal)
            End Using
        End Sub

        ''' <summary>Extracts the named entry into a folder, replacing a file of the same name.</summary>
        Public Sub Extract(ByVal entryName As String, ByVal destFolder As String)
            Using za As ZipArchive = ZipFile.OpenRead(mOwner.FileName)
                Dim ze As ZipArchiveEntry = za.GetEntry(entryName)
                If ze Is Nothing Then Throw New ArgumentException("Entry not found: " & entryName)
                Dim target As String
                If destFolder.EndsWith("\") OrElse destFolder.EndsWith("/") Then
                    target = destFolder & entryName
                Else
                    target = Path.Combine(destFolder, entryName)
                End If
                Dim folder As String = Path.GetDirectoryName(target)
                If folder.Length > 0 Then Directory.CreateDirectory(folder)
                ze.ExtractToFile(target, True)
            End Using
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of C1ZipEntry) Implements IEnumerable(Of C1ZipEntry).GetEnumerator
            Return ReadDirectory().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        ''' <summary>Reads name and stored CRC-32 of each entry from the zip's central directory.</summary>
        Private Function ReadDirectory() As List(Of C1ZipEntry)
            Dim list As New List(Of C1ZipEntry)
            Dim data() As Byte = File.ReadAllBytes(mOwner.FileName)
            ' The end-of-central-directory record: signature PK 5 6, searched from the end.
            Dim eocd As Integer = -1
            For i As Integer = data.Length - 22 To 0 Step -1
                If BitConverter.ToUInt32(data, i) = &H6054B50UI Then eocd = i : Exit For
            Next
            If eocd < 0 Then Throw New InvalidDataException("Not a zip file: " & mOwner.FileName)
            Dim count As Integer = BitConverter.ToUInt16(data, eocd + 10)
            Dim pos As Integer = CInt(BitConverter.ToUInt32(data, eocd + 16))
            For n As Integer = 1 To count
                If BitConverter.ToUInt32(data, pos) <> &H2014B50UI Then Throw New InvalidDataException("Damaged zip directory: " & mOwner.FileName)
                Dim crc As UInteger = BitConverter.ToUInt32(data, pos + 16)
                Dim nameLen As Integer = BitConverter.ToUInt16(data, pos + 28)
                Dim extraLen As Integer = BitConverter.ToUInt16(data, pos + 30)
                Dim commentLen As Integer = BitConverter.ToUInt16(data, pos + 32)
                Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(437)
                If (BitConverter.ToUInt16(data, pos + 8) And &H800US) <> 0 Then enc = System.Text.Encoding.UTF8
                list.Add(New C1ZipEntry(mOwner.FileName, enc.GetString(data, pos + 46, nameLen), crc))
                pos += 46 + nameLen + extraLen + commentLen
            Next
            Return list
        End Function
    End Class

    ''' <summary>One entry of a zip file: its name and the CRC-32 stored for it.</summary>
    Public Class C1ZipEntry
        Private ReadOnly mZipPath As String
        Private ReadOnly mName As String
        Private ReadOnly mCrc As UInteger

        Friend Sub New(ByVal zipPath As String, ByVal name As String, ByVal crc As UInteger)
            mZipPath = zipPath
            mName = name
            mCrc = crc
        End Sub

        Public ReadOnly Property FileName As String
            Get
                Return mName
            End Get
        End Property

        Public ReadOnly Property CRC32 As UInteger
            Get
                Return mCrc
            End Get
        End Property

        ''' <summary>Reads the entry's data back out of the zip and compares its CRC-32 with the stored one.</summary>
        Public Function CheckCRC32() As Boolean
            Try
                Using za As ZipArchive = ZipFile.OpenRead(mZipPath)
                    Dim ze As ZipArchiveEntry = za.GetEntry(mName)
                    If ze Is Nothing Then Return False
                    Using s As Stream = ze.Open()
                        Return ZipCrc.Compute(s) = mCrc
                    End Using
                End Using
            Catch
                Return False
            End Try
        End Function
    End Class

    ''' <summary>CRC-32 of zip files (reflected polynomial &amp;HEDB88320, initial and final value &amp;HFFFFFFFF).</summary>
    Friend Module ZipCrc
        Private ReadOnly Table() As UInteger = MakeTable()

        Private Function MakeTable() As UInteger()
            Dim t(255) As UInteger
            For n As UInteger = 0 To 255
                Dim c As UInteger = n
                For k As Integer = 1 To 8
                    If (c And 1UI) <> 0 Then c = &HEDB88320UI Xor (c >> 1) Else c >>= 1
                Next
                t(CInt(n)) = c
            Next
            Return t
        End Function

        Friend Function Compute(ByVal s As Stream) As UInteger
            Dim crc As UInteger = &HFFFFFFFFUI
            Dim buf(65535) As Byte
            Dim got As Integer = s.Read(buf, 0, buf.Length)
            Do While got > 0
                For i As Integer = 0 To got - 1
                    crc = Table(CInt((crc Xor buf(i)) And &HFFUI)) Xor (crc >> 8)
                Next
                got = s.Read(buf, 0, buf.Length)
            Loop
            Return crc Xor &HFFFFFFFFUI
        End Function
    End Module

End Namespace
