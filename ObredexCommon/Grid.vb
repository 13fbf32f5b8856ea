Namespace Obredex.Views
    ''' <summary>
    ''' Common look of a GridView.
    ''' </summary>
    Public Class Grid
        Private ReadOnly View As GridView

        Public Sub New(View As GridView)
            Me.View = View
        End Sub

        ''' <summary>Numbers the view's rows 1, 2, 3 ... in its row indicator.</summary>
        Public Sub Indicator()
            AddHandler View.CustomDrawRowIndicator, AddressOf View_CustomDrawRowIndicator
        End Sub

        Private Sub View_CustomDrawRowIndicator(sender As Object, e As RowIndicatorCustomDrawEventArgs)
            If e.Info.IsRowIndicator AndAlso e.RowHandle >= 0 Then e.Info.DisplayText = (e.RowHandle + 1).ToString
        End Sub
    End Class
End Namespace
