' Stands in for CsGL (an OpenGL binding, not to be had here): the GLU polygon tessellator hands on to the system's
' libGLU (libglu1-mesa), which needs no GL context; the display-list calls are plain, since nothing is drawn.
Imports System.Runtime.InteropServices

Namespace CsGL.OpenGL

    <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
    Public Delegate Sub GLUtessVertexProc(vertexData As IntPtr)
    <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
    Public Delegate Sub GLUtessErrorProc(errnum As UInteger)
    <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
    Public Delegate Sub GLUtessBeginProc(type As UInteger)
    <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
    Public Delegate Sub GLUtessEndProc()
    ''' <summary>Makes a new vertex where edges cross: coords(0..2), the four neighbours' data and weights, outData(0).</summary>
    Public Delegate Sub GLUtessCombineProc2(coords As CsGL.Pointers.RDouble, vertexData As CsGL.Pointers.RPVoid, weight As CsGL.Pointers.RFloat, outData As CsGL.Pointers.RPVoid)

    <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
    Friend Delegate Sub NativeCombineProc(coords As IntPtr, vertexData As IntPtr, weight As IntPtr, outData As IntPtr)

    ''' <summary>A GLU tessellator object and the callbacks it holds, kept from the garbage collector until it is deleted.</summary>
    Public Class GLUtesselator
        Friend Handle As IntPtr
        Friend ReadOnly Callbacks As New List(Of [Delegate])
    End Class

    ''' <summary>The OpenGL calls and constants; display lists only hand out names, as no GL context is drawn to.</summary>
    Public Class OpenGL
        Public Const GL_TRIANGLES As UInteger = &H4
        Public Const GL_TRIANGLE_STRIP As UInteger = &H5
        Public Const GL_TRIANGLE_FAN As UInteger = &H6
        Public Const GL_COMPILE As UInteger = &H1300
        Public Const GL_SMOOTH As UInteger = &H1D01

        Private Shared lastList As UInteger

        ''' <summary>The first of <paramref name="range"/> new display-list names.</summary>
        Public Shared Function glGenLists(range As Integer) As UInteger
            lastList += CUInt(range)
            Return lastList - CUInt(range) + 1UI
        End Function

        Public Shared Sub glNewList(list As UInteger, mode As UInteger)
        End Sub

        Public Shared Sub glEndList()
        End Sub

        Public Shared Sub glDeleteLists(list As UInteger, range As Integer)
        End Sub

        Public Shared Sub glShadeModel(mode As UInteger)
        End Sub
    End Class

    ''' <summary>The GLU tessellator, through libGLU.</summary>
    Public Class GLU
        Inherits OpenGL

        Public Const GLU_TESS_BEGIN As UInteger = 100100
        Public Const GLU_TESS_VERTEX As UInteger = 100101
        Public Const GLU_TESS_END As UInteger = 100102
        Public Const GLU_TESS_ERROR As UInteger = 100103
        Public Const GLU_TESS_COMBINE As UInteger = 100105

        Private Const LibGLU As String = "libGLU.so.1"
        <DllImport(LibGLU, EntryPoint:="gluNewTess")> Private Shared Function NewTess() As IntPtr
        End Function
        <DllImport(LibGLU, EntryPoint:="gluDeleteTess")> Private Shared Sub DeleteTess(tess As IntPtr)
        End Sub
        <DllImport(LibGLU, EntryPoint:="gluTessCallback")> Private Shared Sub TessCallback(tess As IntPtr, which As UInteger, callback As IntPtr)
        End Sub
        <DllImport(LibGLU, EntryPoint:="gluTessBeginPolygon")> Private Shared Sub TessBeginPolygon(tess As IntPtr, data As IntPtr)
        End Sub
        <DllImport(LibGLU, EntryPoint:="gluTessBeginContour")> Private Shared Sub TessBeginContour(tess As IntPtr)
        End Sub
        <DllImport(LibGLU, EntryPoint:="gluTessVertex")> Private Shared Sub TessVertex(tess As IntPtr, coords As Double(), data As IntPtr)
        End Sub
        <DllImport(LibGLU, EntryPoint:="gluTessEndContour")> Private Shared Sub TessEndContour(tess As IntPtr)
        End Sub
        <DllImport(LibGLU, EntryPoint:="gluTessEndPolygon")> Private Shared Sub TessEndPolygon(tess As IntPtr)
        End Sub

        Public Shared Function gluNewTess() As GLUtesselator
            Return New GLUtesselator With {.Handle = NewTess()}
        End Function

        Public Shared Sub gluDeleteTess(tess As GLUtesselator)
            DeleteTess(tess.Handle)
            tess.Handle = IntPtr.Zero
            tess.Callbacks.Clear()
        End Sub

        Public Shared Sub gluTessCallback(tess As GLUtesselator, which As UInteger, func As GLUtessVertexProc)
            SetCallback(tess, which, func)
        End Sub

        Public Shared Sub gluTessCallback(tess As GLUtesselator, which As UInteger, func As GLUtessErrorProc)
            SetCallback(tess, which, func)
        End Sub

        Public Shared Sub gluTessCallback(tess As GLUtesselator, which As UInteger, func As GLUtessBeginProc)
            SetCallback(tess, which, func)
        End Sub

        Public Shared Sub gluTessCallback(tess As GLUtesselator, which As UInteger, func As GLUtessEndProc)
            SetCallback(tess, which, func)
        End Sub

        Public Shared Sub gluTessCallback(tess As GLUtesselator, which As UInteger, func As GLUtessCombineProc2)
            SetCallback(tess, which, New NativeCombineProc(
                Sub(coords, vertexData, weight, outData) func(New CsGL.Pointers.RDouble(coords), New CsGL.Pointers.RPVoid(vertexData),
                                                            New CsGL.Pointers.RFloat(weight), New CsGL.Pointers.RPVoid(outData))))
        End Sub

        Private Shared Sub SetCallback(tess As GLUtesselator, which As UInteger, func As [Delegate])
            tess.Callbacks.Add(func)
            TessCallback(tess.Handle, which, Marshal.GetFunctionPointerForDelegate(func))
        End Sub

        Public Shared Sub gluTessBeginPolygon(tess As GLUtesselator, polygonData As IntPtr)
            TessBeginPolygon(tess.Handle, polygonData)
        End Sub

        Public Shared Sub gluTessBeginContour(tess As GLUtesselator)
            TessBeginContour(tess.Handle)
        End Sub

        ''' <summary>Adds a vertex: GLU copies coords (x, y, z) and hands data back to the callbacks.</summary>
        Public Shared Sub gluTessVertex(tess As GLUtesselator, coords As Double(), data As IntPtr)
            TessVertex(tess.Handle, coords, data)
        End Sub

        Public Shared Sub gluTessEndContour(tess As GLUtesselator)
            TessEndContour(tess.Handle)
        End Sub

        Public Shared Sub gluTessEndPolygon(tess As GLUtesselator)
            TessEndPolygon(tess.Handle)
        End Sub
    End Class

    ''' <summary>The OpenGL and GLU calls under one name.</summary>
    Public Class GL
        Inherits GLU
    End Class

End Namespace

Namespace CsGL.Pointers

    ''' <summary>A native array of doubles, read by index.</summary>
    Public Class RDouble
        Private ReadOnly pointer As IntPtr

        Public Sub New(pointer As IntPtr)
            Me.pointer = pointer
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Double
            Get
                Return BitConverter.Int64BitsToDouble(Marshal.ReadInt64(pointer, index * 8))
            End Get
        End Property
    End Class

    ''' <summary>A native array of floats, read by index.</summary>
    Public Class RFloat
        Private ReadOnly pointer As IntPtr

        Public Sub New(pointer As IntPtr)
            Me.pointer = pointer
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Single
            Get
                Return BitConverter.ToSingle(BitConverter.GetBytes(Marshal.ReadInt32(pointer, index * 4)), 0)
            End Get
        End Property
    End Class

    ''' <summary>A native array of pointers, read and written by index.</summary>
    Public Class RPVoid
        Private ReadOnly pointer As IntPtr

        Public Sub New(pointer As IntPtr)
            Me.pointer = pointer
        End Sub

        Default Public Property Item(index As Integer) As IntPtr
            Get
                Return Marshal.ReadIntPtr(pointer, index * IntPtr.Size)
            End Get
            Set(value As IntPtr)
                Marshal.WriteIntPtr(pointer, index * IntPtr.Size, value)
            End Set
        End Property
    End Class

End Namespace
