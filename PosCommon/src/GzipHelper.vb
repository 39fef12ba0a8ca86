Imports System.IO.Compression
Imports System.Runtime.Serialization.Formatters.Binary

Public Class GzipHelper

    ''' <summary>
    ''' Binary-serializes obj into memory, gzips those bytes, and returns the compressed bytes with
    ''' the uncompressed length that must later be passed to UncompressAndDeserialize.
    ''' </summary>
    Public Shared Function SerializeAndCompress(ByVal obj As Object) As ByteHelper
        Dim bf As BinaryFormatter
        bf = New BinaryFormatter()

        Dim sIn As IO.MemoryStream = New IO.MemoryStream
        bf.Serialize(sIn, obj)
        Dim sOut As IO.MemoryStream = New IO.MemoryStream
        Dim gOut As GZipStream = New GZipStream(sOut, CompressionMode.Compress)


        gOut.Write(sIn.ToArray(), 0, sIn.Length)
        gOut.Flush()
        ' Closing the GZipStream writes the gzip trailer, so sOut is read only after this; ToArray
        ' still works on the closed MemoryStream.
        gOut.Close()

        Return New ByteHelper With {.ByteArr = sOut.ToArray, .USize = sIn.Length}

    End Function

    ''' <summary>
    ''' Reverses SerializeAndCompress; USize must be the length recorded there, or the bytes given
    ''' to the deserializer are cut short or padded with zeros.
    ''' </summary>
    Public Shared Function UncompressAndDeserialize(ByVal b As Byte(), ByVal USize As Integer)
        Dim bf As BinaryFormatter
        Dim s As IO.MemoryStream

        s = New IO.MemoryStream(b)

        Dim sUnCompress As GZipStream
        sUnCompress = New GZipStream(s, CompressionMode.Decompress)

        Dim uncompressed As Byte() = New Byte(USize) {}            'This is why we save the size to the compressed stream either send it through before the compessed data.

        Dim totalRead As Integer = 0
        Dim bytesRead As Integer
        Do
            ' A single Read may return fewer bytes than asked for, so it repeats until USize bytes
            ' are in or Read returns 0 at the end of the stream.
            bytesRead = sUnCompress.Read(uncompressed, totalRead, USize - totalRead)
            totalRead += bytesRead
        Loop While bytesRead > 0 AndAlso totalRead < USize
        sUnCompress.Flush()
        sUnCompress.Close()


        Dim ds As IO.MemoryStream
        ds = New IO.MemoryStream(uncompressed)

        bf = New BinaryFormatter()
        ' Returns Object, so the caller must cast the result to the type that was serialized.
        Return bf.Deserialize(ds)

    End Function

End Class
