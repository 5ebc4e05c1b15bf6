' Stand-in for the WPF imaging types of PresentationCore (System.Windows.Media and
' System.Windows.Media.Imaging), which Mono does not have. Only the members that CMYKCheck and
' CMYKConvert (mdlCommon.vb) call are here. SixLabors.ImageSharp decodes the file, CMYK JPEG included,
' to RGB pixels, and writes the JPEG; the JPEG frame header tells a CMYK file.
Imports System.Collections.ObjectModel
Imports System.IO
Imports SixLabors.ImageSharp
Imports SixLabors.ImageSharp.PixelFormats

Namespace Global.System.Windows.Media

    Public Structure PixelFormat
        Friend Name As String
        Public Shared Operator =(ByVal a As PixelFormat, ByVal b As PixelFormat) As Boolean
            Return a.Name = b.Name
        End Operator
        Public Shared Operator <>(ByVal a As PixelFormat, ByVal b As PixelFormat) As Boolean
            Return a.Name <> b.Name
        End Operator
    End Structure

    Public NotInheritable Class PixelFormats
        Public Shared ReadOnly Property Cmyk32 As New PixelFormat With {.Name = "Cmyk32"}
        Public Shared ReadOnly Property Bgra32 As New PixelFormat With {.Name = "Bgra32"}
        Public Shared ReadOnly Property Bgr32 As New PixelFormat With {.Name = "Bgr32"}
        Public Shared ReadOnly Property Bgr24 As New PixelFormat With {.Name = "Bgr24"}
    End Class

    Public Class ColorContext
        Public Sub New(ByVal pixelFormat As PixelFormat)
        End Sub
    End Class

End Namespace

Namespace Global.System.Windows.Media.Imaging

    Public Enum BitmapCreateOptions
        None = 0
        PreservePixelFormat = 1
    End Enum

    Public Enum BitmapCacheOption
        [Default] = 0
    End Enum

    ''' <summary>Decoded pixels (already RGB) and the pixel format of the source.</summary>
    Public Class BitmapSource
        Friend Pixels As Image(Of Rgb24)
        Public Property Format As PixelFormat
    End Class

    Public Class BitmapFrame
        Inherits BitmapSource

        Public ReadOnly Property ColorContexts As ReadOnlyCollection(Of ColorContext)
            Get
                Return New ReadOnlyCollection(Of ColorContext)({New ColorContext(Format)})
            End Get
        End Property

        Public Shared Function Create(ByVal stream As Stream) As BitmapFrame
            Dim bytes() As Byte
            Using copy As New MemoryStream
                stream.CopyTo(copy)
                bytes = copy.ToArray()
            End Using
            Dim frame As New BitmapFrame With {.Pixels = Image.Load(Of Rgb24)(bytes)}
            frame.Format = If(JpegComponents(bytes) = 4, PixelFormats.Cmyk32, PixelFormats.Bgr24)
            Return frame
        End Function

        ''' <summary>The number of colour components in a JPEG's frame header (4 for CMYK), or 0.</summary>
        Private Shared Function JpegComponents(ByVal bytes() As Byte) As Integer
            If bytes.Length < 4 OrElse bytes(0) <> &HFF OrElse bytes(1) <> &HD8 Then Return 0
            Dim pos As Integer = 2
            Do While pos + 9 < bytes.Length AndAlso bytes(pos) = &HFF
                Dim marker As Byte = bytes(pos + 1)
                ' SOF0 to SOF15 less DHT (C4), JPG (C8) and DAC (CC) hold the frame header.
                If marker >= &HC0 AndAlso marker <= &HCF AndAlso marker <> &HC4 AndAlso marker <> &HC8 AndAlso marker <> &HCC Then
                    Return bytes(pos + 9)
                End If
                pos += 2 + (CInt(bytes(pos + 2)) << 8 Or bytes(pos + 3))
            Loop
            Return 0
        End Function

        Public Shared Function Create(ByVal source As BitmapSource) As BitmapFrame
            Return New BitmapFrame With {.Pixels = source.Pixels, .Format = source.Format}
        End Function
    End Class

    Public Class BitmapDecoder
        Public ReadOnly Property Frames As ReadOnlyCollection(Of BitmapFrame)

        Private Sub New(ByVal frame As BitmapFrame)
            Frames = New ReadOnlyCollection(Of BitmapFrame)({frame})
        End Sub

        Public Shared Function Create(ByVal stream As Stream, ByVal createOptions As BitmapCreateOptions, ByVal cacheOption As BitmapCacheOption) As BitmapDecoder
            Return New BitmapDecoder(BitmapFrame.Create(stream))
        End Function
    End Class

    ''' <summary>The pixels are RGB once decoded, so the conversion only sets the new format.</summary>
    Public Class ColorConvertedBitmap
        Inherits BitmapSource
        Public Sub New(ByVal source As BitmapSource, ByVal sourceColorContext As ColorContext, ByVal destinationColorContext As ColorContext, ByVal format As PixelFormat)
            Pixels = source.Pixels
            Me.Format = format
        End Sub
    End Class

    Public MustInherit Class BitmapEncoder
        Public ReadOnly Property Frames As New List(Of BitmapFrame)
        Public MustOverride Sub Save(ByVal stream As Stream)
    End Class

    Public Class JpegBitmapEncoder
        Inherits BitmapEncoder
        Public Overrides Sub Save(ByVal stream As Stream)
            Frames(0).Pixels.SaveAsJpeg(stream)
        End Sub
    End Class

End Namespace
