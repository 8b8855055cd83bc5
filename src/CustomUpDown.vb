''' <summary>
''' A NumericUpDown whose mouse wheel steps by MouseWheelIncrement per notch and whose up and down
''' buttons step by RightclickIncrement on a right click. The value stays within Minimum and
''' Maximum.
''' </summary>
Public Class CustomUpDown
    Inherits NumericUpDown
    Implements IMessageFilter

    Public Property MouseWheelIncrement As Decimal = 1
    Public Property RightclickIncrement As Decimal = 1

    Private Sub Schritt(ByVal Betrag As Decimal)
        Value = Math.Max(Minimum, Math.Min(Maximum, Value + Betrag))
    End Sub

    Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
        Schritt(MouseWheelIncrement * e.Delta \ 120)
        If TypeOf e Is HandledMouseEventArgs Then DirectCast(e, HandledMouseEventArgs).Handled = True
    End Sub

    ' The button pair raises no mouse events of its own under every platform, so its right clicks
    ' are taken from the message queue.
    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        MyBase.OnHandleCreated(e)
        Application.AddMessageFilter(Me)
    End Sub

    Protected Overrides Sub OnHandleDestroyed(e As EventArgs)
        Application.RemoveMessageFilter(Me)
        MyBase.OnHandleDestroyed(e)
    End Sub

    ''' <summary>
    ''' A right click on the button pair (the child that is no text box): its upper half steps up.
    ''' </summary>
    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        Const WM_RBUTTONDOWN As Integer = &H204
        If m.Msg <> WM_RBUTTONDOWN Then Return False
        For Each Teil As Control In Controls
            If Not TypeOf Teil Is TextBox AndAlso Teil.IsHandleCreated AndAlso Teil.Handle = m.HWnd Then
                Dim Y As Integer = CInt((m.LParam.ToInt64 >> 16) And &HFFFF)
                If Y < Teil.Height \ 2 Then
                    Schritt(RightclickIncrement)
                Else
                    Schritt(-RightclickIncrement)
                End If
                Return True
            End If
        Next
        Return False
    End Function
End Class
