''' <summary>
''' Keeps a list of ucPunto controls sorted by x and stacks them vertically inside this control.
''' addPunto does not reposition anything, so mostra must run afterwards to lay the new point out. A
''' click on a point reaches selez through its selezionato event. selez toggles that point, clears
''' the others and passes the outcome on to the owner. verificaSegmento and puntiDelSeg walk the
''' sorted list and read the seg numbers of neighbouring points as ranges along x.
''' </summary>
Public Class ucPunti
    ''' <summary>
    ''' Holds ucPunto items in ascending x order through ucPunto.CompareTo, which verificaSegmento
    ''' and puntiDelSeg depend on.
    ''' </summary>
    Public punti As New ArrayList
    Public Event selezionato(ByVal b As Boolean)

    Public Sub addPunto(ByVal x As Single, ByVal y As Single, ByVal ncx As Integer, ByVal ncy As Integer, ByVal ss As Integer)
        Dim p As ucPunto
        ' Only one point is kept per x: an existing point with the same x is removed and disposed
        ' before the new one is added.
        Dim i As Integer = trova(x)
        If i <> -1 Then
            p = punti(i)
            punti.RemoveAt(i)
            Me.Controls.Remove(p)
            p.Dispose()
        End If
        p = New ucPunto(x, y, ncx, ncy, ss)
        Me.Controls.Add(p)
        AddHandler p.selezionato, AddressOf selez
        punti.Add(p)
        punti.Sort()
    End Sub
    Public Sub mostra()
        Dim i, y As Integer
        ' Scrolls back to the top first so each location is computed from the unscrolled origin.
        Me.VerticalScroll.Value = 0
        y = lblX.Height
        For i = 0 To punti.Count - 1
            Dim p As ucPunto = punti(i)
            p.Location = New Point(0, y)
            y += p.Size.Height - 1
        Next
    End Sub
    Private Sub selez(ByVal x As Single)
        Dim i As Integer
        Dim p As ucPunto
        Dim stato As Boolean
        For i = 0 To punti.Count - 1
            p = punti(i)
            If p.x = x Then
                ' The matching point is toggled. stato stays False when no point has this x, so
                ' the event then reports no selection.
                stato = Not p.get_selectPunto()
                p.selectPunto(stato)
            Else
                p.selectPunto(False)
            End If
        Next
        RaiseEvent selezionato(stato)
    End Sub
    Public Sub del_selezionato()
        Dim i As Integer
        Dim p As ucPunto
        For i = 0 To punti.Count - 1
            p = punti(i)
            If p.get_selectPunto() = True Then
                punti.RemoveAt(i)
                Me.Controls.Remove(p)
                p.Dispose()
                ' Only the first selected point is removed, and the loop has to stop because
                ' RemoveAt shifts the indices that follow.
                Exit For
            End If
        Next
        punti.Sort()
        RaiseEvent selezionato(False)
        mostra()
    End Sub
    Public Function getSelezionato() As ucPunto
        Dim i As Integer
        For i = 0 To punti.Count - 1
            Dim p As ucPunto = punti(i)
            If p.get_selectPunto() Then
                Return p
            End If
        Next
        Return Nothing
    End Function
    Public Function trova(ByVal x As Single) As Integer
        Dim i As Integer
        For i = 0 To punti.Count - 1
            If CType(punti(i), ucPunto).x = x Then Return i
        Next
        Return -1
    End Function
    Public Function esisteSegmentoMaggiore(ByVal s As Integer) As Boolean
        Dim i As Integer
        For i = 0 To punti.Count - 1
            If CType(punti(i), ucPunto).seg > s Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Checks whether segment s is allowed at position x. Between two neighbouring points, s must
    ''' lie within their seg numbers. Otherwise it must be at least the last point's seg. For
    ''' example, with points (1, seg 1) and (5, seg 2), x=3 and s=2 give True, while s=3 gives
    ''' False.
    ''' </summary>
    Public Function verificaSegmento(ByVal x As Single, ByVal s As Integer) As Boolean
        Dim i As Integer = 0
        Dim p1 As ucPunto
        Dim p2 As ucPunto
        If punti.Count > 0 Then
            p1 = CType(punti(i), ucPunto)
            If punti.Count > 1 Then

                For i = 1 To punti.Count - 1
                    p2 = CType(punti(i), ucPunto)
                    If x >= p1.x And x <= p2.x Then
                        If s >= p1.seg And s <= p2.seg Then
                            Return True
                        Else
                            Return False
                        End If
                    End If
                    p1 = p2
                Next
                ' Reached when no neighbouring pair contains x, which includes x below the first
                ' point. p2 is then the last point.
                If s >= p2.seg Then
                    Return True
                Else
                    Return False
                End If
            Else
                'Caso con un solo punto
                If s >= 1 And s <= 2 Then
                    Return True
                End If
            End If
        Else
            If s = 1 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
    Public Sub del_segmento(ByVal s As Integer)
        Dim i As Integer
        Dim a As New ArrayList(punti.Count)
        Dim p As ucPunto
        For i = 0 To punti.Count - 1
            p = punti(i)
            If p.seg > s Then
                a.Add(i)
            End If
        Next
        ' Indices are removed from the highest down so the ones still pending keep pointing at the
        ' right items.
        For i = a.Count - 1 To 0 Step -1
            p = punti(a(i))
            Me.Controls.Remove(p)
            p.Dispose()
            punti.RemoveAt(a(i))
        Next
        punti.Sort()
        mostra()
    End Sub
    ''' <summary>
    ''' Unlike the other deletions, this one neither re-sorts nor calls mostra.
    ''' </summary>
    Public Sub delAll()
        While punti.Count > 0
            Dim p As ucPunto = punti(punti.Count - 1)
            Me.Controls.Remove(p)
            p.Dispose()
            punti.RemoveAt(punti.Count - 1)
        End While
    End Sub

    Private Sub ucPunti_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        Dim sy As Integer = e.Y
    End Sub

    ''' <summary>
    ''' Returns the run of points with seg s plus the first following point with seg s+1, which
    ''' closes that segment. For example, segs 1,1,2,2 with s=1 give the first three points.
    ''' </summary>
    Public Function puntiDelSeg(ByVal s As Integer) As ArrayList
        Dim i As Integer
        Dim b As Boolean = False
        Dim l As New ArrayList
        For i = 0 To punti.Count - 1
            Dim p As ucPunto = punti(i)
            If p.seg = s Then
                b = True
                l.Add(p)
            Else
                If p.seg = s + 1 Then
                    If b Then
                        l.Add(p)
                        Return l
                    End If
                End If
            End If
        Next
        Return l
    End Function
End Class
