' Stand-in for DevExpress.XtraRichEdit (not the real library): a rich text editor built on the Windows
' Forms RichTextBox. LoadDocument reads RTF, plain text, or the text of a Word 97-2003 .doc file
' (its piece table, read from the compound file); a blank or unknown document loads as empty text.
' Written from the calls in QuaveDor.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports DevExpress.Utils

Namespace DevExpress.XtraRichEdit

    Public Enum DocumentFormat
        Doc = 1
    End Enum

    Public Class RichEditAppearance
        Private ReadOnly mText As New AppearanceObject

        Public ReadOnly Property Text As AppearanceObject
            Get
                Return mText
            End Get
        End Property
    End Class

    Public Class RichEditMailMergeOptions
        ''' <summary>
        ''' Nothing in this stub reads this value, so it has no effect here, whereas DevExpress
        ''' applies it during mail merge.
        ''' </summary>
        Public Property KeepLastParagraph As Boolean = True
    End Class

    Public Class RichEditControlOptions
        Private ReadOnly mMailMerge As New RichEditMailMergeOptions

        Public ReadOnly Property MailMerge As RichEditMailMergeOptions
            Get
                Return mMailMerge
            End Get
        End Property
    End Class

    Public Class RichEditControl
        Inherits RichTextBox

        Private ReadOnly mAppearance As New RichEditAppearance
        Private ReadOnly mOptions As New RichEditControlOptions

        Public ReadOnly Property Appearance As RichEditAppearance
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property Options As RichEditControlOptions
            Get
                Return mOptions
            End Get
        End Property

        ' Reads the stream from its position to its end and shows the document's text.
        Public Sub LoadDocument(ByVal stream As Stream, ByVal format As DocumentFormat)
            ' The format argument is never read here: the bytes are checked for RTF, a compound
            ' file or plain text, so a .doc file loads as bare text with no formatting. DevExpress
            ' instead loads the stream in the format it is given and keeps that format's
            ' formatting.
            Dim data As Byte()
            Using ms As New MemoryStream
                stream.CopyTo(ms)
                data = ms.ToArray()
            End Using
            If mAppearance.Text.Font IsNot Nothing Then Font = mAppearance.Text.Font
            Dim text As String = Nothing
            Try
                If Encoding.ASCII.GetString(data, 0, Math.Min(5, data.Length)) = "{\rtf" Then
                    Rtf = Encoding.Default.GetString(data)
                    Return
                End If
                text = If(WordText.IsCompoundFile(data), WordText.Read(data), PlainText(data))
            Catch ex As Exception
                ' A blank, damaged or unknown document shows as empty text.
                text = Nothing
            End Try
            Me.Text = If(text, "")
        End Sub

        ' Bytes that decode as text (UTF-8, else the system code page) with no binary control codes.
        Private Shared Function PlainText(ByVal data As Byte()) As String
            Dim s As String
            Try
                s = New UTF8Encoding(False, True).GetString(data)
            Catch ex As DecoderFallbackException
                s = Encoding.Default.GetString(data)
            End Try
            s = s.TrimStart(ChrW(&HFEFF))
            For Each c As Char In s
                If c < " "c AndAlso c <> vbTab AndAlso c <> vbCr AndAlso c <> vbLf AndAlso c <> vbFormFeed Then Return Nothing
            Next
            Return s
        End Function
    End Class

    ' The main text of a Word 97-2003 document: the compound file's WordDocument stream, its File
    ' Information Block and the piece table (Clx) in the table stream.
    Friend NotInheritable Class WordText
        Private ReadOnly mData As Byte()
        Private ReadOnly mSectorSize As Integer
        Private ReadOnly mMiniSectorSize As Integer
        Private ReadOnly mMiniCutoff As Integer
        Private ReadOnly mFat As New List(Of Integer)
        Private ReadOnly mMiniFat As New List(Of Integer)
        Private ReadOnly mNames As New List(Of String)
        Private ReadOnly mStarts As New List(Of Integer)
        Private ReadOnly mSizes As New List(Of Integer)
        Private mMiniStream As Byte()

        Private Const EndOfChain As Integer = -2

        Friend Shared Function IsCompoundFile(ByVal data As Byte()) As Boolean
            Dim sig As Byte() = {&HD0, &HCF, &H11, &HE0, &HA1, &HB1, &H1A, &HE1}
            If data.Length < 512 Then Return False
            For i As Integer = 0 To 7
                If data(i) <> sig(i) Then Return False
            Next
            Return True
        End Function

        ' Returns Nothing when the file holds no Word text.
        Friend Shared Function Read(ByVal data As Byte()) As String
            Dim cf As New WordText(data)
            Dim doc As Byte() = cf.Stream("WordDocument")
            If doc Is Nothing OrElse doc.Length < &H1AA OrElse BitConverter.ToUInt16(doc, 0) <> &HA5EC Then Return Nothing
            Dim flags As Integer = BitConverter.ToUInt16(doc, &HA)
            Dim table As Byte() = cf.Stream(If((flags And &H200) <> 0, "1Table", "0Table"))
            Dim ccpText As Integer = BitConverter.ToInt32(doc, &H4C)
            Dim fcClx As Integer = BitConverter.ToInt32(doc, &H1A2)
            If table Is Nothing OrElse ccpText <= 0 Then Return Nothing
            Dim pos As Integer = fcClx
            Do While table(pos) = 1
                pos += 3 + BitConverter.ToInt16(table, pos + 1)
            Loop
            If table(pos) <> 2 Then Return Nothing
            Dim lcb As Integer = BitConverter.ToInt32(table, pos + 1)
            Dim plc As Integer = pos + 5
            Dim n As Integer = (lcb - 4) \ 12
            Dim sb As New StringBuilder
            Dim ansi As Encoding = Encoding.GetEncoding(1252)
            For i As Integer = 0 To n - 1
                Dim cpStart As Integer = BitConverter.ToInt32(table, plc + 4 * i)
                Dim cpEnd As Integer = Math.Min(BitConverter.ToInt32(table, plc + 4 * (i + 1)), ccpText)
                If cpEnd <= cpStart Then Continue For
                Dim fc As Integer = BitConverter.ToInt32(table, plc + 4 * (n + 1) + 8 * i + 2)
                Dim count As Integer = cpEnd - cpStart
                If (fc And &H40000000) <> 0 Then
                    sb.Append(ansi.GetString(doc, (fc And &H3FFFFFFF) \ 2, count))
                Else
                    sb.Append(Encoding.Unicode.GetString(doc, fc, 2 * count))
                End If
            Next
            Return Clean(sb.ToString())
        End Function

        ' Paragraph marks become line ends; field codes are dropped, their results kept.
        Private Shared Function Clean(ByVal s As String) As String
            Dim sb As New StringBuilder
            Dim depth As Integer = 0
            For Each c As Char In s
                Select Case AscW(c)
                    Case 19 : depth += 1
                    Case 20 : depth = Math.Max(0, depth - 1)
                    Case 21
                    Case 13, 11, 12 : If depth = 0 Then sb.Append(vbLf)
                    Case 7 : If depth = 0 Then sb.Append(vbTab)
                    Case 9 : If depth = 0 Then sb.Append(vbTab)
                    Case Is < 32
                    Case Else : If depth = 0 Then sb.Append(c)
                End Select
            Next
            Return sb.ToString().TrimEnd(ChrW(10))
        End Function

        Private Sub New(ByVal data As Byte())
            mData = data
            mSectorSize = 1 << BitConverter.ToUInt16(data, &H1E)
            mMiniSectorSize = 1 << BitConverter.ToUInt16(data, &H20)
            mMiniCutoff = BitConverter.ToInt32(data, &H38)
            ' The FAT's sectors: 109 in the header, the rest in the DIFAT chain.
            Dim fatSectors As New List(Of Integer)
            For i As Integer = 0 To 108
                Dim s As Integer = BitConverter.ToInt32(data, &H4C + 4 * i)
                If s >= 0 Then fatSectors.Add(s)
            Next
            Dim difat As Integer = BitConverter.ToInt32(data, &H44)
            Dim guard As Integer = 0
            Do While difat >= 0 AndAlso guard < 10000
                Dim per As Integer = mSectorSize \ 4 - 1
                For i As Integer = 0 To per - 1
                    Dim s As Integer = BitConverter.ToInt32(data, Offset(difat) + 4 * i)
                    If s >= 0 Then fatSectors.Add(s)
                Next
                difat = BitConverter.ToInt32(data, Offset(difat) + 4 * per)
                guard += 1
            Loop
            For Each s As Integer In fatSectors
                For i As Integer = 0 To mSectorSize \ 4 - 1
                    mFat.Add(BitConverter.ToInt32(data, Offset(s) + 4 * i))
                Next
            Next
            Dim miniFat As Byte() = Chain(BitConverter.ToInt32(data, &H3C), -1)
            For i As Integer = 0 To miniFat.Length \ 4 - 1
                mMiniFat.Add(BitConverter.ToInt32(miniFat, 4 * i))
            Next
            Dim dir As Byte() = Chain(BitConverter.ToInt32(data, &H30), -1)
            For e As Integer = 0 To dir.Length \ 128 - 1
                Dim at As Integer = e * 128
                Dim nameLength As Integer = Math.Max(0, Math.Min(64, BitConverter.ToUInt16(dir, at + &H40)) - 2)
                mNames.Add(Encoding.Unicode.GetString(dir, at, nameLength))
                mStarts.Add(BitConverter.ToInt32(dir, at + &H74))
                mSizes.Add(BitConverter.ToInt32(dir, at + &H78))
            Next
            If mNames.Count > 0 Then mMiniStream = Chain(mStarts(0), mSizes(0))
        End Sub

        Private Function Offset(ByVal sector As Integer) As Integer
            Return (sector + 1) * mSectorSize
        End Function

        ' The bytes of a sector chain, cut to size when size >= 0.
        Private Function Chain(ByVal first As Integer, ByVal size As Integer) As Byte()
            Dim ms As New MemoryStream
            Dim s As Integer = first
            Do While s >= 0 AndAlso s < mFat.Count AndAlso ms.Length < mData.Length
                ms.Write(mData, Offset(s), Math.Min(mSectorSize, mData.Length - Offset(s)))
                s = mFat(s)
            Loop
            Return Cut(ms, size)
        End Function

        Private Function MiniChain(ByVal first As Integer, ByVal size As Integer) As Byte()
            Dim ms As New MemoryStream
            Dim s As Integer = first
            Do While s >= 0 AndAlso s < mMiniFat.Count AndAlso ms.Length < size AndAlso s * mMiniSectorSize < mMiniStream.Length
                ms.Write(mMiniStream, s * mMiniSectorSize, Math.Min(mMiniSectorSize, mMiniStream.Length - s * mMiniSectorSize))
                s = mMiniFat(s)
            Loop
            Return Cut(ms, size)
        End Function

        Private Shared Function Cut(ByVal ms As MemoryStream, ByVal size As Integer) As Byte()
            Dim all As Byte() = ms.ToArray()
            If size < 0 OrElse size >= all.Length Then Return all
            Dim part(size - 1) As Byte
            Array.Copy(all, part, size)
            Return part
        End Function

        Private Function Stream(ByVal name As String) As Byte()
            Dim i As Integer = mNames.IndexOf(name)
            If i < 0 Then Return Nothing
            If mSizes(i) < mMiniCutoff AndAlso mMiniStream IsNot Nothing Then Return MiniChain(mStarts(i), mSizes(i))
            Return Chain(mStarts(i), mSizes(i))
        End Function
    End Class

End Namespace
