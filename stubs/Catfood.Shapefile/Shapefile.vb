' Stand-in for Catfood.Shapefile (not served here): reads an ESRI shapefile for real - the .shp main
' file (header, records, polygons with their parts and points) and the attributes of the .dbf beside it.
Imports System.Collections
Imports System.Collections.Generic
Imports System.IO
Imports System.Text

Namespace Catfood.Shapefile

    Public Enum ShapeType
        Null = 0
        Point = 1
        PolyLine = 3
        Polygon = 5
        MultiPoint = 8
        PointZ = 11
        PolyLineZ = 13
        PolygonZ = 15
        MultiPointZ = 18
        PointM = 21
        PolyLineM = 23
        PolygonM = 25
        MultiPointM = 28
        MultiPatch = 31
    End Enum

    Public Structure PointD
        Public X As Double
        Public Y As Double

        Public Sub New(x As Double, y As Double)
            Me.X = x : Me.Y = y
        End Sub
    End Structure

    ''' <summary>One record of the shapefile with its row of .dbf attributes.</summary>
    Public Class Shape
        Public ReadOnly Property Type As ShapeType
        Public ReadOnly Property RecordNumber As Integer
        Friend Names As String()
        Friend Values As String()

        Friend Sub New(type As ShapeType, recordNumber As Integer)
            _Type = type
            _RecordNumber = recordNumber
        End Sub

        Public Function GetMetadata(index As Integer) As String
            If Values Is Nothing OrElse index < 0 OrElse index >= Values.Length Then Throw New ArgumentOutOfRangeException(NameOf(index))
            Return Values(index)
        End Function

        Public Function GetMetadata(name As String) As String
            If Names IsNot Nothing Then
                For i As Integer = 0 To Names.Length - 1
                    If String.Equals(Names(i), name, StringComparison.OrdinalIgnoreCase) Then Return Values(i)
                Next
            End If
            Throw New ArgumentException("No attribute named " & name, NameOf(name))
        End Function
    End Class

    ''' <summary>A polygon record: each part is a ring of points.</summary>
    Public Class ShapePolygon
        Inherits Shape

        Public ReadOnly Property Parts As New List(Of PointD())

        Friend Sub New(type As ShapeType, recordNumber As Integer)
            MyBase.New(type, recordNumber)
        End Sub
    End Class

    ''' <summary>Opens a .shp file and enumerates its records (the object is its own enumerator).</summary>
    Public Class Shapefile
        Implements IEnumerable(Of Shape), IEnumerator(Of Shape)

        Private ReadOnly _shapes As New List(Of Shape)
        Private _index As Integer = -1

        Public Sub Open(path As String)
            _shapes.Clear()
            _index = -1
            Using r As New BinaryReader(File.OpenRead(path))
                If ReadBigInt(r) <> 9994 Then Throw New InvalidDataException("Not a shapefile: " & path)
                r.BaseStream.Position = 100
                Dim length As Long = r.BaseStream.Length
                While r.BaseStream.Position + 8 <= length
                    Dim number As Integer = ReadBigInt(r)
                    Dim contentEnd As Long = r.BaseStream.Position + 4 + 2L * ReadBigInt(r)
                    Dim type As ShapeType = CType(r.ReadInt32(), ShapeType)
                    Select Case type
                        Case ShapeType.Polygon, ShapeType.PolygonZ, ShapeType.PolygonM
                            Dim poly As New ShapePolygon(type, number)
                            r.BaseStream.Position += 32 ' bounding box
                            Dim numParts As Integer = r.ReadInt32()
                            Dim numPoints As Integer = r.ReadInt32()
                            Dim starts(numParts) As Integer
                            For i As Integer = 0 To numParts - 1
                                starts(i) = r.ReadInt32()
                            Next
                            starts(numParts) = numPoints
                            For i As Integer = 0 To numParts - 1
                                Dim pts(starts(i + 1) - starts(i) - 1) As PointD
                                For j As Integer = 0 To pts.Length - 1
                                    pts(j) = New PointD(r.ReadDouble(), r.ReadDouble())
                                Next
                                poly.Parts.Add(pts)
                            Next
                            _shapes.Add(poly)
                        Case Else
                            ' Every record other than a polygon becomes a plain Shape with no
                            ' geometry here, whereas the real library builds typed shapes such as
                            ' ShapePoint and ShapePolyLine.
                            _shapes.Add(New Shape(type, number))
                    End Select
                    r.BaseStream.Position = contentEnd
                End While
            End Using
            Dim dbf As String = System.IO.Path.ChangeExtension(path, ".dbf")
            If Not File.Exists(dbf) Then dbf = System.IO.Path.ChangeExtension(path, ".DBF")
            If File.Exists(dbf) Then ReadDbf(dbf)
        End Sub

        ''' <summary>dBASE table: a 32-byte header, 32-byte field descriptors ended by 0x0D, then fixed-width rows.</summary>
        Private Sub ReadDbf(path As String)
            Dim b As Byte() = File.ReadAllBytes(path)
            Dim rows As Integer = BitConverter.ToInt32(b, 4)
            Dim headerLen As Integer = BitConverter.ToUInt16(b, 8)
            Dim rowLen As Integer = BitConverter.ToUInt16(b, 10)
            Dim names As New List(Of String), widths As New List(Of Integer)
            Dim p As Integer = 32
            While p + 32 <= headerLen AndAlso b(p) <> &HD
                names.Add(Encoding.ASCII.GetString(b, p, 11).TrimEnd(ChrW(0), " "c))
                widths.Add(b(p + 16))
                p += 32
            End While
            Dim nameArr As String() = names.ToArray()
            For i As Integer = 0 To Math.Min(rows, _shapes.Count) - 1
                Dim pos As Integer = headerLen + i * rowLen + 1 ' past the deletion flag
                If pos + rowLen - 1 > b.Length Then Exit For
                Dim values(names.Count - 1) As String
                For f As Integer = 0 To names.Count - 1
                    values(f) = DecodeText(b, pos, widths(f)).Trim()
                    pos += widths(f)
                Next
                _shapes(i).Names = nameArr
                _shapes(i).Values = values
            Next
        End Sub

        Private Shared Function DecodeText(b As Byte(), index As Integer, count As Integer) As String
            Try
                Return New UTF8Encoding(False, True).GetString(b, index, count).TrimEnd(ChrW(0))
            Catch ex As DecoderFallbackException
                Return Encoding.GetEncoding("iso-8859-1").GetString(b, index, count).TrimEnd(ChrW(0))
            End Try
        End Function

        Private Shared Function ReadBigInt(r As BinaryReader) As Integer
            Dim b As Byte() = r.ReadBytes(4)
            Return (CInt(b(0)) << 24) Or (CInt(b(1)) << 16) Or (CInt(b(2)) << 8) Or b(3)
        End Function

        Public ReadOnly Property Current As Shape Implements IEnumerator(Of Shape).Current
            Get
                Return _shapes(_index)
            End Get
        End Property

        Private ReadOnly Property CurrentObject As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _index += 1
            Return _index < _shapes.Count
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            _index = -1
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of Shape) Implements IEnumerable(Of Shape).GetEnumerator
            Reset()
            Return Me
        End Function

        Private Function GetEnumeratorObject() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        ''' <summary>
        ''' Does nothing in this stub, since Open has already closed the .shp file and read the .dbf
        ''' whole. The real Shapefile releases its open database connection here.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
