' The stand-in capture control's recorder (see AxltmmCaptureCtrl.vb): an uncompressed AVI of
' 24-bit frames, one stream at the given frame rate, with its index written on Close.
Imports System.IO

Namespace AxLTMMLib

    Public Class AviWriter
        Private ReadOnly _writer As BinaryWriter
        Private ReadOnly _rate As Double
        Private ReadOnly _size As Size
        Private ReadOnly _frameBytes As Integer
        Private ReadOnly _offsets As New List(Of Integer)
        Private ReadOnly _started As Date = Date.Now
        Private _moviStart As Long

        Public Sub New(ByVal fileName As String, ByVal rate As Double, ByVal size As Size)
            _rate = rate
            _size = size
            _frameBytes = ((size.Width * 3 + 3) \ 4) * 4 * size.Height
            _writer = New BinaryWriter(File.Create(fileName))
            WriteHeaders()
            _moviStart = _writer.BaseStream.Position - 4
        End Sub

        ' Writes as many frames as the time since the start asks for at the frame rate.
        Public Sub WriteDueFrames(ByVal getFrame As Func(Of Bitmap))
            Dim due As Integer = CInt(Math.Floor((Date.Now - _started).TotalSeconds * _rate)) + 1
            If _offsets.Count >= due Then Return
            Using frame As Bitmap = getFrame()
                Dim data As Byte() = GetBits(frame)
                Do While _offsets.Count < due
                    _offsets.Add(CInt(_writer.BaseStream.Position - _moviStart))
                    Chunk("00db", data.Length)
                    _writer.Write(data)
                Loop
            End Using
        End Sub

        Public Sub Close()
            Dim moviEnd As Long = _writer.BaseStream.Position
            Chunk("idx1", _offsets.Count * 16)
            For Each offset As Integer In _offsets
                FourCC("00db")
                _writer.Write(&H10)
                _writer.Write(offset)
                _writer.Write(_frameBytes)
            Next
            Dim fileEnd As Long = _writer.BaseStream.Position
            Patch(4, fileEnd - 8)
            Patch(_moviStart - 4, moviEnd - _moviStart)
            Patch(48, _offsets.Count)
            Patch(140, _offsets.Count)
            _writer.Close()
        End Sub

        Private Sub WriteHeaders()
            Dim microSeconds As Integer = CInt(1000000 / _rate)
            FourCC("RIFF") : _writer.Write(0) : FourCC("AVI ")
            FourCC("LIST") : _writer.Write(4 + 64 + 12 + 64 + 48) : FourCC("hdrl")
            Chunk("avih", 56)
            For Each value As Integer In New Integer() {microSeconds, CInt(_frameBytes * _rate), 0, &H10, 0, 0, 1, _frameBytes, _size.Width, _size.Height, 0, 0, 0, 0}
                _writer.Write(value)
            Next
            FourCC("LIST") : _writer.Write(4 + 64 + 48) : FourCC("strl")
            Chunk("strh", 56)
            FourCC("vids") : FourCC("DIB ")
            ' Rate / Scale is the frame rate, kept to thousandths.
            For Each value As Integer In New Integer() {0, 0, 0, 1000, CInt(_rate * 1000), 0, 0, _frameBytes, -1, 0}
                _writer.Write(value)
            Next
            _writer.Write(0S) : _writer.Write(0S) : _writer.Write(CShort(_size.Width)) : _writer.Write(CShort(_size.Height))
            Chunk("strf", 40)
            For Each value As Integer In New Integer() {40, _size.Width, _size.Height}
                _writer.Write(value)
            Next
            _writer.Write(1S) : _writer.Write(24S)
            For Each value As Integer In New Integer() {0, _frameBytes, 0, 0, 0, 0}
                _writer.Write(value)
            Next
            FourCC("LIST") : _writer.Write(0) : FourCC("movi")
        End Sub

        ' The frame's rows bottom up, as a DIB keeps them.
        Private Function GetBits(ByVal frame As Bitmap) As Byte()
            Dim data(_frameBytes - 1) As Byte
            Dim stride As Integer = _frameBytes \ _size.Height
            Using sized As New Bitmap(frame, _size)
                Dim bits As Imaging.BitmapData = sized.LockBits(New Rectangle(Point.Empty, _size), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format24bppRgb)
                For y As Integer = 0 To _size.Height - 1
                    Runtime.InteropServices.Marshal.Copy(bits.Scan0 + y * bits.Stride, data, (_size.Height - 1 - y) * stride, _size.Width * 3)
                Next
                sized.UnlockBits(bits)
            End Using
            Return data
        End Function

        Private Sub FourCC(ByVal code As String)
            _writer.Write(Text.Encoding.ASCII.GetBytes(code))
        End Sub

        Private Sub Chunk(ByVal code As String, ByVal size As Integer)
            FourCC(code)
            _writer.Write(size)
        End Sub

        Private Sub Patch(ByVal position As Long, ByVal value As Long)
            _writer.Seek(CInt(position), SeekOrigin.Begin)
            _writer.Write(CInt(value))
            _writer.Seek(0, SeekOrigin.End)
        End Sub
    End Class

End Namespace
