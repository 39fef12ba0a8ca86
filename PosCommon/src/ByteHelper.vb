''' <summary>
''' Serializable holder for a compressed byte payload and its length before compression.
''' GzipHelper.SerializeAndCompress fills ByteArr and USize, and UncompressAndDeserialize needs that
''' USize to size its read buffer.
''' </summary>
<Serializable()>
Public Class ByteHelper
    Private m_ByteArr As Byte()
    ''' <summary>
    ''' Byte count before compression; it must travel with ByteArr, or decompression cannot be sized
    ''' correctly.
    ''' </summary>
    Private m_USize As Integer
    Private m_LastId As Integer

    Public Property ByteArr As Byte()
        Get
            Return m_ByteArr
        End Get
        Set(value As Byte())
            m_ByteArr = value
        End Set
    End Property

    Public Property USize As Integer
        Get
            Return m_USize
        End Get
        Set(value As Integer)
            m_USize = value
        End Set
    End Property

    Public Property LastId As Integer
        Get
            Return m_LastId
        End Get
        Set(value As Integer)
            m_LastId = value
        End Set
    End Property
End Class
