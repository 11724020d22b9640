' Stands in for Microsoft.DirectX (the managed 3-D library's math, not to be had here): vectors and 4x4 matrices
' with its conventions: row vectors (v * M), left-handed view and projection.

Namespace Microsoft.DirectX

    ''' <summary>A point or direction in space.</summary>
    Public Structure Vector3
        Public X As Single
        Public Y As Single
        Public Z As Single

        Public Sub New(valueX As Single, valueY As Single, valueZ As Single)
            X = valueX
            Y = valueY
            Z = valueZ
        End Sub

        ''' <summary>The row vector (X, Y, Z, 1) times <paramref name="sourceMatrix"/>.</summary>
        Public Shared Function Transform(source As Vector3, sourceMatrix As Matrix) As Vector4
            Dim m As Single(,) = sourceMatrix.ToArray()
            Dim r(3) As Single
            For j As Integer = 0 To 3
                r(j) = source.X * m(0, j) + source.Y * m(1, j) + source.Z * m(2, j) + m(3, j)
            Next
            Return New Vector4(r(0), r(1), r(2), r(3))
        End Function

        ''' <summary>
        ''' In this stub, Cross and Dot are Friend, so only this assembly can call them. The
        ''' library's Vector3 offers both as public Shared methods.
        ''' </summary>
        Friend Shared Function Cross(a As Vector3, b As Vector3) As Vector3
            Return New Vector3(a.Y * b.Z - a.Z * b.Y, a.Z * b.X - a.X * b.Z, a.X * b.Y - a.Y * b.X)
        End Function

        Friend Shared Function Dot(a As Vector3, b As Vector3) As Single
            Return a.X * b.X + a.Y * b.Y + a.Z * b.Z
        End Function

        ''' <summary>
        ''' Normalized is a Friend helper that returns a new vector and leaves this one unchanged.
        ''' It divides by the length without a check, so a zero vector gives NaN components. The
        ''' library's Vector3 instead has a public Normalize.
        ''' </summary>
        Friend Function Normalized() As Vector3
            Dim length As Single = CSng(Math.Sqrt(Dot(Me, Me)))
            Return New Vector3(X / length, Y / length, Z / length)
        End Function
    End Structure

    ''' <summary>A homogeneous point (X, Y, Z, W).</summary>
    Public Structure Vector4
        Public X As Single
        Public Y As Single
        Public Z As Single
        Public W As Single

        Public Sub New(valueX As Single, valueY As Single, valueZ As Single, valueW As Single)
            X = valueX
            Y = valueY
            Z = valueZ
            W = valueW
        End Sub
    End Structure

    ''' <summary>A 4x4 transform, applied to row vectors: a point p becomes p * M.</summary>
    Public Structure Matrix
        Public M11 As Single, M12 As Single, M13 As Single, M14 As Single
        Public M21 As Single, M22 As Single, M23 As Single, M24 As Single
        Public M31 As Single, M32 As Single, M33 As Single, M34 As Single
        Public M41 As Single, M42 As Single, M43 As Single, M44 As Single

        Friend Function ToArray() As Single(,)
            Return {{M11, M12, M13, M14}, {M21, M22, M23, M24}, {M31, M32, M33, M34}, {M41, M42, M43, M44}}
        End Function

        Friend Shared Function FromArray(m As Single(,)) As Matrix
            Return New Matrix With {.M11 = m(0, 0), .M12 = m(0, 1), .M13 = m(0, 2), .M14 = m(0, 3),
                                    .M21 = m(1, 0), .M22 = m(1, 1), .M23 = m(1, 2), .M24 = m(1, 3),
                                    .M31 = m(2, 0), .M32 = m(2, 1), .M33 = m(2, 2), .M34 = m(2, 3),
                                    .M41 = m(3, 0), .M42 = m(3, 1), .M43 = m(3, 2), .M44 = m(3, 3)}
        End Function

        Public Shared ReadOnly Property Identity As Matrix
            Get
                Return New Matrix With {.M11 = 1, .M22 = 1, .M33 = 1, .M44 = 1}
            End Get
        End Property

        ''' <summary>left * right: the transform that applies left, then right.</summary>
        Public Shared Function Multiply(left As Matrix, right As Matrix) As Matrix
            Dim a As Single(,) = left.ToArray(), b As Single(,) = right.ToArray()
            Dim r(3, 3) As Single
            For i As Integer = 0 To 3
                For j As Integer = 0 To 3
                    r(i, j) = a(i, 0) * b(0, j) + a(i, 1) * b(1, j) + a(i, 2) * b(2, j) + a(i, 3) * b(3, j)
                Next
            Next
            Return FromArray(r)
        End Function

        ''' <summary>The inverse, by Gauss-Jordan elimination with partial pivoting; a singular matrix throws.</summary>
        Public Shared Function Invert(source As Matrix) As Matrix
            Dim a As Single(,) = source.ToArray()
            Dim m(3, 7) As Double
            For i As Integer = 0 To 3
                For j As Integer = 0 To 3
                    m(i, j) = a(i, j)
                Next
                m(i, 4 + i) = 1
            Next
            For c As Integer = 0 To 3
                Dim p As Integer = c
                For i As Integer = c + 1 To 3
                    If Math.Abs(m(i, c)) > Math.Abs(m(p, c)) Then p = i
                Next
                If m(p, c) = 0 Then Throw New ArithmeticException("The matrix cannot be inverted.")
                For j As Integer = 0 To 7
                    Dim t As Double = m(c, j) : m(c, j) = m(p, j) : m(p, j) = t
                Next
                Dim d As Double = m(c, c)
                For j As Integer = 0 To 7
                    m(c, j) /= d
                Next
                For i As Integer = 0 To 3
                    If i = c OrElse m(i, c) = 0 Then Continue For
                    Dim f As Double = m(i, c)
                    For j As Integer = 0 To 7
                        m(i, j) -= f * m(c, j)
                    Next
                Next
            Next
            Dim r(3, 3) As Single
            For i As Integer = 0 To 3
                For j As Integer = 0 To 3
                    r(i, j) = CSng(m(i, 4 + j))
                Next
            Next
            Return FromArray(r)
        End Function

        ''' <summary>A rotation by <paramref name="angle"/> radians about the Z axis (X towards Y).</summary>
        Public Shared Function RotationZ(angle As Single) As Matrix
            Dim c As Single = CSng(Math.Cos(angle)), s As Single = CSng(Math.Sin(angle))
            Return New Matrix With {.M11 = c, .M12 = s, .M21 = -s, .M22 = c, .M33 = 1, .M44 = 1}
        End Function

        Public Shared Function Translation(offsetX As Single, offsetY As Single, offsetZ As Single) As Matrix
            Dim m As Matrix = Identity
            m.M41 = offsetX
            m.M42 = offsetY
            m.M43 = offsetZ
            Return m
        End Function

        ''' <summary>A left-handed view: the camera at cameraPosition looks at cameraTarget along +Z, cameraUpVector up.</summary>
        Public Shared Function LookAtLH(cameraPosition As Vector3, cameraTarget As Vector3, cameraUpVector As Vector3) As Matrix
            Dim z As Vector3 = New Vector3(cameraTarget.X - cameraPosition.X, cameraTarget.Y - cameraPosition.Y, cameraTarget.Z - cameraPosition.Z).Normalized()
            Dim x As Vector3 = Vector3.Cross(cameraUpVector, z).Normalized()
            Dim y As Vector3 = Vector3.Cross(z, x)
            Return New Matrix With {.M11 = x.X, .M12 = y.X, .M13 = z.X, .M21 = x.Y, .M22 = y.Y, .M23 = z.Y, .M31 = x.Z, .M32 = y.Z, .M33 = z.Z,
                .M41 = -Vector3.Dot(x, cameraPosition), .M42 = -Vector3.Dot(y, cameraPosition), .M43 = -Vector3.Dot(z, cameraPosition), .M44 = 1}
        End Function

        ''' <summary>
        ''' A left-handed perspective projection: vertical field of view fieldOfViewY (radians), width/height aspectRatio;
        ''' depth znearPlane..zfarPlane maps to 0..1 after the divide by W (= view-space Z).
        ''' </summary>
        Public Shared Function PerspectiveFovLH(fieldOfViewY As Single, aspectRatio As Single, znearPlane As Single, zfarPlane As Single) As Matrix
            Dim yScale As Single = CSng(1 / Math.Tan(fieldOfViewY / 2))
            Return New Matrix With {.M11 = yScale / aspectRatio, .M22 = yScale, .M33 = zfarPlane / (zfarPlane - znearPlane), .M34 = 1,
                .M43 = -znearPlane * zfarPlane / (zfarPlane - znearPlane)}
        End Function
    End Structure

End Namespace
