Public Class ProgressBar

    ''' <summary>
    ''' Jobs close this window at their end, some from inside a modal dialog (Perimeter, Geometric
    ''' Functions). Mono ignores a close request while another window is modal, so the request
    ''' hides the window instead.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = &H10 Then 'WM_CLOSE
            Hide()
        Else
            MyBase.WndProc(m)
        End If
    End Sub
End Class
