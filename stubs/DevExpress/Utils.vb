' Stand-in for DevExpress Utils (no registry serves it): image collections, tool tips and appearance settings, built on Windows Forms.

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Far
    End Enum

    ''' <summary>The images of an ImageCollection as a resource stores them (see the converter below).</summary>
    <TypeConverter(GetType(ImageCollectionStreamerConverter))>
    Public Class ImageCollectionStreamer
        Public ReadOnly Property Images As New List(Of Image)
    End Class

    ''' <summary>Reads "width, height, count" (a resource value) as that many blank, transparent images of that size.</summary>
    Public Class ImageCollectionStreamerConverter
        Inherits TypeConverter

        Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
            Return sourceType Is GetType(String) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function

        Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As Globalization.CultureInfo, ByVal value As Object) As Object
            If Not TypeOf value Is String Then Return MyBase.ConvertFrom(context, culture, value)
            Dim parts() As String = CStr(value).Split(","c)
            Dim width As Integer = Integer.Parse(parts(0).Trim(), Globalization.CultureInfo.InvariantCulture)
            Dim height As Integer = Integer.Parse(parts(1).Trim(), Globalization.CultureInfo.InvariantCulture)
            Dim count As Integer = Integer.Parse(parts(2).Trim(), Globalization.CultureInfo.InvariantCulture)
            Dim streamer As New ImageCollectionStreamer
            For i As Integer = 1 To count
                streamer.Images.Add(New Bitmap(width, height))
            Next
            Return streamer
        End Function
    End Class

    ''' <summary>A list of images of one size; a Windows Forms ImageList with the same images serves the list-based controls.</summary>
    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mImages As New List(Of Image)
        Private ReadOnly mImageList As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16)}

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Images As List(Of Image)
            Get
                Return mImages
            End Get
        End Property

        Public Property ImageSize As Size
            Get
                Return mImageList.ImageSize
            End Get
            Set(ByVal value As Size)
                mImageList.ImageSize = value
                SyncImageList()
            End Set
        End Property

        ''' <summary>Setting it replaces the images; ImageSize follows the size of the images.</summary>
        Public Property ImageStream As ImageCollectionStreamer
            Get
                Dim streamer As New ImageCollectionStreamer
                streamer.Images.AddRange(mImages)
                Return streamer
            End Get
            Set(ByVal value As ImageCollectionStreamer)
                mImages.Clear()
                If value IsNot Nothing Then mImages.AddRange(value.Images)
                If mImages.Count > 0 Then mImageList.ImageSize = mImages(0).Size
                SyncImageList()
            End Set
        End Property

        ''' <summary>The image at index of an ImageCollection or an ImageList, or Nothing when there is none.</summary>
        Friend Shared Function GetImage(ByVal images As Object, ByVal index As Integer) As Image
            If TypeOf images Is ImageCollection Then
                Dim own As List(Of Image) = CType(images, ImageCollection).mImages
                Return If(index >= 0 AndAlso index < own.Count, own(index), Nothing)
            End If
            Dim list As ImageList = TryCast(images, ImageList)
            If list Is Nothing OrElse index < 0 OrElse index >= list.Images.Count Then Return Nothing
            Return list.Images(index)
        End Function

        Friend ReadOnly Property ImageList As ImageList
            Get
                Return mImageList
            End Get
        End Property

        ''' <summary>An ImageList for a Windows Forms control: an ImageList as it is, an ImageCollection's own list.</summary>
        Friend Shared Function ToImageList(ByVal images As Object) As ImageList
            If TypeOf images Is ImageCollection Then Return CType(images, ImageCollection).ImageList
            Return TryCast(images, ImageList)
        End Function

        Private Sub SyncImageList()
            mImageList.Images.Clear()
            For Each img As Image In mImages
                mImageList.Images.Add(img)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then mImageList.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class ToolTipItem
        Public Property Text As String = ""
    End Class

    Public Class SuperToolTip
        Public ReadOnly Property Items As New List(Of ToolTipItem)

        Friend Function GetText() As String
            Dim lines As New List(Of String)
            For Each item As ToolTipItem In Items
                lines.Add(item.Text)
            Next
            Return String.Join(Environment.NewLine, lines.ToArray())
        End Function
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
    End Class

    ''' <summary>Colours and font of a part of a control; a value counts where its Options.UseXxx is set.</summary>
    Public Class AppearanceObject
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property Font As Font
        Public Property GradientMode As Drawing2D.LinearGradientMode
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        ''' <summary>Puts the values in use on a Windows Forms control.</summary>
        Friend Sub ApplyTo(ByVal control As Control)
            If Options.UseFont AndAlso Font IsNot Nothing Then control.Font = Font
            If Options.UseForeColor Then control.ForeColor = ForeColor
            If Options.UseBackColor Then control.BackColor = BackColor
        End Sub
    End Class

End Namespace
