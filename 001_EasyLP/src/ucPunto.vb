''' <summary>
''' Shows one point as a row of three labels holding x, y and the segment number, and orders points
''' by x so a list of them can be sorted. The constructor stores the values, formats x and y with
''' the requested decimals and paints the row in its segment colour. Selection has no separate
''' field: selectPunto paints the labels red, and get_selectPunto reads lblX's colour back. A click
''' on the control or on any label raises selezionato with x, which is how the owner identifies the
''' point.
''' </summary>
Public Class ucPunto
    Implements IComparable
    Public x As Single
    Public y As Single
    Public ncifrex As Integer
    Public ncifrey As Integer
    Public seg As Integer
    Public Event selezionato(ByVal x As Single)
    ''' <summary>
    ''' Indexed by seg - 1, so seg must be between 1 and 4 whenever the row is shown unselected.
    ''' </summary>
    Public segColor() As Color = {Color.LightCoral, Color.LightCyan, Color.LightGreen, Color.LightSalmon}
    Public Sub New(ByVal xx As Single, ByVal yy As Single, ByVal ncx As Integer, ByVal ncy As Integer, ByVal ss As Integer)

        ' Chiamata richiesta da Progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        AddHandler lblX.MouseClick, AddressOf ucPunto_MouseClick
        AddHandler lblY.MouseClick, AddressOf ucPunto_MouseClick
        AddHandler lblseg.MouseClick, AddressOf ucPunto_MouseClick
        x = xx : y = yy
        ncifrex = ncx : ncifrey = ncy
        seg = ss
        Dim format As String
        ' With ncifrex = 2 this builds "{0:f2}", so x = 3.14159 shows as 3.14.
        format = String.Format("f{0}", ncifrex)
        format = "{0:" & format & "}"
        lblX.Text = String.Format(format, x)
        format = String.Format("f{0}", ncifrey)
        format = "{0:" & format & "}"
        lblY.Text = String.Format(format, y)
        lblseg.Text = String.Format("{0}", seg)
        selectPunto(False)
    End Sub
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        If TypeOf obj Is ucPunto Then
            Dim p As ucPunto = CType(obj, ucPunto)
            If Me.x < p.x Then
                Return -1
            ElseIf Me.x > p.x Then
                Return 1
            Else
                ' Equal x compares as 0. ucPunti.addPunto keeps x unique, so ties do not arise
                ' there.
                Return 0
            End If
        Else
            Throw New ArgumentException("object is not ucPunto")
        End If
    End Function
    Public Sub selectPunto(ByVal b As Boolean)
        If b Then
            lblX.BackColor = Color.Red
            lblY.BackColor = Color.Red
            lblseg.BackColor = Color.Red
        Else
            Dim c As Color = segColor(seg - 1)
            lblX.BackColor = c
            lblY.BackColor = c
            lblseg.BackColor = c
        End If
    End Sub
    Public Function get_selectPunto() As Boolean
        If lblX.BackColor = Color.Red Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function getFormatX() As String
        Dim format As String
        format = String.Format("f{0}", ncifrex)
        format = "{0:" & format & "}"
        Return format
    End Function
    Public Function getFormatY() As String
        Dim format As String
        format = String.Format("f{0}", ncifrey)
        format = "{0:" & format & "}"
        Return format
    End Function
    Public Function getStrX() As String
        Return String.Format(getFormatX(), x)
    End Function
    Public Function getStrY() As String
        Return String.Format(getFormatY(), y)
    End Function
    Private Sub ucPunto_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        RaiseEvent selezionato(x)
    End Sub
End Class
