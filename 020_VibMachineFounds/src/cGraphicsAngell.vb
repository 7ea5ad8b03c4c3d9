''' <summary>
''' Vectors and matrices are indexed from 1. Index 0 is allocated by Dim and ReDim but never read.
''' The 4x4 matrices from Tran3, Rot3 and Scale3 act on column vectors with the translation in
''' column 4, so mult3(A, B, C) applies B first.
''' </summary>
Class cGraphicsAngell
    
    ''' Another Attempt to collect function required by 2-D graphic creator
    ''' Functions have the same name, and same behavior as the corresponding ones in COGS
    ''' unless there are some improvements


    Function AngleTan_1(ByRef Ax As Double, ByRef Ay As Double) As Double
        ' Arrangement that keeps accuracy for small angles
        ' Version 2007
        ' 2011 upgrade to allow for errors 
        ' Arguments are cartesian components; output is in radians and ranges from 0 to 2*pi

        Const small As Single = 0.000001 ' Small enough, but large enough for Single precision
        Dim pi As Single

        ' pi is held in a Single, so it has only about 7 significant digits and every angle built
        ' from it carries that rounding.
        pi = 4 * Math.Atan(1)
        ' Returns the angle of (Ax, Ay), from 0 to about 2*pi. Example: (-1, 1) gives atan(-1) +
        ' pi = 3*pi/4, and (1, -1) gives 2*pi - pi/4 = 7*pi/4. When both components are below 1e-6
        ' in size the result is 0.
        If Math.Abs(Ax) > small Then
            If Ax < 0 Then
                AngleTan_1 = Math.Atan(Ay / Ax) + pi
            Else
                If Math.Atan(Ay / Ax) < 0 Then
                    AngleTan_1 = 2 * pi + Math.Atan(Ay / Ax)
                Else
                    AngleTan_1 = Math.Atan(Ay / Ax)
                End If
            End If
        Else
            ' With Ax near zero, the angle is pi/2 or 1.5*pi depending on the sign of Ay.
            If Math.Abs(Ay) < small Then
                AngleTan_1 = 0
            Else
                If Ay < 0 Then
                    AngleTan_1 = 1.5 * pi
                Else
                    AngleTan_1 = pi / 2
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' The normal n = (P2 - P1) x (P3 - P2) is not normalized, and the plane is n·x = k. Collinear
    ''' or repeated points give n = 0 and k = 0.
    ''' </summary>
    Sub CalcPlaneVector(ByRef X1 As Double, ByRef Y1 As Double, ByRef z1 As Double, _
                        ByRef X2 As Double, ByRef Y2 As Double, ByRef z2 As Double, _
                        ByRef x3 As Double, ByRef y3 As Double, ByRef z3 As Double, _
                        ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, _
                        ByRef k As Double)
        ' orientation vector belongs to the plane if dot3(dx, dx, dz) = 0
        VectorCrossProduct(X2 - X1, Y2 - Y1, z2 - z1, x3 - X2, y3 - Y2, z3 - z2, nx, ny, nz)
        k = nx * X1 + ny * Y1 + nz * z1

    End Sub
    Sub DebugArray1(ByRef Descr As String, _
                    ByRef Deb() As Object, _
                    ByRef si As Int16, ByRef ei As Int16)
        ' Writes one-dimensional array in the debug window

        Dim i As Int16

        Debug.Print("***  " & Descr)
        For i = si To ei
            Debug.Print(Deb(i))
        Next i
    End Sub

    sub debugArray2(ByRef Descr As String, _
                    ByRef Deb(,) As double, _
                    ByRef si As Int16, ByRef ei As Int16, _
                    ByRef sj As Int16, ByRef ej As Int16)
        ' Writes the matrix in debug array  
        ' with 9 spaces around
        ' 0.000e+00
        Dim i, j As Int16

        Debug.Print("***  " & Descr)
        For i = si To ei
            For j = sj To ej
                Debug.Write(Format(Deb(i, j), "0.000e+00") & "  ")
            Next j
            Debug.Print("")
        Next i

    End sub
    Function dot3(ByRef X1 As Double, ByRef Y1 As Double, ByRef z1 As Double, _
                  ByRef X2 As Double, ByRef Y2 As Double, ByRef z2 As Double) As Double
        ' Requires also working columns
        Return X1 * X2 + Y1 * Y2 + z1 * z2
    End Function
    ''' <summary>
    ''' Builds the 4x4 transform for rotating by phi about the line through (Bx, By, Bz) with
    ''' direction (dx, dy, dz). It moves B to the origin, turns the direction by two rotations,
    ''' rotates, then undoes both steps in reverse order.
    ''' </summary>
    Sub GenRot(ByRef phi As Double, ByRef Bx As Double, ByRef By As Double, ByRef Bz As Double, _
           ByRef dx As Double, ByRef dy As Double, ByRef dz As Double, _
           ByRef A(,) As Double)
        ' General Transformation of Rotation
        ' Ver 2006

        Dim theta_2 As Double
        ' Rot3 and Tran3 reallocate their outputs but mult3 does not, so A must be sized here
        ' before the last product writes into it.
        ReDim A(4, 4)

        Dim s0(4, 4), s0inv(4, 4), pi_Axis(4, 4), pi_Axis_Inv(4, 4), theta_1(4, 4), theta_1_Inv(4, 4), _
            Phi_0(4, 4), temp1(4, 4), temp2(4, 4), dz_xy, theta_1ang As Double
        ' s0 - translation from midpoint to origin
        ' pi_Axis - the system first axis to be aligned with the reference point
        ' theta_1 - rotation by theta_1 so that the reference point comes to X=Z plane and parallel to X
        ' theta_2 - rotation so that the reference point comes parallel to Z axis
        ' phi_0 - rotation around Z axis from original angle
        ' temp1, temp2 - working variable

        ' Prepare transformation matrices
        Tran3(Bx, By, Bz, s0)
        Tran3(-Bx, -By, -Bz, s0inv)
        theta_1ang = AngleTan_1(dx, dy)
        Rot3(3, theta_1ang, theta_1)
        Rot3(3, -theta_1ang, theta_1_Inv)
        dz_xy = Math.Sqrt(dx ^ 2 + dy ^ 2)
        theta_2 = AngleTan_1(dz, dz_xy)
        Rot3(2, theta_2, pi_Axis)
        Rot3(2, -theta_2, pi_Axis_Inv)
        ' Phi_0 is built about axis 3, along which pi_Axis leaves the direction.
        Rot3(3, phi, Phi_0)
        ' Matrix multiplication
        mult3(theta_1, s0, temp1)
        ' With the product above, the chain yields A = s0inv * theta_1_Inv * pi_Axis_Inv * Phi_0 *
        ' pi_Axis * theta_1 * s0, so the translation acts first on a column vector. temp1 and
        ' temp2 alternate because mult3 must not write into one of its inputs.
        mult3(pi_Axis, temp1, temp2)
        mult3(Phi_0, temp2, temp1)
        mult3(pi_Axis_Inv, temp1, temp2)
        mult3(theta_1_Inv, temp2, temp1)
        mult3(s0inv, temp1, A)

    End Sub
    Sub Intersection3planes(ByRef nx() As Double, ByRef ny() As Double, ByRef nz() As Double, ByRef k() As Double, _
                   ByRef xi As Double, ByRef yi As Double, ByRef zi As Double, _
                   ByRef Iexists As Boolean)
        ' Requires InvertMatrix3by3 routine
        ' This routine gives the itersection point of three planes. 
        ' The original plane equation is nx(1)*x+ny(1)*y+nz(1)*z=k(1)
        ' Input must have index (1..3)

        Dim i As Int16
        Dim SingularMatrix As Boolean

        ' define the matrix to invert
        Dim A(3, 3), AInv(3, 3) As Double
        ' Row i of A holds the normal of plane i, and the system A·(x, y, z) = k is solved through
        ' the inverse. nx, ny, nz and k need indices 1 to 3.
        For i = 1 To 3
            A(i, 1) = nx(i)
            A(i, 2) = ny(i)
            A(i, 3) = nz(i)
        Next i
        ' Invert the matrix
        InvertMatrix3by3(A, AInv, SingularMatrix)
        ' Parallel or otherwise dependent normals make A singular. xi, yi and zi then keep their
        ' old values.
        If SingularMatrix Then
            Iexists = False
            Exit Sub
        End If
        ' Multiply to A * k
        Iexists = True
        xi = AInv(1, 1) * k(1) + AInv(1, 2) * k(2) + AInv(1, 3) * k(3)
        yi = AInv(2, 1) * k(1) + AInv(2, 2) * k(2) + AInv(2, 3) * k(3)
        zi = AInv(3, 1) * k(1) + AInv(3, 2) * k(2) + AInv(3, 3) * k(3)
        Exit Sub

    End Sub
    Sub InvertMatrix3by3(ByRef A(,) As Double, _
                         ByRef Ainv(,) As Double, _
                         ByRef IsSingular As Boolean)
        ' Invert 3 by 3  matrix handling singularities
        ' 06.11.24
        Dim determ As Double

        determ = A(1, 1) * (A(2, 2) * A(3, 3) - A(2, 3) * A(3, 2)) _
               - A(1, 2) * (A(2, 1) * A(3, 3) - A(2, 3) * A(3, 1)) _
               + A(1, 3) * (A(2, 1) * A(3, 2) - A(2, 2) * A(3, 1))
        ' The threshold is absolute and not scaled by the entries: a matrix whose entries are all
        ' of order 0.01 has a determinant of order 1e-6 and can be reported singular. On singular
        ' input Ainv is left untouched.
        If Math.Abs(determ) < 0.000001 Then
            IsSingular = True
            Exit Sub
        Else
            IsSingular = False
        End If
        For k As Int16 = 1 To 3
            Dim rowplus As Int16 = modulo(k, 3) + 1
            Dim rowplus1 As Int16 = modulo(rowplus, 3) + 1
            For j As Int16 = 1 To 3
                Dim jplus As Int16 = modulo(j, 3) + 1
                Dim Jplus1 As Int16 = modulo(jplus, 3) + 1
                ' The cofactor of A(k, j) is placed at Ainv(j, k), giving the transposed adjugate
                ' over the determinant. Taking the other rows and columns in cyclic order builds
                ' the sign (-1)^(j+k) in, so no explicit sign is needed. For example, k = 3 uses
                ' rows 1 and 2.
                Ainv(j, k) = (A(rowplus, jplus) * A(rowplus1, Jplus1) - _
                A(rowplus, Jplus1) * A(rowplus1, jplus)) / determ
            Next j
        Next k

    End Sub
    Sub LineInterceptsPlane(ByRef Bx As Double, ByRef By As Double, ByRef Bz As Double, _
                            ByRef dx As Double, ByRef dy As Double, ByRef dz As Double, _
                            ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, _
                            ByRef k As Double, _
                            ByRef rmu As Double, _
                            ByRef xi As Double, ByRef yi As Double, ByRef zi As Double, _
                            ByRef Iexists As Boolean)
        ' Return Iexists as false if vector does not belong to the plane 
        ' so that line cannot be parallel to the plane

        Dim dp, Bp As Double

        dp = dot3(dx, dy, dz, nx, ny, nz)
        ' The 1e-5 limit is absolute, so it depends on the lengths of d and n as well as the angle
        ' between them. A line parallel to the plane and a line lying in it both give False and
        ' leave rmu and the point unchanged.
        If Math.Abs(dp) < 0.00001 Then
            Iexists = False
            Exit Sub
        End If
        Iexists = True
        ' Line equation requires proper normalization. The orientation vector may not be normalized
        Bp = dot3(Bx, By, Bz, nx, ny, nz)
        ' Solves n·(B + rmu·d) = k. Example: B = (0, 0, 0), d = (0, 0, 2), n = (0, 0, 1) and k = 4
        ' give rmu = 2 and the point (0, 0, 4).
        rmu = (k - Bp) / dp
        xi = Bx + rmu * dx
        yi = By + rmu * dy
        zi = Bz + rmu * dz

    End Sub
    Sub LinesIntercept2D(ByRef L1x1 As Double, ByRef L1y1 As Double, _
                         ByRef L1x2 As Double, ByRef L1y2 As Double, _
                         ByRef L2x1 As Double, ByRef L2y1 As Double, _
                         ByRef L2x2 As Double, ByRef L2y2 As Double, _
                         ByRef Iexists As Boolean, _
                         ByRef x As Double, ByRef y As Double)
        ' Return Iexists as false if vector does not belong to the plane 
        ' so that line cannot be parallel to the plane
        ' (x1,y1) is the point in L1 that belongs also to L1
        ' (x1+rmul*X1,y1+rmul*X2) belongs to L1. Otherwise the equationd needs to be changed
        ' in a way similar to LineInterceptPlane
        Dim dp, rmul As Double


        ' dp is the 2-D cross product of the two directions. When it is near zero the lines are
        ' parallel, and x and y are left unchanged.
        dp = L1x2 * L2y2 - L1y2 * L2x2
        If Math.Abs(dp) < 0.00001 Then
            Iexists = False
            Exit Sub
        End If
        Iexists = True
        rmul = ((L2x1 - L1x1) * L2y2 - (L2y1 - L1y1) * L2x2) / dp
        x = L1x1 + rmul * L1x2
        y = L1y1 + rmul * L1y2

    End Sub

    Sub SegmentsIntersect2D(ByVal X1 As Single, ByVal Y1 As Single, _
                            ByVal X2 As Single, ByVal Y2 As Single, _
                            ByVal a1 As Single, ByVal B1 As Single, _
                            ByVal a2 As Single, ByVal B2 As Single, _
                            ByRef Iexists As Boolean, ByRef x As Single, ByRef y As Single, _
                            ByRef Iexists12 As Boolean, ByRef Iexists21 As Boolean)
        ' Find an intersection of both lines extensions and determines
        ' whether it is within both segment lengthes 
        ' (X1,Y1)-(X2,Y2) and (a1,B1)-(a2,B2)

        ' Iexists - whether there is unique intersection point (x,y)
        ' Iexists12 and Iexists 12 - whether intersection is within respective segments

        ' define both equations so that a point belongs to this line if  
        ' X1 + r1* (X2-X1) = a1 + r2*(a2-a1) ;  r1 = r2,
        ' X2 + r1* (X2-X1) = a2 + r2*(a2-a1) ;  r1 = r2,

        ' can be presented through r1 or r2 depending on whether x1 and x2
        ' do not differ by absolute value larger than 100
        ' Resolving both equations

        Iexists12 = False : Iexists21 = False
        Dim dx1, dy1, dx2, dy2, R2 As Single

        dx1 = X2 - X1
        dy1 = Y2 - Y1
        dx2 = a2 - a1
        dy2 = B2 - B1
        ' This is an exact zero test in Single, so nearly parallel segments pass it and give very
        ' large R1 and R2.
        If dx2 * dy1 - dy2 * dx1 = 0 Then
            Iexists = False
            Exit Sub
        End If
        Iexists = True
        ' R2 is the parameter along the second segment and R1 the parameter along the first. Both
        ' denominators are the same cross product with opposite sign. Example: (0,0)-(2,0) and
        ' (1,-1)-(1,1) give R1 = R2 = 0.5 and the point (1, 0).
        R2 = (dx1 * (B1 - Y1) + dy1 * (X1 - a1)) / (dx2 * dy1 - dy2 * dx1)
        Dim R1 As Single

        R1 = (dx2 * (Y1 - B1) + dy2 * (a1 - X1)) / (dy2 * dx1 - dx2 * dy1)

        ' R2 is relevant to the trianle and R1 - to the first line
        Iexists12 = R2 >= 0 And R2 <= 1
        ' Iexists12 comes from R2 (second segment) and Iexists21 from R1 (first). Bounds 0 and 1
        ' are inclusive, so touching at an endpoint counts. Both stay False when the segments are
        ' parallel.
        Iexists21 = R1 >= 0 And R1 <= 1


        x = X1 + R1 * dx1
        y = Y1 + R1 * dy1
        Exit Sub

    End Sub
    Sub LinesIntercept3D(ByRef L1xyz1() As Double, ByRef L1xyz2() As Double, _
                         ByRef L2xyz1() As Double, ByRef L2xyz2() As Double, _
                         ByRef P() As Double, _
                         ByRef Iexists As Boolean)
        ' This routine follows "computational geometry" by Josespe ORoyrke page 224
        ' Each segment is presented as L1xyz1(1) + rmu* L1xyz2(1)
        ' 2014/03/05
        Dim denom, rmu1, rmu2 As Double
        Dim at1, at2 As Int16

        For i As Int16 = 1 To 3
            at1 = i
            at2 = modulo(i, 3) + 1
            denom = L1xyz2(at1) * L2xyz2(at2) - L1xyz2(at2) * L2xyz2(at1)
            If Math.Abs(denom) < 0.0001 Then
                ' The directions are parallel in this pair of coordinates: try the next pair.
                Iexists = False
                Continue For
            End If
            ' calculate rmu1 and rmu2
            rmu1 = (L2xyz2(at2) * (L2xyz1(at1) - L1xyz1(at1)) - _
                L2xyz2(at1) * (L2xyz1(at2) - L1xyz1(at2))) / denom
            rmu2 = (L1xyz2(at2) * (L2xyz1(at1) - L1xyz1(at1)) - _
                L1xyz2(at1) * (L2xyz1(at2) - L1xyz1(at2))) / denom
            ' calculate f
            Dim atV As Int16 = modulo(at2, 3) + 1
            Dim f As Double = L1xyz1(atV) + rmu1 * L1xyz2(atV) _
                              - L2xyz1(atV) - rmu2 * L2xyz2(atV)
            If Math.Abs(f) >= 0.0001 Then
                ' different routine is required
                Iexists = False
                Exit For
            End If
            Iexists = True
            P(1) = L1xyz1(1) + rmu1 * L1xyz2(1)
            P(2) = L1xyz1(2) + rmu1 * L1xyz2(2)
            P(3) = L1xyz1(3) + rmu1 * L1xyz2(3)
            Exit For
        Next i

    End Sub
    ''' <summary>
    ''' Resulting in Q where Q*(observer-mount) transforms from Observer to EG
    ''' Observer is XYZ axis 
    ''' </summary>
    ''' <param name="EX"></param>
    ''' <param name="EY"></param>
    ''' <param name="EZ"></param>
    ''' <param name="dx">Orientation vector in 3D</param>
    ''' <param name="dy"></param>
    ''' <param name="dz"></param>
    ''' <param name="q"></param>
    ''' <remarks>
    ''' Process is of 3 rotations similar to general rotation
    ''' At first observer is translated to the point of the mount
    ''' phi_2 - rotation around z to the axis yz
    ''' phi_1 - rotation around x axis to the z axis
    ''' phi_0 - rotation around y axis to the observation vector
    ''' </remarks>
    Sub Look3Y(ByRef EX As Double, ByRef EY As Double, ByRef EZ As Double, ByRef dx As Double, ByRef dy As Double, ByRef dz As Double, _
              ByRef q(,) As Double)


        ' Local initialization
        Dim phi_2, phi_0 As Double
        ' The result is q = Q_y * q_zy * pi_Axis * s0, with the mount point moved to the origin
        ' first. A zero (dx, dy, dz) makes all three angles 0, so q is then only the translation.
        Dim theta As Double
        Dim s0(4, 4), pi_Axis(4, 4), q_zy(4, 4), Q_y(4, 4), temp(4, 4) As Double

        ' Prepare transformation matrices
        Tran3(EX, EY, EZ, s0)
        phi_2 = AngleTan_1(-dy, -dz)
        Rot3(3, phi_2, pi_Axis)
        ' Note that axis -x is perpendicular to (dy,dz) vector
        ' Otherwise, the axes are aligned and sign of phi_0 becomes arbitrary
        phi_0 = AngleTan_1(-dx, Math.Sqrt(dy * dy + dz * dz))
        Rot3(2, phi_0, q_zy)
        ' Tr3 becomes perpendicular to the observation vector
        ' Yet, it may have wrong direction, so the angle of rotation should be 0 or pi
        theta = AngleTan_1(-dy * Math.Sqrt(dx * dx + dy * dy + dz * dz), dx * dz)
        Rot3(2, -theta, Q_y)
        ' Matrix multiplication
        mult3(pi_Axis, s0, q)
        ' q and temp alternate because mult3 must not write into an input. q is not reallocated
        ' here, so the caller must size it to at least (4, 4).
        mult3(q_zy, q, temp)
        mult3(Q_y, temp, q)

    End Sub
    ''' <summary>
    ''' Resulting in Q where Q*(observer-mount) transforms from Observer to EG
    ''' Observer is XYZ axis 
    ''' </summary>
    ''' <param name="EX"></param>
    ''' <param name="EY"></param>
    ''' <param name="EZ"></param>
    ''' <param name="dx">Orientation vector in 3D</param>
    ''' <param name="dy"></param>
    ''' <param name="dz"></param>
    ''' <param name="q"></param>
    ''' <remarks>
    ''' Process is of 3 rotations similar to general rotation
    ''' At first observer is translated to the point of the mount
    ''' phi_2 - rotation around z to the axis yz
    ''' phi_1 - rotation around x axis to the z axis
    ''' phi_0 - rotation around y axis to the observation vector
    ''' </remarks>
    Sub Look3X(ByRef EX As Double, ByRef EY As Double, ByRef EZ As Double, ByRef dx As Double, ByRef dy As Double, ByRef dz As Double, _
           ByRef q(,) As Double)

        ' Local initialization
        Dim phi_2, phi_0 As Double
        ' Same steps as Look3Y, except that the last rotation is about axis 1.
        Dim theta As Double
        Dim s0(4, 4), pi_Axis(4, 4), q_zy(4, 4), Q_y(4, 4), temp(4, 4) As Double

        ' Prepare transformation matrices
        Tran3(EX, EY, EZ, s0)
        phi_2 = AngleTan_1(-dy, -dz)
        Rot3(3, phi_2, pi_Axis)
        ' Note that axis -x is perpendicular to (dy,dz) vector
        ' Otherwise, the axes are aligned and sign of phi_0 becomes arbitrary
        phi_0 = AngleTan_1(-dx, Math.Sqrt(dy * dy + dz * dz))
        Rot3(2, phi_0, q_zy)
        ' Tr3 becomes perpendicular to the observation vector
        ' Yet, it may have wrong direction, so the angle of rotation should be 0 or pi
        theta = AngleTan_1(-dy * Math.Sqrt(dx * dx + dy * dy + dz * dz), dx * dz)
        Rot3(1, -theta, Q_y)
        ' Matrix multiplication
        mult3(pi_Axis, s0, q)
        mult3(q_zy, q, temp)
        mult3(Q_y, temp, q)

    End Sub
    ''' <summary>
    ''' Resulting in Q where Q*(observer-mount) transforms from Observer to EG
    ''' Observer is XYZ axis 
    ''' </summary>
    ''' <param name="EX"></param>
    ''' <param name="EY"></param>
    ''' <param name="EZ"></param>
    ''' <param name="dx">Orientation vector in 3D</param>
    ''' <param name="dy"></param>
    ''' <param name="dz"></param>
    ''' <param name="q"></param>
    ''' <remarks>
    ''' Process is of 3 rotations similar to general rotation
    ''' At first observer is translated to the point of the mount
    ''' phi_2 - rotation around z to the axis yz
    ''' phi_1 - rotation around x axis to the z axis
    ''' phi_0 - rotation around y axis to the observation vector
    ''' </remarks>
    Sub Look3Z(ByRef EX As Double, ByRef EY As Double, ByRef EZ As Double, ByRef dx As Double, ByRef dy As Double, ByRef dz As Double, _
               ByRef q(,) As Double)
        ' Same scheme as Look3Y, except that the first angles come from (dx, dy) and the last
        ' rotation is about axis 3.
        Dim phi_2, phi_0 As Double
        Dim theta As Double
        Dim s0(4, 4), pi_Axis(4, 4), q_zy(4, 4), Q_y(4, 4), temp(4, 4) As Double

        ' Prepare transformation matrices
        Tran3(EX, EY, EZ, s0)
        phi_2 = AngleTan_1(-dx, -dy)
        Rot3(3, phi_2, pi_Axis)
        ' Note that axis -x is perpendicular to (dy,dz) vector
        ' Otherwise, the axes are aligned and sign of phi_0 becomes arbitrary
        phi_0 = AngleTan_1(-dz, Math.Sqrt(dx * dx + dy * dy))
        Rot3(2, phi_0, q_zy)
        ' Tr3 becomes perpendicular to the observation vector
        ' Yet, it may have wrong direction, so the angle of rotation should be 0 or pi
        theta = AngleTan_1(-dx * Math.Sqrt(dx * dx + dy * dy + dz * dz), dy * dz)
        Rot3(3, -theta, Q_y)
        ' Matrix multiplication
        mult3(pi_Axis, s0, q)
        mult3(q_zy, q, temp)
        mult3(Q_y, temp, q)
        ' Writes q to the debug output on every call in debug builds.
        debugArray2("Look3 Q() last", q, 1, 4, 1, 4)

    End Sub

    Sub MinDistanceLineToLine(ByRef Ax As Double, ByRef Ay As Double, ByRef Az As Double, _
                              ByRef cx As Double, ByRef cy As Double, ByRef cz As Double, _
                              ByRef Bx As Double, ByRef By As Double, ByRef Bz As Double, _
                              ByRef dx As Double, ByRef dy As Double, ByRef dz As Double, _
                              ByRef distance As Double)
        ' Minimum distance from one line to another 
        ' Check the case that lines are parallel

        Dim ix, iy, iz, idist As Double
        Dim xp, yp, zp As Double
        Dim k As Double

        ' Get orientation of perpendicular to both lines 3D vector
        VectorCrossProduct(cx, cy, cz, dx, dy, dz, ix, iy, iz)
        ' The 1e-5 limit applies to |c x d|, which grows with the lengths of both directions as
        ' well as with the angle between them.
        idist = Math.Sqrt(ix ^ 2 + iy ^ 2 + iz ^ 2)
        ' Test whether it is 0
        If idist > 0.00001 Then
            ' Distance along the common normal. Example: A = (0, 0, 0) along (1, 0, 0) and B = (0,
            ' 0, 3) along (0, 1, 0) give i = (0, 0, 1) and distance 3.
            distance = Math.Abs(ix * (Ax - Bx) + iy * (Ay - By) + iz * (Az - Bz)) / idist
            Exit Sub
        End If
        ' The lines are parallel so perpendicular should go through 

        ' Line AC belongs to the plane of the same orientation as BD AND
        ' passing through A and represented by
        ' xp = Ax + cx*t1  + dx*t2 
        ' yp = Ay + cy*t1  + dy*t2
        ' zp = Az + cz*t1  + dz*t2
        k = (cx * (Ax - Bx) + cy * (Ay - By) + cz * (Az - Bz)) / _
            (cx * dx + cy * dy + cz * dz)
        ' In the parallel case, P is the foot of the perpendicular from A onto line B. k divides
        ' by c·d, so a zero direction vector gives Infinity or NaN rather than an exception.
        xp = Bx + k * dx : yp = By + k * dy : zp = Bz + k * dz
        ' |PD| distance
        distance = Math.Sqrt((Ax - xp) ^ 2 + (Ay - yp) ^ 2 + (Az - zp) ^ 2)

        Exit Sub

    End Sub
    ''' <summary>
    ''' calculates modulo of a smaller numbers like angles
    ''' </summary>
    ''' <param name="InNumber"></param>
    ''' <param name="ModuloNumber">number to modulo on</param>
    ''' <returns>output 0..Modulonumber-1</returns>
    ''' <remarks></remarks>
    Public Function modulo(ByRef InNumber As Int16, ByRef ModuloNumber As Int16) As Int32

        ' Inputs below ModuloNumber, including negatives, are returned unchanged, so the
        ' 0..ModuloNumber-1 range holds only for non-negative input.
        If InNumber < ModuloNumber Then
            Return InNumber
        ElseIf InNumber Mod ModuloNumber = 0 Then
            Return 0
        Else
            ' Example: modulo(7, 3) = 7 - 3*2 = 1.
            Return CInt((InNumber - ModuloNumber * Int(InNumber / ModuloNumber)))
        End If

    End Function
    Sub mult2(ByRef A As Double(,), ByRef B As Double(,), ByRef c As Double(,))
        ' Multiply 3*3 matrices
        ' Note that count goes from 1..size

        Dim i, j, k As Int16
        Dim Aij As Double

        For i = 1 To 3
            For j = 1 To 3
                Aij = 0
                For k = 1 To 3
                    Aij = Aij + A(i, k) * B(k, j)
                Next k
                c(i, j) = Aij
            Next j
        Next i

    End Sub
    ''' <summary>
    ''' c must be a different array from A and B. c(i, j) is written while later rows still read A
    ''' and B, so passing an input as c corrupts the product. c must already be sized to at least
    ''' (4, 4), because it is not resized here.
    ''' </summary>
    Sub mult3(ByRef A As Double(,), ByRef B As Double(,), ByRef c As Double(,))
        ' Multiply 4*4 matrices
        ' Note that count goes from 1..size

        Dim i, j, k As Int16
        Dim Aij As Double

        For i = 1 To 4
            For j = 1 To 4
                Aij = 0
                For k = 1 To 4
                    Aij = Aij + A(i, k) * B(k, j)
                Next k
                c(i, j) = Aij
            Next j
        Next i

    End Sub
    ''' <summary>
    ''' Only rows 1-3 of q are used, with column 4 as the translation. Row 4 is ignored, so there is
    ''' no perspective divide. xo, yo and ZO must be at least as long as XA.
    ''' </summary>
    Sub Observ(ByRef XA() As Double, ByRef YA As Double(), ByRef ZA As Double(), ByRef q As Double(,), _
               ByRef xo As Double(), ByRef yo As Double(), ByRef ZO As Double())

        ' Gets coordinates from vectors XA, YA, ZA and return coordinates in observer system xo,yo,zo

        Dim i As Int16

        For i = 1 To UBound(XA)
            xo(i) = q(1, 1) * XA(i) + q(1, 2) * YA(i) + q(1, 3) * ZA(i) + q(1, 4)
            yo(i) = q(2, 1) * XA(i) + q(2, 2) * YA(i) + q(2, 3) * ZA(i) + q(2, 4)
            ZO(i) = q(3, 1) * XA(i) + q(3, 2) * YA(i) + q(3, 3) * ZA(i) + q(3, 4)
        Next i

    End Sub

    Sub PlanesCommonLine(ByRef nx() As Double, ByRef ny() As Double, ByRef nz() As Double, ByRef k() As Double, _
                         ByRef Bx As Double, ByRef By As Double, ByRef Bz As Double, _
                         ByRef dx As Double, ByRef dy As Double, ByRef dz As Double, _
                         ByRef Iexists As Boolean)
        ' Assuming that two planes are intersected
        ' 3rd set of plane coefficients nx(3), ny(3), nz(3) and k(3) calculated as orthonormal

        Dim i As Int16
        Dim SingularMatrix As Boolean
        Dim A(3, 3) As Double
        Dim Ainv(3, 3) As Double

        ' Keeps k(1) and k(2) and adds k(3). Because k is ByRef, the caller's array is replaced by
        ' the resized one.
        ReDim Preserve k(3)
        For i = 1 To 2
            A(i, 1) = nx(i)
            A(i, 2) = ny(i)
            A(i, 3) = nz(i)
        Next i
        ' Define third plane and its condition
        VectorCrossProduct(nx(1), ny(1), nz(1), nx(2), ny(2), nz(2), dx, dy, dz)
        ' The third plane has the common-line direction n1 x n2 as its normal and passes through
        ' the origin (k(3) = 0). The solved point is therefore the point of the common line
        ' nearest the origin. dx, dy and dz are set even when Iexists ends False.
        A(3, 1) = dx
        A(3, 2) = dy
        A(3, 3) = dz
        k(3) = 0.0#
        InvertMatrix3by3(A, Ainv, SingularMatrix)
        ' Parallel first and second normals give a zero cross product and so a singular matrix.
        If SingularMatrix Then
            Iexists = False
            Exit Sub
        End If
        Iexists = True
        Bx = Ainv(1, 1) * k(1) + Ainv(1, 2) * k(2) + Ainv(1, 3) * k(3)
        By = Ainv(2, 1) * k(1) + Ainv(2, 2) * k(2) + Ainv(2, 3) * k(3)
        Bz = Ainv(3, 1) * k(1) + Ainv(3, 2) * k(2) + Ainv(3, 3) * k(3)


    End Sub

    Sub Project(ByRef xo As Object(), ByRef yo As Object(), ByRef XP As Object(), ByRef YP As Object())
        ' Fool vb projecting observation coordinates on monitor
        Dim i As Int16
        For i = 1 To UBound(xo)
            XP(i) = xo(i)
            YP(i) = yo(i)
        Next i
    End Sub
    ''' <summary>
    ''' Same sign layout as Rot3: with theta = pi/2 the column vector (1, 0) becomes (0, -1).
    ''' </summary>
    Sub Rot2(ByRef theta As Double, ByRef A As Double(,))
        ' Rotation 2D 
        ' Ver <2007
        ReDim A(3, 3)

        Dim i As Int16
        Dim c, s As Double

        For i = 1 To 2
            A(i, 3) = 0.0#
            A(3, i) = 0.0#
        Next i
        A(3, 3) = 1.0#

        c = Math.Cos(theta)
        s = Math.Sin(theta)

        A(1, 1) = c : A(2, 2) = c
        A(1, 2) = s : A(2, 1) = -s

    End Sub
    ''' <summary>
    ''' M selects the fixed axis (1, 2 or 3), and the other two follow cyclically. With M = 3 and
    ''' theta = pi/2, the column vector (1, 0, 0) becomes (0, -1, 0). A is reallocated, so the
    ''' caller's array is replaced.
    ''' </summary>
    Sub Rot3(ByRef M As Int16, ByRef theta As Double, ByRef A As Double(,))
        ' Rotation of theta around the axis M (1,2,3)
        Dim k, l As Int16
        Dim c, s As Double
        ReDim A(4, 4)
        For k = 1 To 4
            For l = 1 To 4
                A(k, l) = 0
            Next l
        Next k
        A(4, 4) = 1.0#
        A(M, M) = 1.0#
        ' Cyclic order: M = 1 gives k = 2, l = 3. M = 2 gives k = 3, l = 1. M = 3 gives k = 1, l =
        ' 2.
        k = modulo(M, 3) + 1
        l = modulo(k, 3) + 1
        c = Math.Cos(theta)
        s = Math.Sin(theta)
        A(k, k) = c : A(l, l) = c : A(k, l) = s : A(l, k) = -s

    End Sub
    Sub Scale2(ByRef Sx As Double, ByRef Sy As Double, ByRef A As Double(,))
        ' Scale 2D transformation 
        ReDim A(3, 3)

        Dim i, k As Int16

        For i = 1 To 3
            For k = 1 To 3
                A(i, k) = 0.0#
            Next k
        Next i
        A(1, 1) = Sx : A(2, 2) = Sy : A(3, 3) = 1


    End Sub
    Sub Scale3(ByRef Sx As Double, ByRef Sy As Double, ByRef Sz As Double, ByRef A As Double(,))
        ' Scale 3D transformation 
        ReDim A(4, 4)

        Dim i, k As Int16

        For i = 1 To 4
            For k = 1 To 4
                A(i, k) = 0.0#
            Next k
        Next i
        A(1, 1) = Sx : A(2, 2) = Sy : A(3, 3) = Sz : A(4, 4) = 1


    End Sub

    ''' <summary>
    ''' Like Tran3, stores the negated offset in column 3, so the point (Tx, Ty) maps to the origin.
    ''' </summary>
    Sub Tran2(ByRef Tx As Double, ByRef Ty As Double, ByRef A As Double(,))
        ' Translation
        ReDim A(3, 3)
        For i As Int16 = 1 To 3
            For j As Int16 = 1 To 3
                A(i, j) = 0.0#
            Next j
            A(i, i) = 1.0#
        Next i
        A(1, 3) = -Tx
        A(2, 3) = -Ty
    End Sub
    ''' <summary>
    ''' Stores the negated offset, so the matrix moves point T to the origin: Tran3(1, 2, 3) maps
    ''' (1, 2, 3) to (0, 0, 0). Passing the negated point gives the inverse.
    ''' </summary>
    Sub Tran3(ByRef Tx As Double, ByRef Ty As Double, ByRef Tz As Double, ByRef A As Double(,))
        ' Translation
        ReDim A(4, 4)
        For i As Int16 = 1 To 4
            For j As Int16 = 1 To 4
                A(i, j) = 0.0#
            Next j
            A(i, i) = 1.0#
        Next i
        A(1, 4) = -Tx
        A(2, 4) = -Ty
        A(3, 4) = -Tz
    End Sub
    ''' <summary>
    ''' Outputs are written in the order vx, vy, vz while the inputs are still being read, so vx, vy
    ''' and vz must not be the same variables as any input.
    ''' </summary>
    Sub VectorCrossProduct(ByRef px As Double, ByRef py As Double, ByRef pz As Double, _
                           ByRef qx As Double, ByRef qy As Double, ByRef qz As Double, _
                           ByRef vx As Double, ByRef vy As Double, ByRef vz As Double)
        ' Calculates CrossProduct v= p*q
        ' Output: vx, vy, vz - 3 components of vector
        vx = py * qz - pz * qy
        vy = pz * qx - px * qz
        vz = px * qy - py * qx

    End Sub
    ''' <summary>
    ''' Rows 1..UBound of NodesIn are read. NodesOut must already be sized and must not be the same
    ''' array as NodesIn, because column 1 is overwritten before columns 2 and 3 are computed from
    ''' it. With Is2D, trans is 3x3 with the translation in column 3; otherwise it is 4x4 with the
    ''' translation in column 4.
    ''' </summary>
    Sub TransformNodesByArray(ByRef NodesIn(,) As Double, ByRef trans(,) As Double, ByRef NodesOut(,) As Double, _
                          Optional ByRef Is2D As Boolean = False)
        'Transform the list of node coordinates with tranformation array
        'Transformed coordinates are in nodesout

        Dim i As Integer

        If Not Is2D Then
            For i = 1 To UBound(NodesIn, 1)
                NodesOut(i, 1) = trans(1, 1) * NodesIn(i, 1) + trans(1, 2) * NodesIn(i, 2) + trans(1, 3) * NodesIn(i, 3) + trans(1, 4)
                NodesOut(i, 2) = trans(2, 1) * NodesIn(i, 1) + trans(2, 2) * NodesIn(i, 2) + trans(2, 3) * NodesIn(i, 3) + trans(2, 4)
                NodesOut(i, 3) = trans(3, 1) * NodesIn(i, 1) + trans(3, 2) * NodesIn(i, 2) + trans(3, 3) * NodesIn(i, 3) + trans(3, 4)
            Next i
        Else
            For i = 1 To UBound(NodesIn, 1)
                NodesOut(i, 1) = trans(1, 1) * NodesIn(i, 1) + trans(1, 2) * NodesIn(i, 2) + trans(1, 3)
                NodesOut(i, 2) = trans(2, 1) * NodesIn(i, 1) + trans(2, 2) * NodesIn(i, 2) + trans(2, 3)
            Next i
        End If

    End Sub
    ''' <summary>
    ''' Treats v as a row vector and reads the translation from row 4 of M, M(4, 1..3). Tran3 and
    ''' Rot3 build matrices for column vectors with the translation in column 4, so such a matrix
    ''' has to be transposed to give the same result here. Result needs index 4, which is always set
    ''' to 1.
    ''' </summary>
    Sub TransformNodesByPoint(ByRef v() As Double, ByRef M(,) As Double, ByRef Result() As Double)
        Result(1) = v(1) * M(1, 1) + v(2) * M(2, 1) + v(3) * M(3, 1) + M(4, 1)
        Result(2) = v(1) * M(1, 2) + v(2) * M(2, 2) + v(3) * M(3, 2) + M(4, 2)
        Result(3) = v(1) * M(1, 3) + v(2) * M(2, 3) + v(3) * M(3, 3) + M(4, 3)
        Result(4) = 1
    End Sub
    Sub TransformNodesByArrayVariant(ByRef NodesIn(,) As Double, ByRef trans(,) As Double, ByRef NodesOut(,) As Double, _
                          Optional ByRef Is2D As Boolean = False)
        'Transform the list of node coordinates with tranformation array
        'Transformed coordinates are in nodesout

        Dim i As Integer

        If Not Is2D Then
            For i = 1 To UBound(NodesIn, 1)
                NodesOut(i, 1) = trans(1, 1) * NodesIn(i, 1) + trans(1, 2) * NodesIn(i, 2) + trans(1, 3) * NodesIn(i, 3) + trans(1, 4)
                NodesOut(i, 2) = trans(2, 1) * NodesIn(i, 1) + trans(2, 2) * NodesIn(i, 2) + trans(2, 3) * NodesIn(i, 3) + trans(2, 4)
                NodesOut(i, 3) = trans(3, 1) * NodesIn(i, 1) + trans(3, 2) * NodesIn(i, 2) + trans(3, 3) * NodesIn(i, 3) + trans(3, 4)
            Next i
        Else
            For i = 1 To UBound(NodesIn, 1)
                NodesOut(i, 1) = trans(1, 1) * NodesIn(i, 1) + trans(1, 2) * NodesIn(i, 2) + trans(1, 3)
                NodesOut(i, 2) = trans(2, 1) * NodesIn(i, 1) + trans(2, 2) * NodesIn(i, 2) + trans(2, 3)
            Next i
        End If

    End Sub

    ''' <summary>
    ''' The output is Single, so the results are rounded to Single precision.
    ''' </summary>
    Sub TransformNodesByArrayRetained(ByRef NodesIn(,) As Double, ByRef trans(,) As Double, ByRef NodesOut(,) As Single)
        'Transform the list of node coordinates with tranformation array
        'Transformed coordinates are in nodesout

        Dim i As Integer
        Dim nodes1, nodes2, nodes3 As Double

        For i = 1 To UBound(NodesIn, 1)
            nodes1 = trans(1, 1) * NodesIn(i, 1) + trans(1, 2) * NodesIn(i, 2) + trans(1, 3) * NodesIn(i, 3) + trans(1, 4)
            nodes2 = trans(2, 1) * NodesIn(i, 1) + trans(2, 2) * NodesIn(i, 2) + trans(2, 3) * NodesIn(i, 3) + trans(2, 4)
            nodes3 = trans(3, 1) * NodesIn(i, 1) + trans(3, 2) * NodesIn(i, 2) + trans(3, 3) * NodesIn(i, 3) + trans(3, 4)
            NodesOut(i, 1) = nodes1
            NodesOut(i, 2) = nodes2
            NodesOut(i, 3) = nodes3
        Next i


    End Sub
    ''' <summary>
    ''' Results are held in temporaries first, so NodesOut may be the same array as NodesIn.
    ''' </summary>
    Sub TransformNodesByArrayVariantRetained_nu(ByRef NodesIn(,) As Double, ByRef trans(,) As Double, ByRef NodesOut(,) As Double)
        'Transform the list of node coordinates with tranformation array
        'Transformed coordinates are in nodesout

        Dim i As Integer
        Dim nodes1, nodes2, nodes3 As Double

        For i = 1 To UBound(NodesIn, 1)
            nodes1 = trans(1, 1) * NodesIn(i, 1) + trans(1, 2) * NodesIn(i, 2) + trans(1, 3) * NodesIn(i, 3) + trans(1, 4)
            nodes2 = trans(2, 1) * NodesIn(i, 1) + trans(2, 2) * NodesIn(i, 2) + trans(2, 3) * NodesIn(i, 3) + trans(2, 4)
            nodes3 = trans(3, 1) * NodesIn(i, 1) + trans(3, 2) * NodesIn(i, 2) + trans(3, 3) * NodesIn(i, 3) + trans(3, 4)
            NodesOut(i, 1) = nodes1
            NodesOut(i, 2) = nodes2
            NodesOut(i, 3) = nodes3
        Next i

    End Sub
    ''' <summary>
    ''' Reads the original .X, .Y, .z and writes only .px, .py, .pz, so repeated calls do not
    ''' accumulate. Every item must be a cNode, or the For Each cast throws.
    ''' </summary>
    Sub TransformNodesByCollection(ByRef cNodes As Collection, TransArray As Double(,))
        'Coordinates are transformed in the node.p conrdinates.
        For Each cd As cNode In cNodes
            With cd
                .px = TransArray(1, 1) * .X + TransArray(1, 2) * .Y + TransArray(1, 3) * .z + TransArray(1, 4)
                .py = TransArray(2, 1) * .X + TransArray(2, 2) * .Y + TransArray(2, 3) * .z + TransArray(2, 4)
                .pz = TransArray(3, 1) * .X + TransArray(3, 2) * .Y + TransArray(3, 3) * .z + TransArray(3, 4)
            End With
        Next cd
    End Sub
    ''' <summary>
    ''' Applies TransArray to the current .px, .py, .pz, so each call composes with the earlier ones
    ''' and call order matters. The temporaries keep .px from being overwritten before .py and .pz
    ''' are computed.
    ''' </summary>
    Sub TransformNodesByCollectionRetained(ByRef cNodes As Collection, ByRef TransArray As Double(,))
        'Coordinates are transformed in the node.p conrdinates.
        Dim node1, node2, node3 As Double
        For Each cd As cNode In cNodes
            With cd
                node1 = TransArray(1, 1) * .px + TransArray(1, 2) * .py + TransArray(1, 3) * .pz + TransArray(1, 4)
                node2 = TransArray(2, 1) * .px + TransArray(2, 2) * .py + TransArray(2, 3) * .pz + TransArray(2, 4)
                node3 = TransArray(3, 1) * .px + TransArray(3, 2) * .py + TransArray(3, 3) * .pz + TransArray(3, 4)
                .px = node1
                .py = node2
                .pz = node3
            End With
        Next cd
    End Sub
    ''' <summary>
    ''' Returns what LineInterceptsPlane reports for the line from (px1, py1, pz1) with direction
    ''' (px2, py2, pz2). It is False when that direction's dot product with the plane normal is
    ''' below 1e-5 in size. Three collinear points give a zero normal and so always False.
    ''' </summary>
    Function VectorIsInPlane(ByRef X1 As Double, ByRef Y1 As Double, ByRef z1 As Double, _
                 ByRef X2 As Double, ByRef Y2 As Double, ByRef z2 As Double, _
               ByRef x3 As Double, ByRef y3 As Double, ByRef z3 As Double, _
               ByRef px1 As Double, ByRef py1 As Double, ByRef pz1 As Double, _
               ByRef px2 As Double, ByRef py2 As Double, ByRef pz2 As Double) As Boolean
        ' If the vector (px1,py1,pz1) to (px2,py2,pz2) is parallel to the plane
        ' specified by X1,Y1,z1, X2,Y2,z2, X3,Y3,z3 then function returns FALSE

        Dim k As Double

        Dim px, py, pz As Double
        CalcPlaneVector(X1, Y1, z1, X2, Y2, z2, x3, y3, z3, px, py, pz, k)

        Dim xi, yi, zi, rmu As Double
        Dim Iexists As Boolean

        LineInterceptsPlane(px1, py1, pz1, px2, py2, pz2, px, py, pz, k, rmu, xi, yi, zi, Iexists)
        Return Iexists
    End Function
    Function NodesAreInPlane4(ByRef pn1x As Double, ByRef pn1y As Double, ByRef pn1z As Double, _
                       ByRef pn2x As Double, ByRef pn2y As Double, ByRef pn2z As Double, _
                       ByRef pn3x As Double, ByRef pn3y As Double, ByRef pn3z As Double, _
                       ByRef n4x As Double, ByRef n4y As Double, ByRef n4z As Double) As Boolean
        ' This function returns FALSE if n4 belongs to the plane of n1, n2, n3
        'Or, its orientation is the mirror of plane orientation
        ' Algorithm: n4cn1 perpendicular to n2cn1cn3
        Dim ns21x, ns21y, ns21z As Double
        Dim ns31x, ns31y, ns31z As Double
        Dim ns41x, ns41y, ns41z As Double
        Dim nix, niy, niz As Double
        Dim lp1, lp2, costheta As Double

        ns21x = pn2x - pn1x : ns21y = pn2y - pn1y : ns21z = pn2z - pn1z
        ns31x = pn3x - pn1x : ns31y = pn3y - pn1y : ns31z = pn3z - pn1z
        ns41x = n4x - pn1x : ns41y = n4y - pn1y : ns41z = n4z - pn1z
        VectorCrossProduct(ns21x, ns21y, ns21z, ns31x, ns31y, ns31z, nix, niy, niz)
        lp1 = Math.Sqrt(nix ^ 2 + niy ^ 2 + niz ^ 2)
        lp2 = Math.Sqrt(ns41x ^ 2 + ns41y ^ 2 + ns41z ^ 2)


        ' In case the nodal coordinates are the same, there is error
        If lp1 = 0 Or lp2 = 0 Then
            ' lp1 is exactly zero when the first three nodes are collinear or repeated, and lp2 is
            ' zero when node 4 equals node 1. Either case shows a modal message box and returns
            ' False.
            MsgBox("Coincident node coordinates", vbCritical)
            NodesAreInPlane4 = False
            Exit Function
        End If

        costheta = dot3(nix, niy, niz, ns41x, ns41y, ns41z) / (lp1 * lp2)
        ' |cos| <= 0.002 counts as lying in the plane, which means node 4 is within about 0.11
        ' degrees of the plane as seen from node 1.
        If costheta < -0.002 Or costheta > 0.002 Then
            ' the angle is not perpendicular
            NodesAreInPlane4 = True
        Else
            NodesAreInPlane4 = False
        End If

        Exit Function


    End Function
End Class
