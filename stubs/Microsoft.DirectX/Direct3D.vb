' Stands in for Microsoft.DirectX.Direct3D (a GPU renderer, not to be had here): a plain device that keeps the
' state, transforms, materials and vertex buffers that it is given, and draws nothing.

Namespace Microsoft.DirectX.Direct3D

    Public Enum SwapEffect
        Discard = 1
    End Enum

    Public Enum MultiSampleType
        None = 0
    End Enum

    Public Enum DeviceType
        Hardware = 1
    End Enum

    <Flags>
    Public Enum CreateFlags
        SoftwareVertexProcessing = 32
    End Enum

    Public Enum FillMode
        Solid = 3
    End Enum

    Public Enum Cull
        None = 1
    End Enum

    <Flags>
    Public Enum ClearFlags
        Target = 1
    End Enum

    <Flags>
    Public Enum VertexFormats
        Position = 2
        Diffuse = 64
    End Enum

    Public Enum PrimitiveType
        TriangleList = 4
        TriangleStrip = 5
        TriangleFan = 6
    End Enum

    <Flags>
    Public Enum Usage
        [WriteOnly] = 8
        SoftwareProcessing = 16
    End Enum

    Public Enum Pool
        Managed = 1
    End Enum

    <Flags>
    Public Enum LockFlags
        None = 0
    End Enum

    ''' <summary>How a device presents to its window.</summary>
    Public Class PresentParameters
        Public Property SwapEffect As SwapEffect
        Public Property Windowed As Boolean
        Public Property DeviceWindow As Control
        Public Property MultiSample As MultiSampleType
    End Class

    ''' <summary>The display adapters; there is one, the default.</summary>
    Public NotInheritable Class Manager
        Public Shared ReadOnly Property Adapters As New AdapterListCollection
    End Class

    Public Class AdapterListCollection
        Public ReadOnly Property [Default] As New AdapterInformation
    End Class

    Public Class AdapterInformation
        Public ReadOnly Property Adapter As Integer = 0
    End Class

    ''' <summary>The colours a surface reflects.</summary>
    Public Structure Material
        Public Property Ambient As Color
    End Structure

    ''' <summary>The vertex layouts.</summary>
    Public NotInheritable Class CustomVertex

        ''' <summary>A vertex with a position and a colour (ARGB).</summary>
        Public Structure PositionColored
            Public X As Single
            Public Y As Single
            Public Z As Single
            Public Color As Integer

            Public Const Format As VertexFormats = VertexFormats.Position Or VertexFormats.Diffuse

            Public Sub New(xvalue As Single, yvalue As Single, zvalue As Single, c As Integer)
                X = xvalue
                Y = yvalue
                Z = zvalue
                Color = c
            End Sub
        End Structure
    End Class

    ''' <summary>Vertices held for a device's draws.</summary>
    Public Class VertexBuffer
        Implements IDisposable

        Friend Data As Array

        Public Sub New(typeVertexType As Type, numVerts As Integer, device As Device, usage As Usage, vertexFormat As VertexFormats, pool As Pool)
            Data = Array.CreateInstance(typeVertexType, numVerts)
        End Sub

        ''' <summary>Copies <paramref name="data"/> (an array of vertices) into the buffer from vertex lockAtOffset on.</summary>
        Public Sub SetData(data As Object, lockAtOffset As Integer, flags As LockFlags)
            Array.Copy(CType(data, Array), 0, Me.Data, lockAtOffset, Math.Min(CType(data, Array).Length, Me.Data.Length - lockAtOffset))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Data = Nothing
        End Sub
    End Class

    ''' <summary>The world, view and projection transforms of a device.</summary>
    Public Class Transforms
        Public Property World As Matrix = Matrix.Identity
        Public Property View As Matrix = Matrix.Identity
        Public Property Projection As Matrix = Matrix.Identity
    End Class

    ''' <summary>The render states of a device.</summary>
    Public Class RenderStates
        Public Property FillMode As FillMode = FillMode.Solid
        Public Property Lighting As Boolean = True
        Public Property Ambient As Color = Color.Black
        Public Property CullMode As Cull
    End Class

    ''' <summary>
    ''' A rendering device on a window. It keeps its state; scenes, clears and draws show nothing. Reset takes the new
    ''' presentation parameters and drops the transforms and render states back to their defaults.
    ''' </summary>
    Public Class Device
        Implements IDisposable

        Public ReadOnly Property Transform As New Transforms
        Public ReadOnly Property RenderState As New RenderStates
        Public Property PresentationParameters As PresentParameters
        Public Property VertexFormat As VertexFormats
        Public Property Material As Material
        Public ReadOnly Property Disposed As Boolean
        Private stream As VertexBuffer

        Public Sub New(adapter As Integer, deviceType As DeviceType, renderWindow As Control, behaviorFlags As CreateFlags, ParamArray presentationParameters As PresentParameters())
            Me.PresentationParameters = presentationParameters(0)
        End Sub

        Public Sub Clear(flags As ClearFlags, color As Color, zdepth As Single, stencil As Integer)
        End Sub

        Public Sub BeginScene()
        End Sub

        Public Sub EndScene()
        End Sub

        Public Sub Present()
            If _Disposed Then Throw New ObjectDisposedException(NameOf(Device))
        End Sub

        Public Sub Reset(ParamArray presentationParameters As PresentParameters())
            Me.PresentationParameters = presentationParameters(0)
            _Transform = New Transforms
            _RenderState = New RenderStates
        End Sub

        Public Sub SetStreamSource(streamNumber As Integer, streamData As VertexBuffer, offsetInBytes As Integer)
            stream = streamData
        End Sub

        Public Sub DrawPrimitives(primitiveType As PrimitiveType, startVertex As Integer, primitiveCount As Integer)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _Disposed = True
        End Sub
    End Class

End Namespace
