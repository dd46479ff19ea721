''' <summary>
''' Carries a move from one index to another for an event handler; the constructor clamps any value
''' below -1 to -1, so -1 is the lowest either property returns, e.g. New(-5, 3) gives CurrentIndex
''' -1 and NewIndex 3.
''' </summary>
<System.Diagnostics.DebuggerStepThrough()> Public Class ItemMovedEventArgs
    Inherits System.EventArgs
    Sub New(ByVal CurrentIndex As Integer, ByVal NewIndex As Integer)
        If CurrentIndex > -2 Then
            _CurrentIndex = CurrentIndex
        Else
            _CurrentIndex = -1
        End If
        If NewIndex > -2 Then
            _NewIndex = NewIndex
        Else
            _NewIndex = -1
        End If
    End Sub
    Private _CurrentIndex As Integer
    Private _NewIndex As Integer
    Public ReadOnly Property CurrentIndex() As Integer
        Get
            Return _CurrentIndex
        End Get
    End Property
    Public ReadOnly Property NewIndex() As Integer
        Get
            Return _NewIndex
        End Get
    End Property
End Class
