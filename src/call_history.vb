''' <summary>
''' One entry of the call history: the type icon, the name, the number (lbl_subtitulo) and the date.
''' </summary>
Public Class call_history

    Public Property color_idle As Color = Color.White
    Public Property color_over As Color = Color.WhiteSmoke

    Private Sub mouse_over(sender As Object, e As EventArgs) Handles Me.MouseEnter, img_tipo.MouseEnter, lbl_titulo.MouseEnter, lbl_subtitulo.MouseEnter, lbl_data.MouseEnter
        BackColor = color_over
    End Sub

    Private Sub mouse_off(sender As Object, e As EventArgs) Handles Me.MouseLeave, img_tipo.MouseLeave, lbl_titulo.MouseLeave, lbl_subtitulo.MouseLeave, lbl_data.MouseLeave
        BackColor = color_idle
    End Sub

    ' A double click on a part of the entry counts as one on the entry.
    Private Sub part_DoubleClick(sender As Object, e As EventArgs) Handles img_tipo.DoubleClick, lbl_titulo.DoubleClick, lbl_subtitulo.DoubleClick, lbl_data.DoubleClick
        OnDoubleClick(e)
    End Sub

End Class
