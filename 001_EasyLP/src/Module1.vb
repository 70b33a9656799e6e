' Fits least-squares curves to x/y data and evaluates them through input and message boxes.
' Regression builds the 2x2 normal equations for a line in its 1-based arrays and hands them to
' GaussJordan, whose solution comes back in b as intercept then slope. PowerRegression and
' ExpRegression take logarithms first, so the same line fit yields y = e^b(1)·x^b(2) or y =
' e^b(1)·e^(b(2)·x). PolyRegression fits a polynomial through Lfit, which also solves with
' GaussJordan and computes goodness-of-fit figures, and its EvaluateY passes the fitted
' polynomial, shifted by the requested y, to Bairstow to find x values. Callers fill xVec, yVec
' and NumData, then call Regr before any Evaluate method.
Imports System.Math
Module Module1
    Public Class Regression
        ''' <summary>
        ''' Data points live at indices 1 to n, so at most 100 points fit; index 0 is never read by
        ''' the fitting code.
        ''' </summary>
        Protected x(100) As Double
        Protected y(100) As Double
        ''' <summary>
        ''' Normal-equation matrix and right-hand side, also 1-based; after Regr, a holds the
        ''' inverse from GaussJordan and b the fitted coefficients.
        ''' </summary>
        Protected a(50, 50) As Double
        Protected b(50) As Double
        Protected n As Integer
        ''' <summary>
        ''' The setter replaces the whole array rather than copying into it; the assigned value must
        ''' convert to Double() at runtime and should be filled from index 1.
        ''' </summary>
        Public Property xVec() As Array
            Get
                Return x
            End Get
            Set(value As Array)
                x = value
            End Set
        End Property

        Public Property yVec() As Array
            Get
                Return y
            End Get
            Set(value As Array)
                y = value
            End Set
        End Property
        Public Property NumData() As Integer
            Get
                Return n
            End Get
            Set(value As Integer)
                n = value
            End Set
        End Property
        ''' <summary>
        ''' The assigned array must convert to Double(,) at runtime.
        ''' </summary>
        Public Property aMat() As Array
            Get
                Return a
            End Get
            Set(value As Array)
                a = value
            End Set
        End Property

        Public Property bVec() As Array
            Get
                Return b
            End Get
            Set(value As Array)
                b = value
            End Set
        End Property

        ''' <summary>
        ''' Fits the straight line y = b(1) + b(2)·x. Because arrays are reference types, gaus works
        ''' directly on this object's a and b, and gaussj overwrites them with the inverse matrix
        ''' and the solution.
        ''' </summary>
        Public Overridable Sub Regr()
            Dim gaus As New GaussJordan
            BuildMat()
            gaus.NumEq = 2
            gaus.aMat = a
            gaus.bVec = b
            gaus.gaussj()
            a = gaus.aMat
            b = gaus.bVec
        End Sub

        ''' <summary>
        ''' Fills the normal equations for a line: a(1,1)=n, a(1,2)=a(2,1)=Σx, a(2,2)=Σx², b(1)=Σy,
        ''' b(2)=Σxy. For points (1,2),(2,3),(3,5) this gives [[3,6],[6,14]] and [10,23], whose
        ''' solution is b(1)=1/3, b(2)=1.5.
        ''' </summary>
        Public Sub BuildMat()

            Dim i, j, k As Integer
            For i = 1 To 2
                For j = 1 To 2
                    ' The exponent i+j-2 is zero only for a(1,1), whose sum of x^0 is just n, so
                    ' that entry is set directly.
                    If (i + j) > 2 Then
                        For k = 1 To n
                            a(i, j) += x(k) ^ (i + j - 2)
                        Next
                    Else
                        a(i, j) = n
                    End If
                Next
                For k = 1 To n
                    If i > 1 Then
                        b(i) += y(k) * x(k) ^ (i - 1)
                    Else
                        b(i) += y(k)
                    End If
                Next
            Next
        End Sub

    End Class

    Public Class PowerRegression
        Inherits Regression

        ''' <summary>
        ''' Linearises y = A·x^B as ln y = ln A + B·ln x and fits that line. x and y are overwritten
        ''' with their logarithms in place, so afterwards they no longer hold the raw data; a zero
        ''' gives negative infinity and a negative value NaN.
        ''' </summary>
        Public Overrides Sub Regr()

            Dim i As Integer
            Dim gaus As New GaussJordan
            For i = 1 To n
                y(i) = Log(y(i))
                x(i) = Log(x(i))
            Next
            BuildMat()
            gaus.NumEq = 2
            gaus.aMat = a
            gaus.bVec = b
            gaus.gaussj()
            a = gaus.aMat
            b = gaus.bVec
        End Sub

        ''' <summary>
        ''' Computes y = e^b(1)·x^b(2) for an entered x; for b(1)=ln 2, b(2)=3 and x=2 this shows
        ''' 16.
        ''' </summary>
        Public Sub EvaluateX()
            'b[2] is a and b[1] is b
            Dim xeval, yeval As Double
            ' InputBox returns text that is converted implicitly to Double; non-numeric input
            ' throws an InvalidCastException.
            xeval = InputBox("Interpolation (enter x value)")
            yeval = Exp(b(1)) * Math.Pow(xeval, b(2))
            MsgBox("For x= " & Format(xeval, "0.000") & vbCrLf &
                   "y= " & Format(yeval, "0.000"))
        End Sub

        Public Sub EvaluateY()
            'b[2] is a and b[1] is b
            Dim xeval, yeval As Double
            yeval = InputBox("Interpolation (enter y value)")
            ' Inverts the power law as x = (y/e^b(1))^(1/b(2)); with the numbers above, y=16 gives
            ' back x=2.
            xeval = (yeval / Exp(b(1))) ^ (1 / b(2))
            MsgBox("For y= " & Format(yeval, "0.000") & vbCrLf &
                   "x= " & Format(xeval, "0.000"))
        End Sub
    End Class
    Public Class ExpRegression
        Inherits Regression

        ''' <summary>
        ''' Linearises y = A·e^(Bx) as ln y = ln A + B·x; only y is replaced by its logarithm, in
        ''' place, and x stays as entered.
        ''' </summary>
        Public Overrides Sub Regr()
            Dim i As Integer
            Dim gaus As New GaussJordan
            For i = 1 To Me.NumData
                y(i) = Log(y(i))
            Next
            BuildMat()
            gaus.NumEq = 2
            gaus.aMat = a
            gaus.bVec = b
            gaus.gaussj()
            a = gaus.aMat
            b = gaus.bVec
        End Sub

        Public Sub EvaluateX()
            'b[2] is a and b[1] is b
            Dim xeval, yeval As Double
            xeval = InputBox("Interpolation (enter x value)")
            ' For b(1)=0 and b(2)=1, x=1 gives y=e, shown as 2.718.
            yeval = Exp(b(1)) * Exp(xeval * b(2))
            MsgBox("For x= " & Format(xeval, "0.000") & vbCrLf &
                   "y= " & Format(yeval, "0.000"))
        End Sub

        Public Sub EvaluateY()
            'b[2] is a and b[1] is b
            Dim xeval, yeval As Double
            yeval = InputBox("Interpolation (enter y value)")
            ' Solves ln(y/A) = B·x for x; a b(2) of 0 gives an infinite or NaN result rather than
            ' an exception.
            xeval = Log(yeval / Exp(b(1))) / b(2)
            MsgBox("For y= " & Format(yeval, "0.000") & vbCrLf &
                   "x= " & Format(xeval, "0.000"))
        End Sub
    End Class
    Public Class PolyRegression
        Inherits Regression
        ''' <summary>
        ''' Polynomial degree; the fit has Degree+1 coefficients, stored in b(1) for the constant up
        ''' to b(Degree+1).
        ''' </summary>
        Dim Degree As Integer
        Dim Chisq, r2, StdErr As Double
        ''' <summary>
        ''' Although typed Double, the value is stored in an Integer field, so a fractional value is
        ''' rounded on assignment.
        ''' </summary>
        Public Property DegreePoly() As Double
            Get
                Return Degree
            End Get
            Set(value As Double)
                Degree = value
            End Set
        End Property
        Public ReadOnly Property ChiSquare() As Double
            Get
                Return Chisq
            End Get
        End Property
        Public ReadOnly Property StandardError() As Double
            Get
                Return StdErr
            End Get
        End Property
        Public ReadOnly Property Getr2() As Double
            Get
                Return r2
            End Get
        End Property
        ''' <summary>
        ''' Every point gets weight 1 (ys) and every coefficient is marked for fitting (ia), so Lfit
        ''' does an unweighted fit of all terms. These local arrays allow at most 20 points and a
        ''' degree up to 19.
        ''' </summary>
        Public Overrides Sub Regr()
            Dim i As Integer
            Dim covar(20, 20) As Double
            Dim ia(20) As Integer
            Dim ys(20) As Double
            For i = 1 To Me.NumData
                ys(i) = 1
            Next
            For i = 1 To Degree + 1
                ia(i) = 1
            Next

            ' bVec is passed ByRef and is the same array as b, so the coefficients Lfit writes end
            ' up in this object's b.
            Lfit(xVec, yVec, ys, NumData, bVec, ia, Degree, covar, Chisq, r2, StdErr)
        End Sub
        ''' <summary>
        ''' Linear least squares over the basis 1, x, x², …: builds the normal matrix and right-hand
        ''' side from the fitted terms only, solves them with GaussJordan, then derives chi-square,
        ''' r² and the standard error. On return b holds the coefficients and covar the inverse of
        ''' the normal matrix.
        ''' </summary>
        Sub Lfit(x() As Double, y() As Double, xsig() As Double, ndata As Integer,
                 ByRef b() As Double, FitTerm() As Integer, Degree As Integer,
                 ByRef covar(,) As Double, ByRef chisq As Double, ByRef r2 As Double,
                 ByRef StdErr As Double)

            Dim i, j, k, l, m, mfit, Nterms As Integer
            Dim ym, wt, sum, sig2i, ss, sse, syy, sst, df As Double
            Dim afunc(20) As Double
            Dim beta(20) As Double
            Dim y2(20) As Double
            Dim covarsave(20, 20) As Double
            Dim gaus As New GaussJordan
            Nterms = Degree + 1
            mfit = 0
            For j = 1 To Nterms
                If (FitTerm(j) <> 0) Then mfit += 1
            Next

            ' Throws when FitTerm marks no term as fitted.
            If mfit = 0 Then Throw New System.Exception("lfit: no parameters to be fitted")
            For j = 1 To Nterms
                For k = 1 To Nterms
                    covar(j, k) = 0.0
                Next
                beta(j) = 0.0
            Next
            ' Each point adds afunc(l)·afunc(m)/σ² to the lower triangle (m ≤ l) and y·afunc(l)/σ²
            ' to beta; j and k count only fitted terms, so the system is compacted to mfit rows.
            For i = 1 To ndata
                funcs(x(i), afunc, Nterms)       'this calculates the functions
                ym = y(i)
                If (mfit < Nterms) Then
                    For j = 1 To Nterms
                        If (Not FitTerm(j)) Then
                            ym -= b(j) * afunc(j)
                        End If
                    Next
                End If
                ' xsig holds each point's standard deviation; a zero gives an infinite weight.
                sig2i = 1 / xsig(i) ^ 2
                j = 0
                For l = 1 To Nterms
                    If (FitTerm(l) <> 0) Then
                        wt = afunc(l) * sig2i
                        j += 1
                        k = 0
                        For m = 1 To l
                            k += 1
                            If (FitTerm(m) <> 0) Then covar(j, k) += wt * afunc(m)
                        Next
                        beta(j) += ym * wt
                    End If
                Next
            Next
            ' Copies the lower triangle into the upper one so GaussJordan receives the full
            ' symmetric matrix.
            For j = 2 To mfit
                For k = 1 To j - 1
                    covar(k, j) = covar(j, k)
                Next
            Next
            ' Clone makes separate copies because gaussj overwrites covar and beta in place; y2
            ' keeps Σy·x^(i-1) and covarsave keeps the sums of powers of x for the r² step below.
            y2 = CType(beta.Clone(), Double())
            covarsave = CType(covar.Clone(), Double(,))
            gaus.NumEq = mfit
            gaus.aMat = covar
            gaus.bVec = beta
            gaus.gaussj()      'solves for the coefficients with Gauss Jordan elim
            covar = gaus.aMat 'rename the output covariance matrix
            beta = gaus.bVec    'rename the output coefficients
            ' Spreads the compacted solution back to the positions of the fitted terms in b.
            j = 0
            For l = 1 To Nterms
                If (FitTerm(l) <> 0) Then
                    j += 1
                    b(l) = beta(j)   'map the output coefficients to b
                End If
            Next
            ' chisq sums the weighted squared residuals; sst is the raw sum of y² used for the
            ' total sum of squares.
            chisq = 0#
            sst = 0#
            For i = 1 To ndata
                funcs(x(i), afunc, Nterms)
                sum = 0#
                For j = 1 To Nterms
                    sum += b(j) * afunc(j)
                Next
                chisq += ((y(i) - sum) / xsig(i)) ^ 2
                sst += y(i) ^ 2
            Next
            ' ss is the regression sum of squares Σ b(i)·(Σy·x^(i-1) − Σx^(i-1)·Σy/n) over the
            ' non-constant terms, and syy the corrected total Σy² − (Σy)²/n. For points
            ' (1,2),(2,3),(3,5) at degree 1: ss = 1.5·(23−20) = 4.5 and syy = 38 − 100/3 ≈ 4.667,
            ' so r2 ≈ 0.964, sse ≈ 0.167 and, with df = 1, StdErr ≈ 0.408. These sums rely on
            ' every term being fitted, so that index i in y2 and covarsave belongs to coefficient
            ' i.
            ss = 0
            For i = 2 To Degree + 1
                ss += b(i) * (y2(i) - covarsave(i, 1) * y2(1) / ndata)
            Next
            syy = sst - y2(1) ^ 2 / ndata
            sse = syy - ss
            ' With no more points than coefficients there are no residual degrees of freedom, and
            ' StdErr is reported as 0.
            df = ndata - Degree - 1
            r2 = ss / syy
            If df > 0 Then
                StdErr = (sse / df) ^ 0.5
            Else
                StdErr = 0.0
            End If
            covsrt(covar, Nterms, FitTerm, mfit)

        End Sub
        ''' <summary>
        ''' Fills afunc(1..NumTerms) with 1, x, x², …; for x=2 and three terms that is 1, 2, 4.
        ''' </summary>
        Sub funcs(x As Double, ByRef afunc() As Double, NumTerms As Integer)
            Dim i As Integer
            afunc(1) = 1.0
            For i = 2 To NumTerms
                afunc(i) = x * afunc(i - 1)
            Next
        End Sub
        ''' <summary>
        ''' Rearranges a covariance matrix solved for mfit fitted terms into the positions of all
        ''' NumTerms terms, zeroing rows and columns beyond mfit. It works from the last term
        ''' backwards, swapping the row and column at compact index k into term j's slot. When every
        ''' term is fitted, k equals j at each step, so the swaps change nothing.
        ''' </summary>
        Sub covsrt(covar(,) As Double, NumTerms As Integer, FitTerm() As Integer, mfit As Integer)
            Dim i, j, k, jj As Integer
            For i = mfit + 1 To NumTerms
                For j = 1 To i
                    covar(i, j) = 0.0
                    covar(j, i) = 0.0
                Next
            Next
            k = mfit
            For jj = 1 To NumTerms
                j = NumTerms - jj + 1
                If (FitTerm(j) <> 0) Then
                    For i = 1 To NumTerms
                        swap(covar(i, k), covar(i, j))
                    Next
                    For i = 1 To NumTerms
                        swap(covar(k, i), covar(j, i))
                    Next
                    k -= 1
                End If
            Next

        End Sub
        ''' <summary>
        ''' Exchanges two values; ByRef lets it swap array elements in place.
        ''' </summary>
        Sub swap(ByRef a As Double, ByRef b As Double)
            Dim temp As Double
            temp = a
            a = b
            b = temp
        End Sub

        ''' <summary>
        ''' Evaluates Σ b(i)·x^(i-1); with b = 1, 2, 3 (degree 2) and x = 2, y = 1 + 4 + 12 = 17.
        ''' </summary>
        Public Sub EvaluateX() 'this evaluates y for any x
            Dim xeval, yeval As Double
            Dim i As Integer
            Dim x(20) As Double
            xeval = InputBox("Interpolation (enter x value)")
            funcs(xeval, x, Degree + 1)
            yeval = 0
            For i = 1 To Degree + 1
                yeval += b(i) * x(i)
            Next
            MsgBox("For x= " & Format(xeval, "0.000") & vbCrLf &
                   "y= " & Format(yeval, "0.000"))

        End Sub
        ''' <summary>
        ''' Finds the x values where the fitted polynomial equals the entered y by passing f(x) − y
        ''' to Bairstow, whose poly(i) is the coefficient of x^i; hence the shift to b(i+1).
        ''' </summary>
        Public Sub EvaluateY()
            'This searches for the roots of f(x) - y
            Dim xeval, yeval As Double
            Dim i As Integer
            Dim MyBairstow As Bairstow
            Dim strsol As String
            MyBairstow = New Bairstow
            yeval = InputBox("Interpolation (enter y value)")
            MyBairstow.degree = Degree
            ' brstow reads only indices 0 to degree, so the entry at Degree+1 plays no part in the
            ' root search.
            For i = 0 To Degree + 1
                MyBairstow.poly(i) = b(i + 1)
            Next
            ' Subtracting y from the constant term turns f(x) = y into the root problem f(x) − y =
            ' 0.
            MyBairstow.poly(0) = b(1) - yeval
            MyBairstow.brstow()
            ' Complex roots are skipped by testing for an imaginary part of exactly 0; labels use
            ' each root's position among all roots, so the numbering can skip values.
            For i = 0 To MyBairstow.NumRoots - 1
                If MyBairstow.roots(i, 2) = 0 Then 'only real roots
                    strsol += "x" & CStr(i + 1) & " = " & Format(MyBairstow.roots(i, 1), "0.000") & vbCrLf
                End If
            Next

            MsgBox("For y= " & Format(yeval, "0.000") & vbCrLf &
                   strsol)
        End Sub


    End Class

    ''' <summary>
    ''' Solves a·x = b by Gauss-Jordan elimination with full pivoting, using 1-based arrays of up to
    ''' 50 equations. On return, a is replaced by its inverse and b by the solution, both in place
    ''' in whatever arrays the caller assigned.
    ''' </summary>
    Public Class GaussJordan
        Dim n As Integer
        Dim a(50, 50) As Double
        Dim b(50) As Double
        Public Property aMat() As Array
            Get
                Return a
            End Get
            Set(value As Array)
                a = value
            End Set
        End Property

        Public Property bVec() As Array
            Get
                Return b
            End Get
            Set(value As Array)
                b = value
            End Set
        End Property

        ''' <summary>
        ''' Number of equations; it must be set before gaussj, which uses only rows and columns 1 to
        ''' n.
        ''' </summary>
        Public WriteOnly Property NumEq() As Integer
            Set(value As Integer)
                n = value
            End Set
        End Property

        Public Sub gaussj()

            Dim i, icol, irow, j, k, l, ll As Integer
            Dim big, dum, piv As Double
            Dim indxc(50) As Integer, indxr(50) As Integer, ipiv(50) As Integer
            ' ipiv(k) counts how often column k has been used as a pivot column.
            For j = 1 To n
                ipiv(j) = 0
            Next j
            ' Each pass picks the largest |a(j,k)| among rows and columns not yet pivoted. Ties go
            ' to the later element because of >=, so even an all-zero remainder yields a pivot,
            ' which the zero check below rejects.
            For i = 1 To n
                big = 0.0
                For j = 1 To n
                    If (ipiv(j) <> 1) Then
                        For k = 1 To n
                            If (ipiv(k) = 0) Then
                                If (Abs(a(j, k)) >= big) Then
                                    big = Abs(a(j, k))
                                    irow = j
                                    icol = k
                                End If
                            ElseIf (ipiv(k) > 1) Then
                                Throw New System.Exception("pause 1 in GAUSSJ - singular matrix")
                            End If
                        Next k
                    End If
                Next j
                ' The pivot is moved onto the diagonal by swapping rows irow and icol in both a
                ' and b, and the row and column are recorded so the column order can be restored
                ' at the end.
                ipiv(icol) = ipiv(icol) + 1
                If (irow <> icol) Then
                    For l = 1 To n
                        dum = a(irow, l)
                        a(irow, l) = a(icol, l)
                        a(icol, l) = dum
                    Next l
                    dum = b(irow)
                    b(irow) = b(icol)
                    b(icol) = dum
                End If
                indxr(i) = irow
                indxc(i) = icol
                If (a(icol, icol) = 0.0) Then
                    Throw New System.Exception("pause 2 in GAUSSJ - singular matrix")
                End If
                ' Setting the pivot to 1 before scaling the row makes that slot hold 1/pivot, the
                ' matching entry of the inverse, so a becomes the inverse without a separate
                ' identity matrix.
                piv = 1.0 / a(icol, icol)
                a(icol, icol) = 1.0
                For l = 1 To n
                    a(icol, l) = a(icol, l) * piv
                Next l
                b(icol) = b(icol) * piv
                ' Eliminates column icol from every other row; zeroing a(ll,icol) before the
                ' update leaves −dum·piv there, again building the inverse in place.
                For ll = 1 To n
                    If (ll <> icol) Then
                        dum = a(ll, icol)
                        a(ll, icol) = 0.0
                        For l = 1 To n
                            a(ll, l) = a(ll, l) - a(icol, l) * dum
                        Next l
                        b(ll) = b(ll) - b(icol) * dum
                    End If
                Next ll
            Next
            ' Row swaps made during elimination appear as column swaps in the inverse, and undoing
            ' them in reverse order restores the original column order; b needs no such step.
            For l = n To 1 Step -1
                If (indxr(l) <> indxc(l)) Then
                    For k = 1 To n
                        dum = a(k, indxr(l))
                        a(k, indxr(l)) = a(k, indxc(l))
                        a(k, indxc(l)) = dum
                    Next k
                End If
            Next l

        End Sub


    End Class

    ''' <summary>
    ''' Finds the roots of p(0) + p(1)·x + … + p(n)·x^n by Bairstow's method, peeling off quadratic
    ''' factors x² − r·x − s. Each root is stored in rt with its real part in column 1 and its
    ''' imaginary part in column 2, and count is the number found.
    ''' </summary>
    Public Class Bairstow
        Private p(100) As Double
        Private n As Integer
        Private tol As Double = 0.000001
        Private nlim As Integer = 50
        Private r, s As Double
        Private rt(20, 2) As Double
        ''' <summary>
        ''' brstow does not reset count, so a second call on the same instance appends after the
        ''' earlier roots; rt holds at most 21.
        ''' </summary>
        Private count As Integer = 0
        Public Property degree() As Integer
            Get
                Return n
            End Get
            Set(value As Integer)
                n = value
            End Set
        End Property

        Public Property poly() As Array
            Get
                Return p
            End Get
            Set(value As Array)
                p = value
            End Set
        End Property

        Public ReadOnly Property roots() As Array
            Get
                Return rt
            End Get
        End Property
        Public ReadOnly Property NumRoots() As Integer
            Get
                Return count
            End Get
        End Property
        Public Property tolerance() As Double
            Get
                Return tol
            End Get
            Set(ByVal Value As Double)
                tol = Value
            End Set
        End Property
        Public Property iterations() As Integer
            Get
                Return nlim
            End Get
            Set(ByVal Value As Integer)
                nlim = Value
            End Set
        End Property


        ''' <summary>
        ''' Each iteration divides the current polynomial au twice by x² − r·x − s (al gets the
        ''' quotient and remainder; ql gets the values for the partial derivatives) and applies a
        ''' Newton step to r and s. Each factor removed lowers n, so degree no longer holds the
        ''' original degree afterwards.
        ''' </summary>
        Public Sub brstow()
            Dim i, j, k, nn As Integer
            Dim h, db, dc As Double
            Dim au(100) As Double, al(100) As Double, ql(100) As Double

            r = 0.0
            s = 0.0
            ' nn = n + 3 so that al and ql are zeroed up to index n+2, which the recurrence reads
            ' when k = n.
            nn = n + 3
            For i = 0 To n
                au(i) = p(i)
            Next
            ' A line has no quadratic factor to iterate on (h stays 0): its root is taken directly.
            If n = 1 Then
                check_quadratic(0.0, au(1), au(0))
                Exit Sub
            End If

            ' Setting j to −1 restarts the count at 0 after the loop's increment, so the limit of
            ' nlim+1 iterations applies to each factor separately.
            For j = 0 To nlim
                For i = 0 To nn - 1
                    al(i) = 0.0
                    ql(i) = 0.0
                Next i

                For k = n To 0 Step -1
                    al(k) = au(k) + r * al(k + 1) + s * al(k + 2)
                    ql(k) = al(k) + r * ql(k + 1) + s * ql(k + 2)
                Next k

                ' h is the Jacobian determinant of the remainder with respect to r and s. When it
                ' is 0 the step cannot be computed, so r and s are nudged by 1 and the count
                ' restarts.
                h = ql(2) * ql(2) - ql(3) * ql(1)

                If h <> 0 Then
                    db = (al(0) * ql(3) - al(1) * ql(2)) / h
                    dc = (al(1) * ql(1) - al(0) * ql(2)) / h
                    r += db
                    s += dc
                    ' On convergence x² − r·x − s is a factor: its roots are recorded, and the
                    ' quotient al(2..) becomes the new, lower-degree polynomial. The last r and s
                    ' seed the search for the next factor.
                    If (Math.Abs(db) + Math.Abs(dc) < tol) Then
                        check_quadratic(1.0, -r, -s)
                        n -= 2
                        nn = n + 3
                        For i = 0 To nn - 1
                            au(i) = al(i + 2)
                        Next
                        ' Degrees 0, 1 and 2 are finished directly; larger ones keep iterating.
                        Select Case n
                            Case 0
                                Exit Sub
                            Case 1
                                check_quadratic(0.0, au(1), au(0))
                                Exit Sub
                            Case 2
                                check_quadratic(au(2), au(1), au(0))
                                Exit Sub
                            Case Else
                                j = -1
                        End Select
                    End If
                Else
                    r += 1.0
                    s += 1.0
                    j = -1
                End If
            Next
            Throw New System.Exception("Bairstow: iteration count of " & CStr(nlim) & "exceeded")
        End Sub
        ''' <summary>
        ''' Solves a·x² + b·x + c = 0 and appends the roots to rt; when a is near 0 it takes the
        ''' single linear root −c/b.
        ''' </summary>
        Private Sub check_quadratic(a As Double, b As Double, c As Double)
            Dim d, e As Double
            Dim Rmax, Imax As Double
            If (Math.Abs(a) < 0.000000000001) Then
                rt(count, 1) = -c / b
                count += 1
                Exit Sub
            End If
            ' Halving b makes d a quarter of the usual discriminant. For real roots, e = −(b +
            ' sign(b)·√d) avoids subtracting nearly equal numbers, and the roots are e/a and c/e.
            ' For x² − 3x + 2: b = −1.5, d = 0.25 and e = 2, giving 2 and 1.
            b *= 0.5
            d = b * b - a * c
            If d > 0 Then
                d = Math.Sqrt(d)
                e = -(b + IIf(b < 0, -d, d))
                ' Real roots leave column 2 at its initial 0, which PolyRegression.EvaluateY
                ' tests.
                rt(count, 1) = e / a
                count += 1
                rt(count, 1) = c / e
                count += 1
            ElseIf (d < 0) Then
                ' A complex pair −b/a ± i·√(−d)/a is stored as two entries.
                Rmax = -b / a
                Imax = Math.Sqrt(-d) / a
                rt(count, 1) = Rmax
                rt(count, 2) = Imax
                count += 1
                rt(count, 1) = Rmax
                rt(count, 2) = -Imax
                count += 1
            Else
                ' A double root is stored once and counts as a single root.
                rt(count, 1) = -b / a
                count += 1
            End If
        End Sub

    End Class

End Module
