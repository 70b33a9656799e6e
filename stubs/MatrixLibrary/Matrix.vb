' Stand-in for MatrixLibrary (outside code not served by NuGet): only the members
' frmSensorCustom and frmCustomCJC call. Inverse by Gauss-Jordan with partial pivoting.
Namespace Global.MatrixLibrary
    Public Class Matrix
        Private m(,) As Double

        Public Sub New(ByVal rows As Integer, ByVal cols As Integer)
            ReDim m(rows - 1, cols - 1)
        End Sub

        Public ReadOnly Property Rows As Integer
            Get
                Return m.GetLength(0)
            End Get
        End Property

        Public ReadOnly Property Cols As Integer
            Get
                Return m.GetLength(1)
            End Get
        End Property

        Default Public Property Item(ByVal row As Integer, ByVal col As Integer) As Double
            Get
                Return m(row, col)
            End Get
            Set(ByVal value As Double)
                m(row, col) = value
            End Set
        End Property

        Public Shared Function Multiply(ByVal a As Matrix, ByVal b As Matrix) As Matrix
            If a.Cols <> b.Rows Then Throw New ArgumentException("Matrix sizes do not match")
            Dim r As New Matrix(a.Rows, b.Cols)
            For i As Integer = 0 To a.Rows - 1
                For j As Integer = 0 To b.Cols - 1
                    For k As Integer = 0 To a.Cols - 1
                        r(i, j) += a(i, k) * b(k, j)
                    Next
                Next
            Next
            Return r
        End Function

        Public Shared Function Inverse(ByVal a As Matrix) As Matrix
            Dim n As Integer = a.Rows
            If a.Cols <> n Then Throw New ArgumentException("Matrix is not square")
            Dim w As New Matrix(n, n), r As New Matrix(n, n)
            For i As Integer = 0 To n - 1
                For j As Integer = 0 To n - 1
                    w(i, j) = a(i, j)
                Next
                r(i, i) = 1
            Next
            For c As Integer = 0 To n - 1
                Dim p As Integer = c
                For i As Integer = c + 1 To n - 1
                    If Math.Abs(w(i, c)) > Math.Abs(w(p, c)) Then p = i
                Next
                If w(p, c) = 0 OrElse Double.IsNaN(w(p, c)) Then Throw New ArithmeticException("Matrix is singular")
                For j As Integer = 0 To n - 1
                    Dim t As Double = w(c, j) : w(c, j) = w(p, j) : w(p, j) = t
                    t = r(c, j) : r(c, j) = r(p, j) : r(p, j) = t
                Next
                Dim d As Double = w(c, c)
                For j As Integer = 0 To n - 1
                    w(c, j) /= d : r(c, j) /= d
                Next
                For i As Integer = 0 To n - 1
                    If i <> c AndAlso w(i, c) <> 0 Then
                        Dim f As Double = w(i, c)
                        For j As Integer = 0 To n - 1
                            w(i, j) -= f * w(c, j) : r(i, j) -= f * r(c, j)
                        Next
                    End If
                Next
            Next
            Return r
        End Function
    End Class
End Namespace
