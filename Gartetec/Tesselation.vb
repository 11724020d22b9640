' Turns one polygon outline, given as arrays of doubles, into a flat list of triangle vertices
' using the GLU tessellator. The constructor pins each point array so its address can serve as the
' per-vertex data pointer. tess registers the callbacks and feeds the points as a single contour.
' GLU then calls begin, vertex and end for each primitive, and combine where edges cross; these
' callbacks gather vertices and expand strips and fans into plain triangles in trianglesPt. tess
' then releases all native memory and clears the input, so the points are fed only once per
' instance.
Imports System.Runtime.InteropServices

Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D


Imports CsGL.OpenGL
Imports CsGL.Util
Imports CsGL.Basecode
Imports CsGL.Pointers

Public Class Tesselation
    Public erreur As Boolean = False
    Public combine As Boolean = False

    ''' <summary>
    ''' Each inner array is one input vertex; its first three values are x, y, z.
    ''' </summary>
    Private listePoints()() As Double
    Private listePointsPtr() As IntPtr
    Private listePointsGCH() As GCHandle
    ''' <summary>
    ''' Vertices of the primitive being emitted, reset by beginCallback and expanded by endCallback.
    ''' </summary>
    Private listePointsOut As ArrayList
    ''' <summary>
    ''' Output: every three consecutive entries form one triangle, each entry a three-double array.
    ''' </summary>
    Public trianglesPt As ArrayList

    Private startList As UInteger
    ''' <summary>
    ''' Unmanaged blocks allocated in combineCallback2, kept here so tess can free them after
    ''' tessellation.
    ''' </summary>
    Private combinePtrs As New ArrayList

    Dim typePrimitive As PrimitiveType


    Sub New(ByRef listePointsVal()() As Double)

        Me.listePoints = listePointsVal

        ReDim listePointsPtr(Me.listePoints.Length - 1)
        ReDim listePointsGCH(Me.listePoints.Length - 1)

        For i As Integer = 0 To Me.listePoints.Length - 1
            ' Pinning keeps the garbage collector from moving the array while GLU holds its
            ' address.
            Me.listePointsGCH(i) = GCHandle.Alloc(listePoints(i), GCHandleType.Pinned)
            Me.listePointsPtr(i) = Me.listePointsGCH(i).AddrOfPinnedObject()
        Next

        Me.listePointsOut = New ArrayList

        Me.trianglesPt = New ArrayList()
    End Sub

    Public Sub tess()

        Me.startList = CsGL.OpenGL.OpenGL.glGenLists(1)

        Dim tesselateur As GLUtesselator = GLU.gluNewTess()

        GLU.gluTessCallback(tesselateur, Convert.ToUInt32(GLU.GLU_TESS_VERTEX), New CsGL.OpenGL.GLUtessVertexProc(AddressOf vertexCallback))
        GLU.gluTessCallback(tesselateur, Convert.ToUInt32(GLU.GLU_TESS_ERROR), New CsGL.OpenGL.GLUtessErrorProc(AddressOf errorCallback))
        GLU.gluTessCallback(tesselateur, Convert.ToUInt32(GLU.GLU_TESS_BEGIN), New CsGL.OpenGL.GLUtessBeginProc(AddressOf beginCallback))
        GLU.gluTessCallback(tesselateur, Convert.ToUInt32(GLU.GLU_TESS_END), New CsGL.OpenGL.GLUtessEndProc(AddressOf endCallback))
        'NOTE: This line is very important for when we come on to combine features!!!
        GLU.gluTessCallback(tesselateur, Convert.ToUInt32(GLU.GLU_TESS_COMBINE), New CsGL.OpenGL.GLUtessCombineProc2(AddressOf combineCallback2))

        ' Tessellation runs inside a display list compile, and the list is deleted right after, so
        ' only the callbacks' collected triangles remain.
        CsGL.OpenGL.OpenGL.glNewList(startList, Convert.ToUInt32(CsGL.OpenGL.OpenGL.GL_COMPILE))
        CsGL.OpenGL.OpenGL.glShadeModel(Convert.ToUInt32(CsGL.OpenGL.OpenGL.GL_SMOOTH))
        GL.gluTessBeginPolygon(tesselateur, CType(Nothing, IntPtr))
        GLU.gluTessBeginContour(tesselateur)

        For i As Integer = 0 To Me.listePoints.Length - 1
            ' The third argument comes back as the data pointer in vertexCallback and in
            ' combineCallback2's vertex_data.
            CsGL.OpenGL.GL.gluTessVertex(tesselateur, Me.listePoints(i), Me.listePointsPtr(i))
        Next

        GLU.gluTessEndContour(tesselateur)

        GLU.gluTessEndPolygon(tesselateur)
        CsGL.OpenGL.OpenGL.glEndList()

        GLU.gluDeleteTess(tesselateur)
        CsGL.OpenGL.OpenGL.glDeleteLists(Me.startList, 1)

        For Each p As IntPtr In Me.combinePtrs
            Marshal.FreeHGlobal(p)
        Next
        Me.combinePtrs.Clear()

        ' Handles may be freed only after gluDeleteTess, once GLU no longer reads the pinned
        ' addresses.
        For i As Integer = 0 To Me.listePointsGCH.Length - 1
            Me.listePointsGCH(i).Free()
        Next

        Array.Clear(Me.listePoints, 0, Me.listePoints.Length)
        Array.Clear(Me.listePointsPtr, 0, Me.listePointsPtr.Length)
        Array.Clear(Me.listePointsGCH, 0, Me.listePointsGCH.Length)

    End Sub

    ''' <summary>
    ''' Copies the first three doubles into a new array, so stored vertices do not alias pinned or
    ''' unmanaged memory.
    ''' </summary>
    Public Sub vertexCallback(ByVal data As IntPtr)

        Dim temp As Double() = New Double(2) {}

        Marshal.Copy(data, temp, 0, 3)

        listePointsOut.Add(temp)

    End Sub

    Public Sub errorCallback(ByVal mode As UInteger)
        erreur = True

    End Sub

    Public Sub beginCallback(ByVal mode As UInteger)


        ' Any other mode leaves the previous primitive type in place.
        If (mode.Equals(Convert.ToUInt32(CsGL.OpenGL.OpenGL.GL_TRIANGLE_FAN))) Then
            typePrimitive = PrimitiveType.TriangleFan

        ElseIf (mode.Equals(Convert.ToUInt32(CsGL.OpenGL.OpenGL.GL_TRIANGLE_STRIP))) Then
            typePrimitive = PrimitiveType.TriangleStrip

        ElseIf (mode.Equals(Convert.ToUInt32(CsGL.OpenGL.OpenGL.GL_TRIANGLES))) Then


            typePrimitive = PrimitiveType.TriangleList

        End If

        Me.listePointsOut.Clear()


    End Sub

    Public Sub endCallback()

        If (typePrimitive = PrimitiveType.TriangleStrip) Then

            ' A strip of n vertices gives n-2 triangles: with 5 vertices, (0,1,2), (1,2,3) and
            ' (2,3,4).
            For i As Integer = 0 To listePointsOut.Count - 3
                trianglesPt.Add(listePointsOut(i))
                trianglesPt.Add(listePointsOut(i + 1))
                trianglesPt.Add(listePointsOut(i + 2))
            Next

        ElseIf (typePrimitive = PrimitiveType.TriangleFan) Then

            ' Fan triangles share vertex 0: with 5 vertices, (0,1,2), (0,2,3) and (0,3,4).
            For i As Integer = 1 To listePointsOut.Count - 2
                trianglesPt.Add(listePointsOut(0)) ' Le premier point : "Le pivot"
                trianglesPt.Add(listePointsOut(i))
                trianglesPt.Add(listePointsOut(i + 1))
            Next
        ElseIf (typePrimitive = PrimitiveType.TriangleList) Then

            For i As Integer = 0 To listePointsOut.Count - 1
                trianglesPt.Add(listePointsOut(i))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Creates a new vertex where edges intersect: the position is copied from coords, and values 3
    ''' to 5 are weighted sums of the four neighbours' values.
    ''' </summary>
    Public Sub combineCallback2(ByVal coords As CsGL.Pointers.RDouble, ByVal vertex_data As CsGL.Pointers.RPVoid, ByVal weight As CsGL.Pointers.RFloat, ByVal dataOut As CsGL.Pointers.RPVoid)

        Me.combine = True

        Dim newVertex As Double() = New Double(6) {}

        newVertex(0) = coords(0)
        newVertex(1) = coords(1)
        newVertex(2) = coords(2)

        Dim tempArrayVertex As Double()()
        Dim vertexPtr As IntPtr
        Dim j As Integer
        Dim tempPTR As IntPtr

        ReDim tempArrayVertex(4)


        For j = 0 To 3
            ReDim tempArrayVertex(j)(5)
            tempPTR = vertex_data((j))
            ' A null neighbour keeps its zero-filled array, so it adds nothing to the weighted
            ' sum.
            If (tempPTR.ToInt32 <> 0) Then
                Marshal.Copy(vertex_data((j)), tempArrayVertex(j), 0, 6)
            Else
                MessageBox.Show("Erreur marshalcopy")
            End If
        Next

        For i As Integer = 3 To 5

            ' With weights 0.5, 0.5, 0, 0 and neighbour values 1 and 3, the result is 2.
            newVertex(i) = weight(0) * tempArrayVertex(0)(i) + weight(1) * tempArrayVertex(1)(i) + weight(2) * tempArrayVertex(2)(i) + weight(3) * tempArrayVertex(3)(i)

        Next

        ' 48 bytes hold six doubles; the block stays alive until tess frees it.
        vertexPtr = Marshal.AllocHGlobal(48)
        Marshal.Copy(newVertex, 0, vertexPtr, 6)
        Me.combinePtrs.Add(vertexPtr)

        dataOut(0) = vertexPtr


    End Sub

End Class
