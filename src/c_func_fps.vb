''' <summary>
''' Helpers for a spread grid on the program's forms.
''' </summary>
Public Class c_func_fps
    Private fps As FarPoint.Win.Spread.FpSpread

    Public Sub New(ByVal fp As FarPoint.Win.Spread.FpSpread)
        fps = fp
    End Sub

    ''' <summary>
    ''' mode 1: Enter moves to the next cell (to the right, then on to the next row), as the masters and
    ''' the month list expect. Any other mode leaves Enter to the grid's default.
    ''' </summary>
    Public Sub Move_EnterKey(ByVal mode As Integer)
        fps.EnterKeyMovesToNextCell = (mode = 1)
    End Sub
End Class
