' Four Windows Forms control subclasses (tab page, tab control, group box, track bar) share the
' same setup. Each constructor turns on all-painting-in-paint and optimized double buffering, and
' enables message notification. Each then overrides OnNotifyMessage so that message number 20 is
' not forwarded to the base handler, while every other message is. The classes share no state and
' need no call order beyond normal construction.
Imports System.Windows.Forms
Public Class DratefenTabPage
    Inherits TabPage
    Public Sub New()
        MyBase.New()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        ' Without this style, the framework never calls the OnNotifyMessage override below.
        Me.SetStyle(ControlStyles.EnableNotifyMessage, True)
    End Sub
    Protected Overrides Sub OnNotifyMessage(ByVal m As Message)
        ' Message 20 is the only one withheld from the base notification; the same check is
        ' repeated unchanged in each class below.
        If (m.Msg <> 20) Then
            MyBase.OnNotifyMessage(m)
        End If
    End Sub
End Class
Public Class DratefenTabControl
    Inherits TabControl
    Public Sub New()
        MyBase.New()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.EnableNotifyMessage, True)
    End Sub
    Protected Overrides Sub OnNotifyMessage(ByVal m As Message)
        If (m.Msg <> 20) Then
            MyBase.OnNotifyMessage(m)
        End If
    End Sub
End Class
Public Class DratefenGroupBox
    Inherits GroupBox
    Public Sub New()
        MyBase.New()

        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.EnableNotifyMessage, True)
    End Sub
    Protected Overrides Sub OnNotifyMessage(ByVal m As Message)
        If (m.Msg <> 20) Then
            MyBase.OnNotifyMessage(m)
        End If
    End Sub
End Class
Public Class DratefenTrackBar
    Inherits TrackBar
    Public Sub New()
        MyBase.New()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.EnableNotifyMessage, True)
    End Sub
    Protected Overrides Sub OnNotifyMessage(ByVal m As Message)
        If (m.Msg <> 20) Then
            MyBase.OnNotifyMessage(m)
        End If
    End Sub
End Class
